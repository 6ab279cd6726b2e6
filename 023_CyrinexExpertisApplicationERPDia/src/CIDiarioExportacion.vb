' Runs the accounting journal screen for export-type entries. It sets the journal type and adds
' document, counter, work and exported filters to the base form's query. After each query it shows
' the debit, credit and imbalance totals. Rows that share an NAsiento are kept in step: changing
' Exportado or the row check on one entry applies the same value to every row with that entry
' number. The mintIDAPunte field carries the row ID from the cell-edit handler to the
' RecordChecked handler, and initial filter values can arrive as a Hashtable in Params on load.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DatabaseFunctions
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class CIDiarioExportacion

    ''' <summary>
    ''' Holds the IDApunte of the row whose check or Exportado cell is being edited. Zero, or any
    ''' other ID, means no spread is pending; it is reset to 0 after each spread.
    ''' </summary>
    Dim mintIDAPunte As Integer


    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Init "

    Protected Overrides Sub EstablecerTipoDiario()
        ' Tells the base journal form which kind of journal this screen lists.
        Me.TipoDiario = enumdTipoDiario.tdExportacion
    End Sub

    Protected Overrides Sub LoadEnums()
        Me.FwiExportado.DataSource = New EnumData("enumboolean")
        ' The exported filter starts at No, so queries are restricted on Exportado until the user
        ' changes it; FilterClearing restores this same default.
        Me.FwiExportado.Value = enumBoolean.No
    End Sub

    Protected Overrides Sub InicializarGrid()
        MyBase.InicializarGrid()
        With Grid
            ' The analytic breakdown column is shown only when Analitica is on, and Grid_Click
            ' also ignores it otherwise.
            If Me.Analitica = False Then
                .Columns("ExisteDesglose").Visible = False
            Else
                .Columns("ExisteDesglose").Visible = True
            End If
        End With
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        e.Row.Cells("ExisteDesglose").Column.AllowSize = False
        e.Row.Cells("ExisteDesglose").Column.ColumnType = 1
        e.Row.Cells("ExisteDesglose").Column.EditType = 13
        ' Only record rows get an icon: image 1 when ExisteDesglose is truthy, image 0 otherwise.
        ' Other row types keep the column settings but no image.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If e.Row.Cells("ExisteDesglose").Value Then
                e.Row.Cells("ExisteDesglose").ImageIndex = 1
            Else
                e.Row.Cells("ExisteDesglose").ImageIndex = 0
            End If
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            Dim fcAsientos As Janus.Windows.GridEX.GridEXFilterCondition
            ' A check-column edit only remembers the row here; RecordChecked spreads the check to
            ' the rest of the entry once the state has changed.
            If Grid.Columns(e.Column.Index).Key = "Expertis.Check" Then
                mintIDAPunte = CInt(Grid.Value(Grid.Columns("IDApunte").Index))
            ElseIf Grid.Columns(e.Column.Index).Key = "Exportado" Then
                ' mblnCambioExportado stays True while Exportado is edited and is cleared at the
                ' end of this handler for any other column.
                mblnCambioExportado = True
                mintIDAPunte = Grid.GetRow.DataRow.Item("IDApunte")
                If mintIDAPunte <> Grid.GetRow.DataRow.Item("IDApunte") Then Exit Sub
                ' Selects every row with the same NAsiento as the edited row; for example, editing
                ' Exportado on any apunte of entry 120 selects all apuntes of entry 120.
                fcAsientos = New Janus.Windows.GridEX.GridEXFilterCondition
                fcAsientos.Clear()
                fcAsientos.AddCondition()
                fcAsientos.Conditions(0).Column = Grid.Columns("NAsiento")
                fcAsientos.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
                fcAsientos.Conditions(0).Value1 = Grid.GetRow.DataRow.Item("NAsiento")
                Grid.FindAll(fcAsientos)
                Dim i As Integer
                For i = 0 To Grid.SelectedItems.Count - 1
                    ' Each selected row, including the edited one, gets the negation of e.Value,
                    ' so the whole entry flips together.
                    Grid.SelectedItems(i).GetRow.DataRow.Item("Exportado") = Not e.Value
                Next
                ' Clearing the ID and the selection leaves no pending spread for RecordChecked and
                ' no leftover FindAll highlight.
                mintIDAPunte = 0
                Grid.SelectedItems.Clear()

            End If
            If Grid.Columns(e.Column.Index).Key <> "Exportado" Then mblnCambioExportado = False
        Catch ex As Exception
            ' Any error cancels the cell edit and reports the exception message to the user.
            e.Cancel = True
            ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, _
                           ByVal e As System.EventArgs) Handles Grid.Click
        Dim area As Janus.Windows.GridEX.GridArea
        Dim column As Janus.Windows.GridEX.GridEXColumn

        With Me.Grid
            area = .HitTest
            ' Only clicks inside a cell of the ExisteDesglose column open the analytic breakdown;
            ' headers and other areas are ignored.
            If area = Janus.Windows.GridEX.GridArea.Cell Then
                column = .ColumnFromPoint
                If Not column Is Nothing Then
                    Select Case column.Key
                        Case "ExisteDesglose"
                            If Analitica Then
                                Dim EjercicioCerrado As Boolean
                                ' Breakdown editing is offered only while the current fiscal year,
                                ' taken from DiarioContableGeneral.mstrEjercicioActual, is not
                                ' closed.
                                EjercicioCerrado = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, DiarioContableGeneral.mstrEjercicioActual)
                                If EjercicioCerrado = False Then
                                    Dim oDC As New Cyrinex.Expertis.Business.Financiero.DiarioContable
                                    Dim dt As DataTable
                                    dt = oDC.SelOnPrimaryKey(Grid.Value("IDApunte"))
                                    Dim Importe As Double
                                    ' The amount passed is the side the entry posts to: ImpDebeA
                                    ' when DH is "D", otherwise ImpHaberA. For example, DH "H"
                                    ' with ImpHaberA 250 passes 250. Option Compare Text lets "d"
                                    ' match as well.
                                    If (.Value("DH") = "D") Then
                                        Importe = CDbl(.Value("ImpDebeA"))
                                    Else
                                        Importe = CDbl(.Value("ImpHaberA"))
                                    End If
                                    Dim strExisteDesglose As Integer = CInt(.Value("ExisteDesglose"))
                                    ' Hands the entry's year, ID, description, account, amount,
                                    ' side, date and current breakdown flag to the shared analytic
                                    ' routine.
                                    TratarAnaliticaApunte(DiarioContableGeneral.mstrEjercicioActual, CInt(.Value("IDApunte")), .Value("DescApunte") & String.Empty, CStr(.Value("IDCContable")), _
                                    Importe, CStr(.Value("DH")), CDate(.Value("FechaApunte")), _
                                    strExisteDesglose, False)
                                End If
                            End If

                    End Select
                End If
            End If
        End With
    End Sub

    Private Sub CIDiarioExportacion_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles MyBase.RecordChecked
        Dim fcAsientos As Janus.Windows.GridEX.GridEXFilterCondition
        ' Acts only on the row remembered by Grid_EditingCell. If checking the other rows raises
        ' this event again for them, their IDApunte differs, so the guard stops the cascade.
        If mintIDAPunte <> e.Row.DataRow.Item("IDApunte") Then Exit Sub
        fcAsientos = New Janus.Windows.GridEX.GridEXFilterCondition
        fcAsientos.Clear()
        fcAsientos.AddCondition()
        fcAsientos.Conditions(0).Column = Grid.Columns("NAsiento")
        fcAsientos.Conditions(0).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.Equal
        fcAsientos.Conditions(0).Value1 = e.Row.DataRow.Item("NAsiento")
        ' The second condition keeps the triggering row out of the selection, since its check
        ' state is already set.
        fcAsientos.AddCondition()
        fcAsientos.Conditions(1).Column = Grid.Columns("IDApunte")
        fcAsientos.Conditions(1).ConditionOperator = Janus.Windows.GridEX.ConditionOperator.NotEqual
        fcAsientos.Conditions(1).Value1 = e.Row.DataRow.Item("IDApunte")
        Grid.FindAll(fcAsientos)
        ' Every other apunte of the same NAsiento takes the check state of the row the user
        ' changed.
        If e.CheckState = Cyrinex.Expertis.Engine.UI.CheckStates.Checked Then
            Grid.CheckRecord()
        Else
            Grid.UnCheckRecord()
        End If
        mintIDAPunte = 0
        Grid.SelectedItems.Clear()
    End Sub

    Private Sub CIDiarioCont2_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        Dim decDebe As Double
        Dim decHaber As Double
        Dim decDescuadre As Double
        ' Totals are recalculated after every query so the three boxes match the rows just loaded.
        MyBase.CalcularTotales(decDebe, decHaber, decDescuadre)
        fwiTotalDebe.Text = decDebe
        fwiTotalHaber.Text = decHaber
        fwiTotalDescuadre.Text = decDescuadre
    End Sub

    Private Sub CIDiarioCont2_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' With Limitar Resultado on, a query needs at least one criterion: the base filters
        ' checked by ComprobarFiltros, or a non-empty document, counter or work value. Otherwise
        ' the query is cancelled with a message.
        If ChkLimitarResul.Checked Then
            If ComprobarFiltros() OrElse Length(fwiNDocumento.Text) > 0 OrElse Length(fwiNContador.Text) > 0 OrElse Length(FwiIDObra.Value) > 0 Then
                ' Len gives a number, and any non-zero length counts as True, so the like filter
                ' is added only when text was typed.
                If Len(fwiNDocumento.Text) Then
                    e.Filter.Add(New LikeFilterItem("NDocumento", fwiNDocumento.Text, True))
                End If
                If Len(fwiNContador.Text) Then
                    e.Filter.Add(New LikeFilterItem("NContador", fwiNContador.Text, True))
                End If
                e.Filter.Add("IDObra", FilterOperator.Equal, FwiIDObra.Value, FilterType.String)

                ' A blank combo or the Ninguno value leaves the exported state unfiltered; any
                ' other value filters numerically on Exportado.
                If Length(FwiExportado.Text) > 0 AndAlso FwiExportado.Value <> enumBoolean.Ninguno Then
                    e.Filter.Add(New NumberFilterItem("Exportado", FwiExportado.Value))
                End If
            Else
                ExpertisApp.GenerateMessage("Seleccione algun criterio de selección o cambie el valor de Limitar Resultado Selección.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        Else
            ' Without the limit, the same filters are added, but a query with no criteria is
            ' allowed.
            If Len(fwiNDocumento.Text) Then
                e.Filter.Add(New LikeFilterItem("NDocumento", fwiNDocumento.Text, True))
            End If
            If Len(fwiNContador.Text) Then
                e.Filter.Add(New LikeFilterItem("NContador", fwiNContador.Text, True))
            End If
            e.Filter.Add("IDObra", FilterOperator.Equal, FwiIDObra.Value, FilterType.String)

            If Length(FwiExportado.Text) > 0 AndAlso FwiExportado.Value <> enumBoolean.Ninguno Then
                e.Filter.Add(New NumberFilterItem("Exportado", FwiExportado.Value))
            End If
        End If
    End Sub

    Protected Overrides Sub SettingNeededData()
        ' Registers the analytic data of type tacFuturo with the base form through AddDataItem.
        mndAnalitica = New AnaliticaND(enumtaTipoAnalitica.tacFuturo)
        Me.AddDataItem(mndAnalitica)
    End Sub

#End Region

    Private Sub CIDiarioCont2_FilterClearing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        fwiNDocumento.Text = ""
        fwiNContador.Text = ""
        FwiIDObra.Text = ""
        ' Resets Exportado to the same No default that LoadEnums sets.
        FwiExportado.Value = enumBoolean.No
    End Sub

    ''' <summary>
    ''' Params, when present, must be a Hashtable; CType raises an InvalidCastException for any
    ''' other type.
    ''' </summary>
    Private Sub CIDiarioAnalitico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Cargamos los filtros
        If (Not Me.Params Is Nothing) Then Me.CargarFiltros(CType(Me.Params, Hashtable))
    End Sub

    ''' <summary>
    ''' Each key is optional, and a missing key leaves its control unchanged. Values are assigned as
    ''' stored, so their types must suit the receiving control.
    ''' </summary>
    Private Sub CargarFiltros(ByVal has As Hashtable)
        ' Metemos Limitar resultados de seleccion
        If (has.Contains("Checked")) Then
            ' The Checked entry must convert to Boolean, or CType throws and the load fails.
            Me.ChkLimitarResul.Checked = CType(has("Checked"), Boolean)
        End If

        If (has.Contains("CuentaDesde")) Then
            Me.fwiCuentaDesde.Value = has("CuentaDesde")
        End If
        If (has.Contains("CuentaHasta")) Then
            Me.fwiCuentaHasta.Value = has("CuentaHasta")
        End If

        If (has.Contains("FechaDesde")) Then
            Me.fwiFechaDesde.Value = has("FechaDesde")
        End If
        If (has.Contains("FechaHasta")) Then
            Me.fwiFechaHasta.Value = has("FechaHasta")
        End If

        If (has.Contains("AsientoDesde")) Then
            Me.fwiAsientoDesde.Text = has("AsientoDesde")
        End If
        If (has.Contains("AsientoHasta")) Then
            Me.fwiAsientoHasta.Text = has("AsientoHasta")
        End If

        If (has.Contains("ImpDesde")) Then
            Me.fwiImpApunteDesde.Value = has("ImpDesde")
        End If
        If (has.Contains("ImpHasta")) Then
            Me.fwiImpApunteHasta.Value = has("ImpHasta")
        End If

        If (has.Contains("Desc")) Then
            Me.fwiDescApunte.Text = has("Desc")
        End If

        If (has.Contains("Tipo")) Then
            Me.fwiIDTipoApunte.Value = has("Tipo")
        End If

        If (has.Contains("Moneda")) Then
            Me.fwiMoneda.Value = has("Moneda")
        End If

        If (has.Contains("TipoGeneracion")) Then
            Me.fwiTipoGeneracion.Value = has("TipoGeneracion")
        End If

    End Sub

End Class
End Namespace
