' A journal-entry browsing form for the general ledger that filters and totals entries, marks each
' row's analytic breakdown, documents and comments in the grid, and opens per-entry dialogs.
' Filter values can arrive from the caller through Params at load time and are applied to the
' query through QueryExecuting, after which QueryExecuted fills the footer totals. Grid clicks
' either open the analytic breakdown or the comment dialog for the clicked entry. Three
' document-management actions share one pattern: copy the selected row into a single-row table
' with the grid's schema and hand it to a helper under the key "DiarioContable".
Option Compare Text
Imports System.Math
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Janus.Windows.GridEX


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class CIDiarioCont
    Inherits CIDiarioContBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

    ''' <summary>
    ''' Fixes the journal type to the general journal, so the base class works with that type.
    ''' </summary>
    Protected Overrides Sub EstablecerTipoDiario()
        TipoDiario = enumdTipoDiario.gnddtdGeneral
    End Sub
    ''' <summary>
    ''' The base grid setup runs first; the breakdown column is then shown only when analytic
    ''' accounting is active.
    ''' </summary>
    Protected Overrides Sub InicializarGrid()
        MyBase.InicializarGrid()
        With Me.Grid
            If Not Me.Analitica Then
                .Columns("ExisteDesglose").Visible = False
            Else
                .Columns("ExisteDesglose").Visible = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Runs for every row drawn, so column settings and cell images are reapplied each time a row
    ''' is formatted.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

        e.Row.Cells("ExisteDesglose").Column.AllowSize = False
        e.Row.Cells("ExisteDesglose").Column.ColumnType = Janus.Windows.GridEX.ColumnType.Image
        e.Row.Cells("ExisteDesglose").Column.EditType = Janus.Windows.GridEX.EditType.NoEdit

        ' The breakdown image is set only for record rows: image 1 when ExisteDesglose is true,
        ' image 0 otherwise.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If CBool(e.Row.Cells("ExisteDesglose").Value) Then
                e.Row.Cells("ExisteDesglose").ImageIndex = 1
            Else
                e.Row.Cells("ExisteDesglose").ImageIndex = 0
            End If
        End If


        ' Rows whose ExistenDocumentos value is true take the FmtConDocumentos style; the style is
        ' cleared otherwise.
        If CBool(e.Row.Cells("ExistenDocumentos").Value) Then
            e.Row.RowStyle = Grid.FormatStyles("FmtConDocumentos")
        Else
            e.Row.RowStyle = Nothing
        End If

        ' The Texto cell shows image 5 when the entry has comment text and image 3 when it is
        ' empty.
        If Length(e.Row.Cells("Texto").Value) > 0 Then
            e.Row.Cells("Texto").ImageIndex = 5
        Else
            e.Row.Cells("Texto").ImageIndex = 3
        End If
    End Sub


    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        With Me.Grid
            Dim HitTest As GridArea = .HitTest()
            ' Only a hit-test result equal to 9 leads to the column check; clicks anywhere else do
            ' nothing.
            If HitTest = 9 Then
                Dim Col As GridEXColumn = .ColumnFromPoint()
                If Not Col Is Nothing Then
                    ' Because Option Compare Text is on, the column keys are matched
                    ' case-insensitively.
                    Select Case Col.Key
                        Case "ExisteDesglose"
                            ' The breakdown is reachable only with analytic accounting active;
                            ' otherwise the click is ignored.
                            If Me.Analitica Then
                                Dim boolEjeCerrado As Boolean = ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf EjercicioContable.EjercicioCerrado, mstrEjercicioActual)
                                Dim oEntidad As New Cyrinex.Expertis.Business.Financiero.DiarioContable
                                ' Reloads the entry by its primary key to read MesCierre; if the
                                ' entry is no longer found, nothing further happens.
                                Dim dtApunte As DataTable = oEntidad.SelOnPrimaryKey(.Value("IDApunte"))
                                If dtApunte.Rows.Count > 0 Then
                                    Dim curImporte As Double
                                    ' The amount passed on is picked by side, with "D" matched
                                    ' case-insensitively: DH "H" with ImpHaberA 150 gives
                                    ' curImporte 150, and ImpDebeA is ignored.
                                    If .Value("DH") = "D" Then
                                        curImporte = .Value("ImpDebeA")
                                    Else
                                        curImporte = .Value("ImpHaberA")
                                    End If
                                    Dim intExisteDesgloseApunte As Integer = .Value("ExisteDesglose")
                                    ' A null MesCierre or a closed fiscal year opens the breakdown
                                    ' directly; any other case asks for confirmation first.
                                    If IsDBNull(dtApunte.Rows(0).Item("MesCierre")) Or boolEjeCerrado Then
                                        TratarAnaliticaApunte(mstrEjercicioActual, .Value("IDApunte"), .Value("DescApunte") & String.Empty, .Value("IDCContable"), curImporte, .Value("DH"), .Value("FechaApunte"), intExisteDesgloseApunte, boolEjeCerrado)

                                    Else
                                        If ExpertisApp.GenerateMessage("El apunte pertenece a un mes cerrado.¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                                            ' After confirmation, the breakdown opens only when
                                            ' the entry's amount is non-zero in absolute value: an
                                            ' amount of 0 skips it, while -20 still opens it.
                                            If Math.Abs(.Value("ImpApunteA")) > 0 Then
                                                TratarAnaliticaApunte(mstrEjercicioActual, .Value("IDApunte"), .Value("DescApunte") & String.Empty, .Value("IDCContable"), curImporte, .Value("DH"), .Value("FechaApunte"), intExisteDesgloseApunte, boolEjeCerrado)
                                            End If
                                        End If
                                    End If
                                    ' The grid cell is written only when its value differs from
                                    ' the local copy handed to TratarAnaliticaApunte, so an
                                    ' unchanged value is not written back.
                                    If .Value("ExisteDesglose") <> intExisteDesgloseApunte Then
                                        .Value("ExisteDesglose") = intExisteDesgloseApunte
                                    End If
                                End If
                            End If

                        Case "Texto"
                            ' Opens the comment dialog modally for the clicked entry and disposes
                            ' it once it is closed.
                            Dim tx As New FrmComentariosAsientos
                            tx.IDApunte = CInt(Grid.GetValue("IDApunte"))
                            tx.ShowDialog()
                            tx.Dispose()
                    End Select
                End If

            End If
        End With
    End Sub


    Private Sub CIDiarioCont2_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Dim TotalDebe As Double
        Dim TotalDescuadre As Double
        Dim TotalHaber As Double
        ' Reads the three totals back from the arguments passed to CalcularTotales and shows them
        ' in the footer fields after every query.
        Me.CalcularTotales(TotalDebe, TotalHaber, TotalDescuadre)
        fwiTotalDebe.Text = TotalDebe
        fwiTotalHaber.Text = TotalHaber
        fwiTotalDescuadre.Text = TotalDescuadre
    End Sub

    Private Sub CIDiarioCont2_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim bCancel As Boolean
        ' With Limitar Resultado checked and ComprobarFiltros returning false, the query goes
        ' ahead only if a document range, counter or IDObra is filled in; otherwise it is
        ' cancelled with a message.
        If Me.ChkLimitarResul.Checked Then
            If Not Me.ComprobarFiltros Then
                If (Length(Me.fwiNDocumento.Text) > 0 OrElse Length(Me.fwiNDocumentoHasta.Text) > 0) _
                OrElse Length(Me.fwiNContador.Text) > 0 Then
                ElseIf Length(Me.FwiIDObra.Value) > 0 Then
                Else
                    bCancel = True
                End If
            End If
        Else
            bCancel = False
        End If
        If Not bCancel Then
            ' A non-zero Len converts to True, so each bound is added only when typed: "A100" to
            ' "A200" yields NDocumento >= "A100" and <= "A200".
            If Len(Me.fwiNDocumento.Text) Then e.Filter.Add(New StringFilterItem("NDocumento", FilterOperator.GreaterThanOrEqual, Me.fwiNDocumento.Text))
            If Len(Me.fwiNDocumentoHasta.Text) Then e.Filter.Add(New StringFilterItem("NDocumento", FilterOperator.LessThanOrEqual, Me.fwiNDocumentoHasta.Text))
            If Len(Me.fwiNContador.Text) Then e.Filter.Add(New LikeFilterItem("NContador", Me.fwiNContador.Text, True))
            ' Unlike the three filters above, the IDObra condition is added without checking
            ' whether a value is entered.
            e.Filter.Add("IDObra", FilterOperator.Equal, Me.FwiIDObra.Value)
        Else
            ExpertisApp.GenerateMessage("Seleccione algun criterio de selección o cambie el valor de Limitar Resultado Selección.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the four extra filter fields that the base filter clearing does not know about.
    ''' </summary>
    Private Sub CIDiarioCont2_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.fwiNDocumento.Text = String.Empty
        Me.fwiNDocumentoHasta.Text = String.Empty
        Me.FwiIDObra.Text = String.Empty
        Me.fwiNContador.Text = String.Empty
    End Sub
    ''' <summary>
    ''' Registers the cost-centre analytic data as a needed data item, stored in mndAnalitica.
    ''' </summary>
    Protected Overrides Sub SettingNeededData()
        Me.mndAnalitica = New AnaliticaND(enumtaTipoAnalitica.gntaAnaliticaCC)
        Me.AddDataItem(mndAnalitica)
    End Sub

    ''' <summary>
    ''' After a document number is entered, it is copied into the upper bound, so typing only "A100"
    ''' searches that single document unless the upper bound is changed afterwards.
    ''' </summary>
    Private Sub fwiNDocumento_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiNDocumento.Validated
        If Len(Me.fwiNDocumento.Text) Then
            Me.fwiNDocumentoHasta.Text = Me.fwiNDocumento.Text
        End If
    End Sub

    ''' <summary>
    ''' Skipped in design mode; caller filters from the Params hashtable are applied first and the
    ''' document actions are added afterwards.
    ''' </summary>
    Protected Overridable Sub CIDiarioCont_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            If Not Me.Params Is Nothing Then
                CargarFiltros(CType(Me.Params, Hashtable))
            End If
            LoadGestionDocActions()
        End If
    End Sub

    ''' <summary>
    ''' A separator and three document actions are added to the grid's action list, each bound to
    ''' one of the handlers below.
    ''' </summary>
    Protected Overridable Sub LoadGestionDocActions()
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Alta Documentos", New ActionProcedure(AddressOf AltaDocumentosGD), ExpertisApp.GetIcon("document_add.ico"))
        Me.Grid.Actions.Add("Vincular Documentos", New ActionProcedure(AddressOf VincularDocumentosGD), ExpertisApp.GetIcon("document_into.ico"))
        Me.Grid.Actions.Add("Documentos Relacionados", New ActionProcedure(AddressOf DocumentosRelacionadosGD), ExpertisApp.GetIcon("document_view.ico"))
    End Sub

    ''' <summary>
    ''' Builds a one-row table with the grid's schema from the selected entry, passes it to the
    ''' document-creation helper, then calls Execute.
    ''' </summary>
    Private Sub AltaDocumentosGD()
        Dim dt As DataTable = CType(Me.Grid.DataSource, System.Data.DataTable).Clone()
        ' Finds the selected entry in the grid data by IDApunte; with no match the action ends
        ' without doing anything.
        Dim dr() As DataRow = CType(Me.Grid.DataSource, System.Data.DataTable).Select("IDApunte = '" & Me.Grid.GetValue("IDApunte") & "'")
        If dr.Length = 0 Then Exit Sub
        ' Only the first matching row is copied, so the helper always receives exactly one entry.
        dt.Rows.Add(dr(0).ItemArray)
        Dim oAlta As New Cyrinex.Expertis.Application.ERP.GlobalActions.ClsAltaDocumentosGD
        oAlta.AltaDocumentos("DiarioContable", dt)
        Execute()
    End Sub

    ''' <summary>
    ''' Same single-row copy as above, handed to the related-documents viewer; Execute is not called
    ''' here.
    ''' </summary>
    Private Sub DocumentosRelacionadosGD()
        Dim dt As DataTable = CType(Me.Grid.DataSource, System.Data.DataTable).Clone()
        Dim dr() As DataRow = CType(Me.Grid.DataSource, System.Data.DataTable).Select("IDApunte = '" & Me.Grid.GetValue("IDApunte") & "'")
        If dr.Length = 0 Then Exit Sub
        dt.Rows.Add(dr(0).ItemArray)
        Dim oDocusRelacionadosGD As New Cyrinex.Expertis.Application.ERP.GlobalActions.clsDocusRelacionadosGD
        oDocusRelacionadosGD.DocumentosRelacionados("DiarioContable", dt)
    End Sub

    ''' <summary>
    ''' Same single-row copy, handed to the helper that links existing documents to the entry.
    ''' </summary>
    Private Sub VincularDocumentosGD()
        Dim dt As DataTable = CType(Me.Grid.DataSource, System.Data.DataTable).Clone()
        Dim dr() As DataRow = CType(Me.Grid.DataSource, System.Data.DataTable).Select("IDApunte = '" & Me.Grid.GetValue("IDApunte") & "'")
        If dr.Length = 0 Then Exit Sub
        dt.Rows.Add(dr(0).ItemArray)
        Dim oVinculaDocumentosGD As New Cyrinex.Expertis.Application.ERP.GlobalActions.clsVinculaDocumentoGD
        oVinculaDocumentosGD.VinculaDocumentos("DiarioContable", dt)
    End Sub
    ''' <summary>
    ''' Each key is optional; filters whose key is absent keep their current value, and keys not
    ''' listed here are ignored.
    ''' </summary>
    Private Sub CargarFiltros(ByVal has As Hashtable)
        'Cargar diferentes filtros y valores
        If has.Contains("Checked") Then
            ' The Checked value is converted with CBool before it is applied to the Limitar
            ' Resultado checkbox.
            Me.ChkLimitarResul.Checked = CBool(has("Checked"))
        End If
        If has.Contains("CuentaDesde") Then
            Me.fwiCuentaDesde.Value = has("CuentaDesde")
        End If
        If has.Contains("CuentaHasta") Then
            Me.fwiCuentaHasta.Value = has("CuentaHasta")
        End If
        If has.Contains("FechaDesde") Then
            Me.fwiFechaDesde.Value = has("FechaDesde")
        End If
        If has.Contains("FechaHasta") Then
            Me.fwiFechaHasta.Value = has("FechaHasta")
        End If
        If has.Contains("AsientoDesde") Then
            Me.fwiAsientoDesde.Text = has("AsientoDesde")
        End If
        If has.Contains("AsientoHasta") Then
            Me.fwiAsientoHasta.Text = has("AsientoHasta")
        End If
        If has.Contains("ImpDesde") Then
            Me.fwiImpApunteDesde.Value = has("ImpDesde")
        End If
        If has.Contains("ImpHasta") Then
            Me.fwiImpApunteHasta.Value = has("ImpHasta")
        End If
        If has.Contains("Desc") Then
            Me.fwiDescApunte.Text = has("Desc")
        End If
        If has.Contains("Tipo") Then
            Me.fwiIDTipoApunte.Value = has("Tipo")
        End If
        If has.Contains("Moneda") Then
            Me.fwiMoneda.Value = has("Moneda")
        End If
        If has.Contains("TipoGeneracion") Then
            Me.fwiTipoGeneracion.Value = has("TipoGeneracion")
        End If
    End Sub

End Class
End Namespace
