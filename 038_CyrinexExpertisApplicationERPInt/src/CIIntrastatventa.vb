' Query form over sales invoice data for Intrastat declarations: the user filters invoices, stamps
' the checked invoices with a declaration number and year, and then either generates the
' declaration file (full or summarized) or prints the filtered data as a report. On load, the
' drop-downs for declaration number and year and for invoice year and month are filled from
' FacturaVentaCabecera. The query step checks those fields against their lists before it builds
' its filter. BlnExisteDecla carries state from the last query to the file actions, which run only
' when that query had both a declaration year and number. Option Compare Text makes string
' comparisons here, such as the report alias checks, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle

Imports Cyrinex.Expertis.Business.Negocio

Public Class CIIntrastatVenta
    Inherits CIMnto

    Private mobjGuid As Guid

    ''' <summary>
    ''' Set only in QueryExecuting: True when the last query was filtered by both declaration year
    ''' and number. It is reset to False on load, so the file actions refuse to run until such a
    ''' query has been made.
    ''' </summary>
    Private BlnExisteDecla As Boolean
    ''' <summary>
    ''' Report aliases, matched against e.Alias in SetReportDesignObjects and used as the name of
    ''' the report to open.
    ''' </summary>
    Private Const cnDATABASEALIAS_INTRASTAT_VENTA As String = "INTRASTATV"
    Private Const cnDATABASEALIAS_INTRASTAT_VENTA_DETALLE As String = "INTASTVDE"

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' On Report, open the report with the filtered data
    ''' </summary>
    Private Sub CIIntrastatVenta_SetReportDesignObjects(ByVal sender As Object, ByVal e As Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Try
            ' Cancelling the framework's default report lets this handler open its own report, fed
            ' with data from the business layer.
            e.Cancel = True

            Dim filtroInforme As New Filter
            Dim Rpt As UI.Report
            If e.Alias = cnDATABASEALIAS_INTRASTAT_VENTA Then
                Rpt = New Report(cnDATABASEALIAS_INTRASTAT_VENTA)
                ' Both aliases get the same criteria: Filtro adds only the search fields that have
                ' a value, joined with And.
                filtroInforme.Add(Filtro)
            ElseIf e.Alias = cnDATABASEALIAS_INTRASTAT_VENTA_DETALLE Then
                Rpt = New Report(cnDATABASEALIAS_INTRASTAT_VENTA_DETALLE)
                filtroInforme.Add(Filtro)
            End If
            ' The report's Empresa formula shows the name of the enterprise the application is
            ' running under.
            Rpt.Formulas("Empresa").Text = ExpertisApp.EnterpriseName

            Dim objFacturaVentaCabecera As New FacturaVentaCabecera
            ' The rows come from FacturaVentaCabecera rather than from the grid, so the report
            ' follows the current search fields, not the rows that are checked.
            Dim dtReportData As DataTable = objFacturaVentaCabecera.ObtenerDatosRptIntrastatVenta(filtroInforme)
            objFacturaVentaCabecera = Nothing

            Rpt.DataSource = dtReportData
            Expertis.Engine.UI.ExpertisApp.OpenReport(Rpt)
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CIIntrastatVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Declaration fields are selected first and the two file actions come after a separator.
        ' Each action checks its own preconditions before doing anything.
        Me.FormActions.Add("Seleccionar Campos Declaración", AddressOf RellenarCamposDeclaracion)
        Me.AddSeparator()
        Me.FormActions.Add("Generar Fichero", AddressOf GenerarArchivoHaciendaDeclaracion)
        Me.FormActions.Add("Generar Fichero Resumido", AddressOf GenerarArchivoHaciendaDeclaracionResumido)

        CargarListas()
        ' Starts False so that no file can be generated before a query filtered by declaration has
        ' run.
        BlnExisteDecla = False
        LoadGridActions()
    End Sub

    Private Sub CIIntrastatVenta_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Try

            ' The declaration number and year must match values loaded by CargarListas. Otherwise
            ' the query is cancelled and focus moves to the field at fault.
            If fwiNDeclaracion.NotInList Then
                e.Cancel = True
                fwiNDeclaracion.Focus()
                ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            If fwiAñoDeclaracion.NotInList Then
                e.Cancel = True
                fwiAñoDeclaracion.Focus()
                ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' fwiFechaMayor is the lower bound (FechaFactura >=) and fwiFechaMenor the upper bound
            ' (<=). The order is checked only when both dates are set, so an open range on one
            ' side is allowed.
            If Not fwiFechaMayor.IsNullDate And Not fwiFechaMenor.IsNullDate Then
                If fwiFechaMayor.Value > fwiFechaMenor.Value Then
                    e.Cancel = True
                    ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            End If
            mobjGuid = Nothing

            ' The two NFactura items are compared as strings, so invoice numbers are ordered as
            ' text, not as numbers.
            e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, fwiFactDesde.Text, FilterType.String)
            e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, fwiFactHasta.Text, FilterType.String)
            e.Filter.Add("IDCliente", FilterOperator.Equal, fwiIdCliente.Text, FilterType.String)
            e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaMayor.Value, Expertis.Engine.FilterType.Date)
            e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaMenor.Value, Expertis.Engine.FilterType.Date)
            e.Filter.Add("Año", FilterOperator.Equal, fwiAñoFactura.Value, Expertis.Engine.FilterType.Integer)
            e.Filter.Add("Mes", FilterOperator.Equal, fwiMesFactura.Value, Expertis.Engine.FilterType.Integer)
            e.Filter.Add("IDPais", FilterOperator.Equal, fwiPais.Text, Expertis.Engine.FilterType.String)
            e.Filter.Add("AñoDeclaracionIntrastat", FilterOperator.Equal, fwiAñoDeclaracion.Value, Expertis.Engine.FilterType.Integer)
            e.Filter.Add("NDeclaracionIntrastat", FilterOperator.Equal, fwiNDeclaracion.Value, Expertis.Engine.FilterType.Integer)

            ' For example, year 2 and number 3 gives True, while year 2 with an empty number gives
            ' False and blocks both file actions until a new query is run.
            BlnExisteDecla = IIf(Length(fwiAñoDeclaracion.Value) > 0 AndAlso Length(fwiNDeclaracion.Value) > 0, True, False)

        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region "GridActions"
    ''' <summary>
    ''' Carga de las acciones del grid
    ''' </summary>
    Private Sub LoadGridActions()
        ' Cargar las acciones del grid.
        Grid.Actions.Add("Abrir Albarán", AddressOf AccionAbrirAlbaranVenta, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        Grid.Actions.Add("Abrir Factura", AddressOf AccionAbrirFacturaVenta, ExpertisApp.GetIcon("xFacturaCompra.ico"))
        Grid.Actions.Add("Abrir Cliente", AddressOf AccionAbrirCliente, ExpertisApp.GetIcon("xClientes.ico"))
    End Sub

    ''' <summary>
    ''' Each grid action does nothing when the current row has no id. Otherwise it closes the target
    ''' form if it is open, so the open call starts it again filtered on this row's id.
    ''' </summary>
    Private Sub AccionAbrirAlbaranVenta()
        If Length(Grid.Value("IDAlbaran")) > 0 Then
            If ExpertisApp.IsFormOpen("MALB") Then
                ExpertisApp.CloseForm("MALB")
            End If
            ExpertisApp.OpenForm("MALB", New StringFilterItem("IDAlbaran", FilterOperator.Equal, Grid.Value("IDAlbaran")))
        End If
    End Sub

    Private Sub AccionAbrirFacturaVenta()
        If Length(Grid.Value("IdFactura")) > 0 Then
            If ExpertisApp.IsFormOpen("MFACTV") Then
                ExpertisApp.CloseForm("MFACTV")
            End If
            ' The invoice id is filtered as a number, while the delivery note id above is filtered
            ' as a string.
            ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IdFactura", FilterOperator.Equal, Grid.Value("IdFactura")))
        End If
    End Sub

    Private Sub AccionAbrirCliente()
        If Length(Grid.Value("IDCliente")) > 0 Then
            If ExpertisApp.IsFormOpen("MCLIENTE") Then
                ExpertisApp.CloseForm("MCLIENTE")
            End If
            ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Grid.GetValue("IDCliente")))
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the four drop-down lists from a single query. It runs on load and again after
    ''' declaration fields are saved, so newly used declaration numbers and years appear in the
    ''' lists.
    ''' </summary>
    Private Sub CargarListas()
        Try
            Dim objFacturaVentaCabecera As New FacturaVentaCabecera
            Dim dtListasFactura As DataTable = objFacturaVentaCabecera.ObtenerListasInstrastatVenta

            Dim dtListaNumeroDecliaracion As New DataTable
            dtListaNumeroDecliaracion.Columns.Add("NumeroDecl", GetType(Integer))
            ' A primary key on the single column lets Rows.Contains below detect duplicates, so
            ' each value is listed once.
            dtListaNumeroDecliaracion.PrimaryKey = New DataColumn() {dtListaNumeroDecliaracion.Columns(0)}
            Dim dtListaAñoDecliaracion As New DataTable
            dtListaAñoDecliaracion.Columns.Add("AñoDecl", GetType(Integer))
            dtListaAñoDecliaracion.PrimaryKey = New DataColumn() {dtListaAñoDecliaracion.Columns(0)}
            Dim dtListaMes As New DataTable
            dtListaMes.Columns.Add("Mes", GetType(Integer))
            dtListaMes.PrimaryKey = New DataColumn() {dtListaMes.Columns(0)}
            Dim dtListaAño As New DataTable
            dtListaAño.Columns.Add("Año", GetType(Integer))
            dtListaAño.PrimaryKey = New DataColumn() {dtListaAño.Columns(0)}

            Dim drFilaNueva As DataRow
            Dim drFilaConsulta As DataRow
            For Each drFilaConsulta In dtListasFactura.Rows
                ' Null values are skipped. For example, source rows with declaration numbers 3, 3,
                ' null and 1 produce the list 3, 1, which the sorted view below shows as 1, 3.
                If Not drFilaConsulta("NDeclaracionIntrastat") Is DBNull.Value AndAlso Not dtListaNumeroDecliaracion.Rows.Contains(drFilaConsulta("NDeclaracionIntrastat")) Then
                    drFilaNueva = dtListaNumeroDecliaracion.NewRow
                    drFilaNueva.Item(0) = drFilaConsulta("NDeclaracionIntrastat")
                    dtListaNumeroDecliaracion.Rows.Add(drFilaNueva)
                End If

                If Not drFilaConsulta("AñoDeclaracionIntrastat") Is DBNull.Value AndAlso Not dtListaAñoDecliaracion.Rows.Contains(drFilaConsulta("AñoDeclaracionIntrastat")) Then
                    drFilaNueva = dtListaAñoDecliaracion.NewRow
                    drFilaNueva.Item(0) = drFilaConsulta("AñoDeclaracionIntrastat")
                    dtListaAñoDecliaracion.Rows.Add(drFilaNueva)
                End If

                If Not drFilaConsulta("Año") Is DBNull.Value AndAlso Not dtListaAño.Rows.Contains(drFilaConsulta("Año")) Then
                    drFilaNueva = dtListaAño.NewRow
                    drFilaNueva.Item(0) = drFilaConsulta("Año")
                    dtListaAño.Rows.Add(drFilaNueva)
                End If

                If Not drFilaConsulta("Mes") Is DBNull.Value AndAlso Not dtListaMes.Rows.Contains(drFilaConsulta("Mes")) Then
                    drFilaNueva = dtListaMes.NewRow
                    drFilaNueva.Item(0) = drFilaConsulta("Mes")
                    dtListaMes.Rows.Add(drFilaNueva)
                End If
            Next

            ' Binding the sorted DefaultView orders the drop-down ascending, and RetrieveStructure
            ' builds the drop-down's columns from that source.
            dtListaNumeroDecliaracion.DefaultView.Sort = "NumeroDecl"
            Me.fwiNDeclaracion.DataSource = dtListaNumeroDecliaracion.DefaultView
            Me.fwiNDeclaracion.DropDownList.RetrieveStructure()

            dtListaAñoDecliaracion.DefaultView.Sort = "AñoDecl"
            Me.fwiAñoDeclaracion.DataSource = dtListaAñoDecliaracion.DefaultView
            Me.fwiAñoDeclaracion.DropDownList.RetrieveStructure()

            dtListaMes.DefaultView.Sort = "Mes"
            Me.fwiMesFactura.DataSource = dtListaMes.DefaultView
            Me.fwiMesFactura.DropDownList.RetrieveStructure()

            dtListaAño.DefaultView.Sort = "Año"
            Me.fwiAñoFactura.DataSource = dtListaAño.DefaultView
            Me.fwiAñoFactura.DropDownList.RetrieveStructure()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the report filter from the same search fields as QueryExecuting, but adds an item
    ''' only for fields that have a value. Text fields are tested by TextLength, the others by
    ''' Length of their Value.
    ''' </summary>
    Private Function Filtro() As Filter
        Try
            Dim oFiltro As New Filter(FilterUnionOperator.And)
            If Me.fwiFactDesde.TextLength > 0 Then
                oFiltro.Add(New StringFilterItem("NFactura", FilterOperator.GreaterThanOrEqual, fwiFactDesde.Text))
            End If
            If Me.fwiFactHasta.TextLength > 0 Then
                oFiltro.Add(New StringFilterItem("NFactura", FilterOperator.LessThanOrEqual, fwiFactHasta.Text))
            End If
            If Me.fwiIdCliente.TextLength > 0 Then
                oFiltro.Add(New StringFilterItem("IdCliente", FilterOperator.Equal, fwiIdCliente.Text))
            End If
            If Length(Me.fwiFechaMayor.Value) > 0 Then
                oFiltro.Add(New DateFilterItem("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaMayor.Value))
            End If
            If Length(Me.fwiFechaMenor.Value) > 0 Then
                oFiltro.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaMenor.Value))
            End If
            If Length(Me.fwiAñoFactura.Value) > 0 Then
                oFiltro.Add(New NumberFilterItem("Año", FilterOperator.Equal, Me.fwiAñoFactura.Value))
            End If
            If Length(Me.fwiMesFactura.Value) > 0 Then
                oFiltro.Add(New NumberFilterItem("Mes", FilterOperator.Equal, Me.fwiMesFactura.Value))
            End If
            If Me.fwiPais.TextLength > 0 Then
                oFiltro.Add(New StringFilterItem("IdPais", FilterOperator.Equal, fwiPais.Text))
            End If

            If Length(fwiAñoDeclaracion.Value) > 0 Then
                oFiltro.Add(New NumberFilterItem("AñoDeclaracionIntrastat", FilterOperator.Equal, fwiAñoDeclaracion.Value))
            End If
            If Length(fwiNDeclaracion.Value) > 0 Then
                oFiltro.Add(New NumberFilterItem("NDeclaracionIntrastat", FilterOperator.Equal, fwiNDeclaracion.Value))
            End If

            Return oFiltro
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Generar el archivo
    ''' </summary>
    Private Sub GenerarArchivoHacienda()
        ' The file is built for the declaration in the search fields, not for the checked rows.
        ' The grid only has to contain at least one row.
        If Me.Grid.RecordCount > 0 Then
            ' bajamos el cursor
            Me.Cursor = Cursors.WaitCursor
            Dim objDatosFichero As New EstDatosFicheroIntrastat
            ' INSVENTA selects the full sales file. The summarized action uses INSVENTARES with
            ' the same declaration year and number.
            objDatosFichero.IDFichero = "INSVENTA"
            objDatosFichero.AñoDeclaracionIVA = Me.fwiAñoDeclaracion.Value
            objDatosFichero.NDeclaracionIVA = Me.fwiNDeclaracion.Value

            General.GenerarFicheroIntrastat(objDatosFichero)

            'subimos el cursor
            Me.Cursor = Cursors.Default
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub GenerarArchivoHaciendaResumido()
        If Me.Grid.RecordCount > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea generar el fichero intrastat de ventas resumido?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' bajamos el cursor
                Me.Cursor = Cursors.WaitCursor
                Dim objDatosFichero As New EstDatosFicheroIntrastat
                objDatosFichero.IDFichero = "INSVENTARES"
                objDatosFichero.AñoDeclaracionIVA = Me.fwiAñoDeclaracion.Value
                objDatosFichero.NDeclaracionIVA = Me.fwiNDeclaracion.Value

                ' Only when generation reports success are the checks cleared and the query run
                ' again to refresh the grid.
                If General.GenerarFicheroIntrastat(objDatosFichero) Then
                    Me.UnCheckAllRecords()
                    Me.Execute()
                End If

                'subimos el cursor
                Me.Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If
    End Sub

    Private Sub GenerarArchivoHaciendaDeclaracion()
        ' Both the last query's flag and the current field values are required, so the fields must
        ' still be filled when the action is chosen.
        If BlnExisteDecla AndAlso Length(fwiAñoDeclaracion.Value) > 0 AndAlso Length(fwiNDeclaracion.Value) > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea Generar el Fichero ahora?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                GenerarArchivoHacienda()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar una Declaracion y un Año declaracion y filtrar los datos por estos parametros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub GenerarArchivoHaciendaDeclaracionResumido()
        If BlnExisteDecla AndAlso Length(fwiAñoDeclaracion.Value) > 0 AndAlso Length(fwiNDeclaracion.Value) > 0 Then
            GenerarArchivoHaciendaResumido()
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar una Declaracion y un Año declaracion y filtrar los datos por estos parametros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Stamps the invoices of the checked rows with a declaration number and year chosen in
    ''' frmCamposDeclaracion, then offers to generate the file and refreshes the query. The dialog
    ''' opens prefilled with the current search values.
    ''' </summary>
    Private Sub RellenarCamposDeclaracion()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim FrmNuevaDeclaracion As New frmCamposDeclaracion
            FrmNuevaDeclaracion.AñoDeclaracion = Me.fwiAñoDeclaracion.Text
            FrmNuevaDeclaracion.NDeclaracion = Me.fwiNDeclaracion.Text

            Dim result As DialogResult = FrmNuevaDeclaracion.ShowDialog

            If result = DialogResult.OK Then
                Dim LineasFacturaSeleccionadas As New Filter(FilterUnionOperator.Or)
                Dim IdFacturaAnterior As Integer = 0
                Dim drCheck As DataRow
                For Each drCheck In Me.Grid.CheckedRecords.Rows
                    ' Only consecutive duplicates are skipped: checked rows with IDFactura 5, 5,
                    ' 7, 5 add the items 5, 7, 5. The Or filter still matches each invoice once.
                    If IdFacturaAnterior <> drCheck("IDFactura") Then
                        LineasFacturaSeleccionadas.Add(New NumberFilterItem("IDFactura", drCheck("IDFactura")))
                        IdFacturaAnterior = drCheck("IDFactura")
                    End If
                Next

                If Not LineasFacturaSeleccionadas Is Nothing AndAlso LineasFacturaSeleccionadas.Count > 0 Then
                    Dim strNDeclaracion As String
                    Dim strAñoDeclaracion As String
                    ' Empty dialog values are saved as "0000".
                    strNDeclaracion = "0000"
                    If Length(FrmNuevaDeclaracion.NDeclaracion) > 0 Then
                        strNDeclaracion = FrmNuevaDeclaracion.NDeclaracion
                    End If
                    strAñoDeclaracion = "0000"
                    If Length(FrmNuevaDeclaracion.AñoDeclaracion) > 0 Then
                        strAñoDeclaracion = FrmNuevaDeclaracion.AñoDeclaracion
                    End If

                    Dim lbrActualizarFacturaCompraLinea As New FacturaVentaCabecera

                    ' The number is passed before the year. The filter matches every invoice that
                    ' had at least one checked row.
                    lbrActualizarFacturaCompraLinea.GrabarDeclaracionIntrastat(LineasFacturaSeleccionadas, strNDeclaracion, strAñoDeclaracion)

                    CargarListas()
                End If

            End If
            ' These lines run whether or not the dialog returned OK, so the search fields always
            ' take the dialog's final values.
            Me.fwiAñoDeclaracion.Text = FrmNuevaDeclaracion.AñoDeclaracion
            Me.fwiNDeclaracion.Text = FrmNuevaDeclaracion.NDeclaracion
            FrmNuevaDeclaracion.Dispose()

            If Length(Me.fwiAñoDeclaracion.Text) > 0 And Length(Me.fwiNDeclaracion.Text) > 0 Then
                ' Here GenerarArchivoHacienda is called directly, without the BlnExisteDecla check
                ' used by the Generar Fichero action.
                If ExpertisApp.GenerateMessage("¿Desea Generar el Fichero ahora?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    GenerarArchivoHacienda()
                End If
            End If
            ' The query runs again after any file generation, which refreshes the grid and
            ' recomputes BlnExisteDecla from the search fields set above.
            Me.UnCheckAllRecords()
            Me.Execute()
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
