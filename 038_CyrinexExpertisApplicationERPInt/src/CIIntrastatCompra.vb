' Drives a search window over purchase invoices for Intrastat declarations. The user filters
' invoices, stamps the checked ones with a declaration number and year, and generates the detailed
' or the summarized declaration file. CargarListas fills four lookup dropdowns from business data,
' both on load and after stamping. QueryExecuting validates the inputs and turns them into the
' grid filter, and Filtro rebuilds the same criteria for reports. A query filtered by declaration
' year and number must run before either file action, because that query sets the flag those
' actions check.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Maintenance form built on CIMnto: the grid, FormActions, Execute and UnCheckAllRecords come from
''' the base class and are used here to search, act on checked rows and refresh.
''' </summary>
Public Class CIIntrastatCompra
    Inherits CIMnto

#Region "Definiciones de constantes"
    Private mobjGuid As System.Guid
    ''' <summary>
    ''' True only when the last query ran with both a declaration year and a declaration number. The
    ''' two file-generation actions refuse to run without it, which ties a generated file to a grid
    ''' actually filtered by that declaration.
    ''' </summary>
    Dim BlnExisteDecla As Boolean
    ''' <summary>
    ''' Report aliases this form recognizes in SetReportDesignObjects; each picks which report is
    ''' built with the current filter criteria.
    ''' </summary>
    Private Const cnDATABASEALIAS_INTRASTAT_COMPRA As String = "INTRASTATC"
    Private Const cnDATABASEALIAS_INTRASTAT_COMPRA_DETALLE As String = "INTRASTCDE"

#End Region

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

#Region "Metodos"

    ''' <summary>
    ''' Replaces the engine's report handling with this form's own, for the header and the detail
    ''' Intrastat purchase reports.
    ''' </summary>
    Private Sub CIIntrastatCompra_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Try
            ' Cancelling first stops the base form from running its default report for this alias;
            ' this handler builds and opens the report itself.
            e.Cancel = True
            Dim dtSource As DataTable
            Dim oFiltro As New Engine.Filter
            Dim rpt As Report
            If e.Alias = cnDATABASEALIAS_INTRASTAT_COMPRA Then
                rpt = New Report(cnDATABASEALIAS_INTRASTAT_COMPRA)
                ' The report data comes from a fresh business query built from the filter fields,
                ' not from the rows already loaded in the grid.
                oFiltro.Add(Filtro())
            ElseIf e.Alias = cnDATABASEALIAS_INTRASTAT_COMPRA_DETALLE Then
                rpt = New Report(cnDATABASEALIAS_INTRASTAT_COMPRA_DETALLE)
                oFiltro.Add(Filtro())
            End If
            ' Fills the report's Empresa formula with the current enterprise name.
            rpt.Formulas("Empresa").Text = ExpertisApp.EnterpriseName
            Dim bus As New Business.Negocio.FacturaCompraCabecera
            dtSource = bus.ObtenerDatosRptIntrastatCompra(oFiltro)
            bus = Nothing
            rpt.DataSource = dtSource
            ExpertisApp.OpenReport(rpt)
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Registers the form's actions and loads the dropdowns once, before any query can run.
    ''' </summary>
    Private Sub CIIntrastatCompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormActions.Add("Seleccionar Campos Declaración", AddressOf RellenarCamposDeclaracion)
        AddSeparator()
        FormActions.Add("Generar Fichero", AddressOf GenerarArchivoHaciendaDeclaracion)
        FormActions.Add("Generar Fichero Resumido", AddressOf GenerarArchivoHaciendaResumido)

        ' Lists must be filled before the first query, because QueryExecuting rejects declaration
        ' values that are not in these lists.
        Call CargarListas()
        ' Starts false, so the file actions stay blocked until a query filtered by declaration has
        ' run.
        BlnExisteDecla = False

        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Runs before each grid query: it validates the inputs, builds the grid filter, and records
    ''' whether the query was filtered by declaration.
    ''' </summary>
    Private Sub CIIntrastatCompra_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' NotInList is true when the typed text matches no dropdown item, so only declaration
        ' numbers and years already stored on invoices can be searched.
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

        ' The range check runs only when both dates are set. fwiFechaMayor acts as the lower bound
        ' and fwiFechaMenor as the upper bound, as the message and the filter operators show.
        If Not Me.fwiFechaMayor.IsNullDate And Not Me.fwiFechaMenor.IsNullDate Then
            If Me.fwiFechaMayor.Value > Me.fwiFechaMenor.Value Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
        End If

        Me.mobjGuid = New System.Guid
        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFactDesde.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, Me.fwiFactHasta.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.fwiIdProveedor.Text, FilterType.String)

        ' fwiFechaMayor is the start of the invoice-date range and fwiFechaMenor is its end.
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaMayor.Value, FilterType.DateTime)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaMenor.Value, FilterType.DateTime)

        e.Filter.Add("Año", FilterOperator.Equal, Me.fwiAñoFactura.Value, FilterType.Numeric)
        e.Filter.Add("Mes", FilterOperator.Equal, Me.fwiMesFactura.Value, FilterType.Numeric)
        e.Filter.Add("IDPais", FilterOperator.Equal, Me.fwiPais.Text, FilterType.String)

        e.Filter.Add("AñoDeclaracionIntrastat", FilterOperator.Equal, Me.fwiAñoDeclaracion.Value, FilterType.Numeric)
        e.Filter.Add("NDeclaracionIntrastat", FilterOperator.Equal, Me.fwiNDeclaracion.Value, FilterType.Numeric)

        ' The flag is set only if both declaration fields hold a value at query time. For example,
        ' year 2 with an empty number leaves it False, and both file actions then show the
        ' warning.
        BlnExisteDecla = IIf((Length(fwiAñoDeclaracion.Value) > 0 AndAlso Length(fwiNDeclaracion.Value) > 0), True, False)

    End Sub
    ''' <summary>
    ''' Each grid action opens another form filtered to the key of the grid's current row.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Albarán", AddressOf AccionAbrirAlbaranCompra, ExpertisApp.GetIcon("xAlbaranCompra.ico", Nothing))
        Grid.Actions.Add("Abrir Factura", AddressOf AccionAbrirFacturaCompra, ExpertisApp.GetIcon("xFacturaCompra.ico", Nothing))
        Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    End Sub

    Private Sub AccionAbrirAlbaranCompra()
        If Length(Grid.Value("IDAlbaran")) > 0 Then
            ' An already-open form is closed first, so that it reopens with the new filter instead
            ' of keeping its old records.
            If ExpertisApp.IsFormOpen("MALBC") Then ExpertisApp.CloseForm("MALBC")
            ExpertisApp.OpenForm("MALBC", New StringFilterItem("IDAlbaran", FilterOperator.Equal, Grid.Value("IDAlbaran")))
        End If
        Exit Sub
    End Sub

    Private Sub AccionAbrirFacturaCompra()
        If Length(Grid.Value("IdFactura")) > 0 Then
            If ExpertisApp.IsFormOpen("MFACC") Then ExpertisApp.CloseForm("MFACC")
            ExpertisApp.OpenForm("MFACC", New NumberFilterItem("IdFactura", FilterOperator.Equal, Grid.Value("IdFactura")))
        End If
        Exit Sub
    End Sub

    Private Sub AccionAbrirProveedor()
        If Length(Grid.Value("IDProveedor")) > 0 Then
            If ExpertisApp.IsFormOpen("MPROV") Then ExpertisApp.CloseForm("MPROV")
            ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Grid.Value("IDProveedor")))
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds the distinct, sorted values for the four dropdowns from one business call. Each
    ''' temporary table has its single column as primary key, so Rows.Contains removes duplicates.
    ''' </summary>
    Private Sub CargarListas()

        Try
            Dim dtTable As DataTable
            Dim dtDeclaraciones As New DataTable
            dtDeclaraciones.Columns.Add("NumeroDecl", GetType(System.Int32))
            dtDeclaraciones.PrimaryKey = New DataColumn() {dtDeclaraciones.Columns(0)}

            Dim dtAños As New DataTable
            dtAños.Columns.Add("AñoDecl", GetType(System.Int32))
            dtAños.PrimaryKey = New DataColumn() {dtAños.Columns(0)}

            Dim dtMes As New DataTable
            dtMes.Columns.Add("Mes", GetType(System.Int32))
            dtMes.PrimaryKey = New DataColumn() {dtMes.Columns(0)}

            Dim dtAño As New DataTable
            dtAño.Columns.Add("Año", GetType(System.Int32))
            dtAño.PrimaryKey = New DataColumn() {dtAño.Columns(0)}

            Dim fr As New Business.Negocio.FacturaCompraCabecera
            dtTable = fr.ObtenerListasInstrastatCompra
            fr = Nothing

            Dim dr As DataRow
            For Each dr In dtTable.Rows
                Dim drAdd As DataRow
                ' DBNull values are skipped, so invoices without a declaration add nothing. For
                ' example, NDeclaracionIntrastat values 3, 1, 3, null give a list of 1 and 3.
                If dr("NDeclaracionIntrastat") IsNot DBNull.Value AndAlso Not dtDeclaraciones.Rows.Contains(dr("NDeclaracionIntrastat")) Then
                    drAdd = dtDeclaraciones.NewRow
                    drAdd(0) = dr("NDeclaracionIntrastat")
                    dtDeclaraciones.Rows.Add(drAdd)
                End If
                If dr("AñoDeclaracionIntrastat") IsNot DBNull.Value AndAlso Not dtAños.Rows.Contains(dr("AñoDeclaracionIntrastat")) Then
                    drAdd = dtAños.NewRow
                    drAdd(0) = dr("AñoDeclaracionIntrastat")
                    dtAños.Rows.Add(drAdd)
                End If
                If dr("Mes") IsNot DBNull.Value AndAlso Not dtMes.Rows.Contains(dr("Mes")) Then
                    drAdd = dtMes.NewRow
                    drAdd(0) = dr("Mes")
                    dtMes.Rows.Add(drAdd)
                End If
                If dr("Año") IsNot DBNull.Value AndAlso Not dtAño.Rows.Contains(dr("Año")) Then
                    drAdd = dtAño.NewRow
                    drAdd(0) = dr("Año")
                    dtAño.Rows.Add(drAdd)
                End If
            Next

            ' Sorting the DefaultView orders the dropdown ascending; RetrieveStructure then makes
            ' the dropdown pick up the view's column.
            dtDeclaraciones.DefaultView.Sort = "NumeroDecl"
            Me.fwiNDeclaracion.DataSource = dtDeclaraciones.DefaultView
            Me.fwiNDeclaracion.DropDownList.RetrieveStructure()

            dtAños.DefaultView.Sort = "AñoDecl"
            Me.fwiAñoDeclaracion.DataSource = dtAños.DefaultView
            Me.fwiAñoDeclaracion.DropDownList.RetrieveStructure()


            dtMes.DefaultView.Sort = "Mes"
            Me.fwiMesFactura.DataSource = dtMes.DefaultView
            Me.fwiMesFactura.DropDownList.RetrieveStructure()


            dtAño.DefaultView.Sort = "Año"
            Me.fwiAñoFactura.DataSource = dtAño.DefaultView
            Me.fwiAñoFactura.DropDownList.RetrieveStructure()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the search criteria for reports, ANDing only the fields that hold a value. For
    ''' example, only a supplier and a month give two items, and empty fields add no condition.
    ''' </summary>
    Private Function Filtro() As Filter
        Dim fl As New Engine.Filter(FilterUnionOperator.And)


        If (fwiFactDesde.TextLength > 0) Then fl.Add(New StringFilterItem("NFactura", FilterOperator.GreaterThanOrEqual, fwiFactDesde.Text))
        If (fwiFactHasta.TextLength > 0) Then fl.Add(New StringFilterItem("NFactura", FilterOperator.LessThanOrEqual, fwiFactHasta.Text))
        If (fwiIdProveedor.TextLength > 0) Then fl.Add(New StringFilterItem("IdProveedor", FilterOperator.Equal, fwiIdProveedor.Text))

        If Length(Me.fwiFechaMayor.Value) > 0 Then fl.Add(New DateFilterItem("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaMayor.Value))
        If Length(Me.fwiFechaMenor.Value) > 0 Then fl.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaMenor.Value))

        If Length(Me.fwiAñoFactura.Value) > 0 Then fl.Add(New NumberFilterItem("Año", FilterOperator.Equal, Me.fwiAñoFactura.Value))
        If Length(Me.fwiMesFactura.Value) > 0 Then fl.Add(New NumberFilterItem("Mes", FilterOperator.Equal, Me.fwiMesFactura.Value))
        If fwiPais.TextLength > 0 Then fl.Add(New StringFilterItem("IdPais", FilterOperator.Equal, Me.fwiPais.Text))
        If Length(Me.fwiAñoDeclaracion.Value) > 0 Then fl.Add(New NumberFilterItem("AñoDeclaracionIntrastat", FilterOperator.Equal, Me.fwiAñoDeclaracion.Value))
        If Length(Me.fwiNDeclaracion.Value) > 0 Then fl.Add(New NumberFilterItem("NDeclaracionIntrastat", FilterOperator.Equal, Me.fwiNDeclaracion.Value))

        Return fl
    End Function

    ''' <summary>
    ''' Generates the detailed file ("INSCOMP") for the declaration year and number currently in the
    ''' filter fields; it only needs the grid to hold at least one row.
    ''' </summary>
    Private Sub GenerarArchivoHacienda()

        If Grid.RecordCount > 0 Then

            Me.Cursor = Cursors.WaitCursor

            ' The business routine receives only the file identifier plus the declaration year and
            ' number, not the grid rows.
            Dim sDatosIntrastatRes As New Business.Ficheros.FicherosModeloDetalle.EstDatosFicheroIntrastat

            sDatosIntrastatRes.IDFichero = "INSCOMP"
            sDatosIntrastatRes.AñoDeclaracionIVA = fwiAñoDeclaracion.Value
            sDatosIntrastatRes.NDeclaracionIVA = fwiNDeclaracion.Value

            General.GenerarFicheroIntrastat(sDatosIntrastatRes)

            Me.Cursor = Cursors.Default

        Else

            ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub
    ''' <summary>
    ''' Summarized variant ("INSCOMPRES"); it requires the declaration flag from the last query,
    ''' both declaration fields, at least one grid row and a Yes answer.
    ''' </summary>
    Private Sub GenerarArchivoHaciendaResumido()
        If BlnExisteDecla AndAlso Length(Me.fwiAñoDeclaracion.Value) > 0 AndAlso Length(Me.fwiNDeclaracion.Value) > 0 Then
            If Grid.RecordCount > 0 Then
                If ExpertisApp.GenerateMessage("¿Desea generar el fichero intrastat de compras resumido?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Me.Cursor = Cursors.WaitCursor
                    Dim sDatosIntrastatDec As New Business.Ficheros.FicherosModeloDetalle.EstDatosFicheroIntrastat

                    sDatosIntrastatDec.IDFichero = "INSCOMPRES"
                    sDatosIntrastatDec.AñoDeclaracionIVA = fwiAñoDeclaracion.Value
                    sDatosIntrastatDec.NDeclaracionIVA = fwiNDeclaracion.Value

                    ' The grid is unchecked and requeried only when file generation reports
                    ' success.
                    If General.GenerarFicheroIntrastat(sDatosIntrastatDec) Then
                        UnCheckAllRecords()
                        Execute()
                    End If


                    Me.Cursor = Cursors.Default
                End If
            Else
                ExpertisApp.GenerateMessage("Debe seleccionar alguna fila.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar una Declaracion y un Año declaracion y filtrar los datos por estos parametros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
    ''' <summary>
    ''' Detailed-file action. It adds the declaration-flag and field checks, plus a confirmation,
    ''' before calling GenerarArchivoHacienda.
    ''' </summary>
    Private Sub GenerarArchivoHaciendaDeclaracion()
        If BlnExisteDecla AndAlso Length(Me.fwiAñoDeclaracion.Value) > 0 AndAlso Length(Me.fwiNDeclaracion.Value) > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea Generar el Fichero ahora?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                GenerarArchivoHacienda()
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar una Declaracion y un Año declaracion y filtrar los datos por estos parametros.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Stamps the checked invoices with a declaration number and year entered in a dialog. It then
    ''' optionally generates the detailed file and requeries the grid.
    ''' </summary>
    Private Sub RellenarCamposDeclaracion()

        If Grid.CheckedRecordsCount > 0 Then
            Dim frmCampos As New frmCamposDeclaracion
            ' The dialog opens pre-filled with the current filter values, so the user can keep or
            ' change them.
            frmCampos.AñoDeclaracion = fwiAñoDeclaracion.Text
            frmCampos.NDeclaracion = fwiNDeclaracion.Text
            Dim dlgres As DialogResult = frmCampos.ShowDialog()
            If dlgres = DialogResult.OK Then
                ' One OR-joined IDFactura condition per checked row; the composed ADO filter
                ' string selects exactly those invoices for the update.
                Dim fClause As New Engine.Filter(FilterUnionOperator.Or)
                fClause.Clear()
                Dim drRow As DataRow
                For Each drRow In Grid.CheckedRecords.Rows
                    fClause.Add(New NumberFilterItem("IDFactura", drRow("IDFactura")))
                Next

                Dim sFilter As String = fClause.Compose(New AdoFilterComposer)
                If sFilter <> String.Empty Then

                    ' A dialog field left empty is written as "0000" instead of an empty value.
                    Dim nDeclaracion As String = "0000"
                    If (Length(frmCampos.NDeclaracion) > 0) Then nDeclaracion = frmCampos.NDeclaracion
                    Dim AñoDeclaracion As String = "0000"
                    If (Length(frmCampos.AñoDeclaracion) > 0) Then AñoDeclaracion = frmCampos.AñoDeclaracion

                    Dim frc As New Business.Negocio.FacturaCompraCabecera

                    frc.GrabarDeclaracionIntrastat(sFilter, nDeclaracion, AñoDeclaracion)

                    frc = Nothing

                    ' Reloads the dropdowns so that newly written declaration numbers and years
                    ' become valid choices for NotInList.
                    CargarListas()
                End If

            End If

            ' These copies run whether or not the dialog returned OK, so the filter fields end up
            ' with whatever the dialog holds.
            fwiAñoDeclaracion.Text = frmCampos.AñoDeclaracion
            fwiNDeclaracion.Text = frmCampos.NDeclaracion
            frmCampos.Dispose()

            ' GenerarArchivoHacienda is called here directly, so the BlnExisteDecla check in the
            ' file actions is not applied on this path.
            If (Length(fwiAñoDeclaracion.Text) > 0 And Length(fwiNDeclaracion.Text) > 0) Then
                If ExpertisApp.GenerateMessage("¿Desea Generar el Fichero ahora?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    GenerarArchivoHacienda()
                End If
            End If

            ' Clears the checks and requeries so the grid shows the updated declaration values.
            UnCheckAllRecords()
            Call Execute()

        Else

            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        End If

    End Sub
#End Region

End Class
