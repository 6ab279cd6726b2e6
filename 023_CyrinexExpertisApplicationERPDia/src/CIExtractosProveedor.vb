' Shows a supplier's account statement for one accounting year in the maintenance form's grid.
' When the base form raises QueryExecuting and the date and amount inputs pass
' ExtractosGeneral.ValidarDatos, RefrescarGrid packs the year, supplier, date bounds and an amount
' filter into a DataExtractoCuenta and runs ExtractoCuentaFechasClteProv through
' ExpertisApp.ExecuteTask. It then binds the returned table. Four buttons step to the first,
' previous, next or last supplier identifier and call Execute again. Grid rows can open their
' journal entry, and report design is cancelled while the grid has no rows.
Option Compare Text

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero.DiarioContable

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class CIExtractosProveedor
    Inherits Engine.UI.CIMnto

#Region "Declaraciones"

    ''' <summary>
    ''' Set on load to the year returned for today's date; here it is only copied into
    ''' fwiIdEjercicio.
    ''' </summary>
    Private mstrIdEjercicioPredeterminado As String

#End Region

#Region "PRIVATE METHODS"
    ''' <summary>
    ''' Opens the journal for the selected row's IDEjercicio and NAsiento; reached through the grid
    ''' action added in LoadGridActions.
    ''' </summary>
    Private Sub AccionGridVerDiarioContable()
        ExtractosGeneral.AbrirDiarioContable(Grid.Value("IDEjercicio"), Grid.Value("NAsiento"))
    End Sub

    Private Sub RefrescarGrid()
        ' Both a supplier and a year are required; otherwise the else branch binds an empty grid
        ' instead of running the statement task.
        If Length(AdvProveedor.Text) > 0 And Length(fwiIdEjercicio.Text) > 0 Then
            Try
                Dim iFiltro As New Engine.UI.CIMntoFilter
                Dim dtDatos As DataTable

                ConstruirFiltroConsulta(iFiltro)

                Dim nExtracto As New DataExtractoCuenta
                With nExtracto
                    .IDEjercicio = fwiIdEjercicio.Text
                    .IDClteProv = AdvProveedor.Text
                    .Tipo = enumTipoUsuario.Proveedor
                    If IsDate(cFechaDesde.Value) Then .FechaDesde = CDate(cFechaDesde.Value)
                    If IsDate(cFechaHasta.Value) Then .FechaHasta = CDate(cFechaHasta.Value)
                    ' The dates go out twice: as FechaDesde/FechaHasta, set only when they parse
                    ' as dates, and inside the filter built by ConstruirFiltroConsulta.
                    .Filtro = iFiltro.InnerFilter
                End With

                dtDatos = ExpertisApp.ExecuteTask(Of DataExtractoCuenta, DataTable)(AddressOf ExtractoCuentaFechasClteProv, nExtracto)
                Grid.DataSource = dtDatos
                ' Edit events are bound to the new table right after it becomes the grid source.
                Me.BindEditEvents(dtDatos)
            Catch ex As Exception
                ' On any failure the message is shown and the grid is emptied, so rows from an
                ' earlier supplier are not left on screen.
                Engine.UI.ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Me.Grid.DataSource = Nothing
            End Try
        Else
            Dim objDat As New DataEngine
            ' NoRowsFilterItem makes the query return zero rows, giving an empty grid shaped by
            ' vNegExtracto.
            Grid.DataSource = objDat.Filter("vNegExtracto", New NoRowsFilterItem, Nothing, Nothing, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Amount bounds compare against the absolute value of ImpApunteA, so a lower bound of 100
    ''' matches entries of both 150 and -150; a zero or empty bound adds no condition. The two date
    ''' conditions are added whatever the date values are.
    ''' </summary>
    Private Sub ConstruirFiltroConsulta(ByRef objFilterResult As Engine.UI.CIMntoFilter)
        If objFilterResult IsNot Nothing Then
            If Nz(txtImporteDesde.Value, 0) <> 0 Then objFilterResult.Add("iif(ImpApunteA>=0,ImpApunteA,ImpApunteA*(-1))", FilterOperator.GreaterThanOrEqual, txtImporteDesde.Value, FilterType.Numeric)
            If Nz(txtImporteHasta.Value, 0) <> 0 Then objFilterResult.Add("iif(ImpApunteA>=0,ImpApunteA,ImpApunteA*(-1))", FilterOperator.LessThanOrEqual, txtImporteHasta.Value, FilterType.Numeric)

            objFilterResult.Add("FechaApunte", FilterOperator.GreaterThanOrEqual, cFechaDesde.Value, FilterType.Date)
            objFilterResult.Add("FechaApunte", FilterOperator.LessThanOrEqual, cFechaHasta.Value, FilterType.Date)
        End If
    End Sub

    Private Sub LoadDatos()
        ' The task receives today's date and returns the year identifier used as the default.
        mstrIdEjercicioPredeterminado = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
        fwiIdEjercicio.Text = mstrIdEjercicioPredeterminado
    End Sub

    Private Sub ActivaDesactivaBotones(ByVal blnEnabled As Boolean)
        cmbAnterior.Enabled = blnEnabled
        cmbPrimero.Enabled = blnEnabled
        cmbSiguiente.Enabled = blnEnabled
        cmbUltimo.Enabled = blnEnabled
    End Sub

    ''' <summary>
    ''' Finds a neighbouring supplier with one TOP 1 query; the filter plus sort direction picks the
    ''' nearest identifier. Example: with P010 shown, Siguiente filters IDProveedor greater than
    ''' P010, sorted ascending, and returns P011 if it exists. Siguiente with no supplier entered
    ''' sorts descending and lands on the last one. Anterior with no supplier entered adds no filter
    ''' and no sort.
    ''' </summary>
    Private Sub NavegarRegistros(ByVal intBotonNavegacion As ExtractosGeneral.enumBarraNavegacion)
        Me.Cursor = Cursors.WaitCursor
        Dim objFilter As New Engine.Filter
        Dim strOrderBy As String = String.Empty
        Dim dt As DataTable

        Select Case intBotonNavegacion
            Case ExtractosGeneral.enumBarraNavegacion.Primero
                strOrderBy = "IDProveedor"
            Case ExtractosGeneral.enumBarraNavegacion.Anterior
                If Length(AdvProveedor.Text) > 0 Then
                    objFilter.Add(New StringFilterItem("IDProveedor", FilterOperator.Minor, AdvProveedor.Text))
                    strOrderBy = "IDProveedor DESC"
                End If
            Case ExtractosGeneral.enumBarraNavegacion.Siguiente
                If Length(AdvProveedor.Text) > 0 Then
                    objFilter.Add(New StringFilterItem("IDProveedor", FilterOperator.Greater, AdvProveedor.Text))
                    strOrderBy = "IDProveedor"
                Else
                    strOrderBy = "IDProveedor DESC"
                End If
            Case ExtractosGeneral.enumBarraNavegacion.Ultimo
                strOrderBy = "IDProveedor DESC"
        End Select

        dt = (New DataEngine).Filter("tbMaestroProveedor", objFilter, "TOP 1 IDProveedor", strOrderBy, False, False)
        ' At either end no row comes back, so the current supplier is kept.
        If dt.Rows.Count > 0 Then
            AdvProveedor.Text = dt.Rows(0)("IDProveedor")
        End If

        ' Execute is called whether or not the supplier changed.
        Execute()

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Diario Contable", New Engine.UI.ActionProcedure(AddressOf AccionGridVerDiarioContable))
    End Sub
#End Region

#Region "Event Handlers"
    Private Sub CIExtractosProveedor_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' The date values are turned into strings with & String.Empty before validation; the grid
        ' is only refreshed when validation succeeds.
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then
            Me.RefrescarGrid()
        End If
    End Sub

    Private Sub CIExtractosProveedor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadDatos()
            LoadGridActions()
            ' Navigation buttons are enabled once the default year and grid actions are in place.
            ActivaDesactivaBotones(True)
        End If
    End Sub

    Private Sub cFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cFechaDesde.Validated

    End Sub

    Private Sub cFechaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cFechaHasta.Validated

    End Sub

    Private Sub cmbPrimero_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPrimero.Click
        ' Each navigation button runs the same validation first, so invalid input leaves the
        ' supplier unchanged.
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then
            NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Primero)
        End If
    End Sub

    Private Sub cmbAnterior_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAnterior.Click
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then
            NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Anterior)
        End If
    End Sub

    Private Sub cmbSiguiente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSiguiente.Click
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then
            NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Siguiente)
        End If
    End Sub

    Private Sub cmbUltimo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbUltimo.Click
        If ExtractosGeneral.ValidarDatos(cFechaDesde.Value & String.Empty, cFechaHasta.Value & String.Empty, txtImporteDesde.Value, txtImporteHasta.Value) Then
            NavegarRegistros(ExtractosGeneral.enumBarraNavegacion.Ultimo)
        End If
    End Sub

    Private Sub CIExtractosProveedor_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        ' Setting the dates to DBNull makes IsDate false in RefrescarGrid, so no date bounds are
        ' set on the request.
        cFechaDesde.Value = DBNull.Value
        cFechaHasta.Value = DBNull.Value
    End Sub

    Private Sub CIExtractos_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        ' OrElse means the DataTable cast runs only when a data source exists.
        If (Me.Grid.DataSource Is Nothing) OrElse (CType(Me.Grid.DataSource, DataTable).Rows.Count = 0) Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Asegúrese que el Proveedor existe y que hay datos para ese Proveedor.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        Else
            ' The report formulas take the values on screen rather than values from the grid rows.
            e.Formulas("IDProveedor").Text = Me.AdvProveedor.Text
            e.Formulas("DescProveedor").Text = Me.ulbDescProveedor.Text
            e.Formulas("FechaDesde").Text = Me.cFechaDesde.Value & String.Empty
            e.Formulas("FechaHasta").Text = Me.cFechaHasta.Value & String.Empty
        End If
    End Sub
#End Region

End Class
End Namespace
