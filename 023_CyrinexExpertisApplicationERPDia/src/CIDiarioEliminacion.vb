' Shows the rows of the elimination-type journal in a read-only grid, filtered by consolidation
' company and fiscal year. Before each query, QueryExecuting builds the filter from the
' consolidation combos. After it, QueryExecuted can hide rows that are not eliminations and writes
' the totals to the total boxes. When analytics is on, clicking the ExisteDesglose column hands
' the clicked row to TratarAnaliticaApunte, but only while the current fiscal year is open. On
' load, filter controls are preset from the Params hashtable. Option Compare Text makes string
' comparisons case-insensitive, including the DH test below.
Option Compare Text

Imports System.Data
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIDiarioEliminacion

    ''' <summary>
    ''' Stores a new AnaliticaND in mndAnalitica and registers it with AddDataItem so the form's
    ''' data items include it.
    ''' </summary>
    Protected Overrides Sub SettingNeededData()
        mndAnalitica = New AnaliticaND
        Me.AddDataItem(mndAnalitica)
    End Sub

    ''' <summary>
    ''' Both branches together amount to Visible = Analitica, so the breakdown column appears only
    ''' when analytics is enabled.
    ''' </summary>
    Protected Overrides Sub InicializarGrid()
        With Me.Grid
            If Not Analitica Then
                .Columns("ExisteDesglose").Visible = False
            Else
                .Columns("ExisteDesglose").Visible = True
            End If
        End With
    End Sub

    Protected Overrides Sub EstablecerTipoDiario()
        TipoDiario = enumdTipoDiario.dTipoDiarioEliminacion
    End Sub


    ''' <summary>
    ''' Column visibility is set again each time settings load, after LoadEnums has run.
    ''' </summary>
    Protected Overrides Sub LoadFormSettings()
        LoadEnums()
        Me.InicializarGrid()
    End Sub

    '     Control del Desglose Analítica
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' These are column-level settings, yet they are reapplied for every row that gets
        ' formatted.
        e.Row.Cells("ExisteDesglose").Column.AllowSize = False
        e.Row.Cells("ExisteDesglose").Column.ColumnType = Janus.Windows.GridEX.ColumnType.Image
        e.Row.Cells("ExisteDesglose").Column.EditType = Janus.Windows.GridEX.EditType.NoEdit
        ' Only record rows get an icon; header and other non-record rows are left unchanged.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            ' Image 1 marks a row whose breakdown flag is True and image 0 marks one whose flag is
            ' False.
            If CType(e.Row.Cells("ExisteDesglose").Value, Boolean) Then
                e.Row.Cells("ExisteDesglose").ImageIndex = 1
            Else
                e.Row.Cells("ExisteDesglose").ImageIndex = 0
            End If
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            Dim g As Janus.Windows.GridEX.GridArea = .HitTest
            If g = 9 Then      'Se ha hecho click dentro del grid
                Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint
                If Not col Is Nothing Then
                    ' Only the ExisteDesglose column reacts to clicks; a click on any other column
                    ' does nothing.
                    Select Case col.Key
                        Case "ExisteDesglose"
                            If Me.Analitica Then
                                ' Three guards apply in turn: analytics must be on,
                                ' EjercicioCerrado run through ExecuteTask must report
                                ' mstrEjercicioActual as not closed, and the entry must still be
                                ' found by IDApunte.
                                If Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual) Then
                                    Dim lobjApunte As New Business.Financiero.DiarioContable
                                    Dim dtApunte As DataTable = lobjApunte.SelOnPrimaryKey(Me.Grid.Value("IDApunte"))
                                    ' If the entry no longer exists in the database, the click is
                                    ' silently ignored.
                                    If dtApunte.Rows.Count > 0 Then
                                        Dim vdblImpApunte As Double
                                        ' The amount depends on the side. For example, DH "H" with
                                        ' ImpHaberA 150 passes 150, and a lowercase "d" still
                                        ' counts as debit because of Option Compare Text.
                                        If .Value("DH") = "D" Then
                                            vdblImpApunte = .Value("ImpDebeA")
                                        Else
                                            vdblImpApunte = .Value("ImpHaberA")
                                        End If
                                        Dim vintExisteDesglose As Integer
                                        vintExisteDesglose = .Value("ExisteDesglose")
                                        TratarAnaliticaApunte(mstrEjercicioActual, .Value("IDApunte"), .Value("DescApunte") & String.Empty, .Value("IDCContable"), vdblImpApunte, .Value("DH"), .Value("FechaApunte"), vintExisteDesglose, False)
                                    End If
                                End If
                            End If
                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Every edit attempt is cancelled, so no cell can be changed in place.
    ''' </summary>
    Public Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Filters are preloaded only at run time and only when the caller supplied Params.
    ''' </summary>
    Private Sub CIDiarioEliminacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            If Not Me.Params Is Nothing Then
                CargarFiltros(Me.Params)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each key is optional; a missing key leaves its control at its current value. The Checked key
    ''' goes through CType to Boolean, and the Asiento and Desc keys go through CType to String.
    ''' </summary>
    Private Sub CargarFiltros(ByVal has As Hashtable)
        If has.Contains("Checked") Then ChkLimitarResul.Checked = CType(has("Checked"), Boolean)
        If has.Contains("CuentaDesde") Then fwiCuentaDesde.Value = has("CuentaDesde")
        If has.Contains("CuentaHasta") Then fwiCuentaHasta.Value = has("CuentaHasta")
        If has.Contains("FechaDesde") Then fwiFechaDesde.Value = has("FechaDesde")
        If has.Contains("FechaHasta") Then fwiFechaHasta.Value = has("FechaHasta")
        If has.Contains("AsientoDesde") Then fwiAsientoDesde.Text = CType(has("AsientoDesde"), String)
        If has.Contains("AsientoHasta") Then fwiAsientoHasta.Text = CType(has("AsientoHasta"), String)
        If has.Contains("ImpDesde") Then fwiImpApunteDesde.Value = has("ImpDesde")
        If has.Contains("ImpHasta") Then fwiImpApunteHasta.Value = has("ImpHasta")
        If has.Contains("Desc") Then fwiDescApunte.Text = CType(has("Desc"), String)
        If has.Contains("Tipo") Then fwiIDTipoApunte.Value = has("Tipo")
        If has.Contains("Moneda") Then fwiMoneda.Value = has("Moneda")
        If has.Contains("TipoGeneracion") Then fwiTipoGeneracion.Value = has("TipoGeneracion")
    End Sub

    Private Sub CIDiarioEliminacion_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        ' The row filter is cleared first so that an unchecked box shows every row. When the box
        ' is checked, the Boolean joins the string as True, giving "Eliminacion=True".
        CType(Grid.DataSource, DataTable).DefaultView.RowFilter = Nothing
        If chkVerSoloEliminacion.Checked Then CType(Grid.DataSource, DataTable).DefaultView.RowFilter = "Eliminacion=" & chkVerSoloEliminacion.Checked

        Dim dblTotalDebe As Double
        Dim dblTotalHaber As Double
        Dim dblDescuadre As Double
        ' Totals are requested only after the row filter is set. The three values left in the
        ' variables are written to the total boxes.
        CalcularTotales(dblTotalDebe, dblTotalHaber, dblDescuadre)
        nbxTotalDebe.Text = dblTotalDebe
        nbxTotalHaber.Text = dblTotalHaber
        nbxTotalDescuadre.Text = dblDescuadre
    End Sub

    Private Sub CIDiarioEliminacion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' With limiting on, the query runs only if ComprobarFiltros passes or either consolidation
        ' combo has text. Otherwise a message is shown and the query is cancelled.
        If ChkLimitarResul.Checked Then
            If ComprobarFiltros() OrElse [Global].Length(cboEmpresaConsolidacion.Text) > 0 OrElse [Global].Length(cboEjercicioConsolidacion.Text) > 0 Then

                Dim flt As Filter
                ' flt is an OR of two branches: IDBBDDConsolidacion equals the selected Guid, or
                ' the flt2 group, which joins a null IDBBDDConsolidacion with
                ' IDEmpresaConsolidacion equal to the combo text.
                flt = New Filter(FilterUnionOperator.Or)
                ' A DBNull or empty Guid skips both branches. In this limited path, flt is still
                ' added to e.Filter even when it holds no items.
                If Not IsDBNull(cboEmpresaConsolidacion.Value) AndAlso Not CType(cboEmpresaConsolidacion.Value, Guid).Equals(Guid.Empty) Then
                    flt.Add(New GuidFilterItem("IDBBDDConsolidacion", FilterOperator.Equal, cboEmpresaConsolidacion.Value))

                    Dim flt2 As New Filter
                    flt2.Add(New IsNullFilterItem("IDBBDDConsolidacion"))
                    flt2.Add(New StringFilterItem("IDEmpresaConsolidacion", FilterOperator.Equal, cboEmpresaConsolidacion.Text))
                    flt.Add(flt2)
                End If

                e.Filter.Add(flt)

                ' The year equality filter is added whatever the year combo holds.
                e.Filter.Add("IDEjercicioConsolidacion", FilterOperator.Equal, cboEjercicioConsolidacion.Text, FilterType.String)

            Else
                ExpertisApp.GenerateMessage("Seleccione algun criterio de selección o cambie el valor de Limitar Resultado Selección.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        Else
            ' Without limiting, no criteria are required, and the company filter is added only
            ' when a non-empty Guid is selected.
            Dim flt As New Filter(FilterUnionOperator.Or)
            If Not IsDBNull(cboEmpresaConsolidacion.Value) Then
                If Not CType(cboEmpresaConsolidacion.Value, Guid).Equals(Guid.Empty) Then
                    flt.Add(New GuidFilterItem("IDBBDDConsolidacion", FilterOperator.Equal, cboEmpresaConsolidacion.Value))
                    Dim flt2 As New Filter
                    flt2.Add(New IsNullFilterItem("IDBBDDConsolidacion"))
                    flt2.Add(New StringFilterItem("IDEmpresaConsolidacion", FilterOperator.Equal, cboEmpresaConsolidacion.Text))
                    flt.Add(flt2)

                    e.Filter.Add(flt)
                End If
            End If

            e.Filter.Add("IDEjercicioConsolidacion", FilterOperator.Equal, cboEjercicioConsolidacion.Text, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Clearing the filters also resets both consolidation combos and the eliminations-only box.
    ''' </summary>
    Private Sub CIDiarioEliminacion_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        cboEmpresaConsolidacion.Value = DBNull.Value
        cboEjercicioConsolidacion.Value = DBNull.Value
        chkVerSoloEliminacion.Checked = False
    End Sub

    ''' <summary>
    ''' This repeats the row filter logic from QueryExecuted so that toggling the box takes effect
    ''' without a new query; the totals are not recalculated here.
    ''' </summary>
    Private Sub chkVerSoloEliminacion_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerSoloEliminacion.CheckedChanged
        CType(Grid.DataSource, DataTable).DefaultView.RowFilter = Nothing
        If chkVerSoloEliminacion.Checked Then CType(Grid.DataSource, DataTable).DefaultView.RowFilter = "Eliminacion=" & chkVerSoloEliminacion.Checked
    End Sub
End Class
End Namespace
