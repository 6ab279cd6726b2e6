' Query form that lists grape entries for a vintage: filters typed into the form controls are
' turned into a query over the view frmBdgCIEntradas, run across one or several company databases,
' bound to the grid and then totalled. Load fills lookups and reads the market and last vintage
' first, because the default filter and the supplier searches depend on them. QueryExecuting
' builds and runs the query itself and binds the result, and QueryExecuted then sums the bound
' rows into the total fields. Grid actions open the related entry, grower, supplier, plot or
' traceability forms for the current row. Option Compare Text makes string comparisons such as the
' report alias checks case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

Partial Public Class BdgCIEntradas

    ''' <summary>
    ''' Market read once at load; when non-empty it restricts both supplier searches to that market.
    ''' </summary>
    Private mstrIDMercado As String
    ''' <summary>
    ''' Guid of the plot picked in FwiIDFinca; it is reset to Guid.Empty when the text is cleared
    ''' and is used as a filter only while the text is non-empty.
    ''' </summary>
    Private mIDFinca As Guid

    ''' <summary>
    ''' Last vintage, used as the default Vendimia filter at load and again whenever the filter is
    ''' cleared.
    ''' </summary>
    Private mintUltimaVendimia As Int32

    ''' <summary>
    ''' Form keys used by the grid actions to close an open form before reopening it filtered on the
    ''' current row.
    ''' </summary>
    Private Const CN_Cartillista As String = "BdgCartillista"
    Private Const CN_Finca As String = "MntoFinca"
    Private Const CN_Proveedor As String = "MPROV"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Form Load"

    ''' <summary>
    ''' LoadERPData must run before LoadInitFilterCriteria, which reads the vintage it loads.
    ''' </summary>
    Private Sub FwBdgCIEntradas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
        LoadERPData()
        LoadEnums()
        LoadEmpresas()
        LoadInitFilterCriteria()
    End Sub

    Private Sub LoadGridActions()
        ' Each action reads the grid's current row when it runs.
        Me.Grid.Actions.Add("Ver Cartillista", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionVerCartillista))
        Me.Grid.Actions.Add("Ver Entrada", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionVerEntrada))
        Me.Grid.Actions.Add("Ver Proveedor", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionVerProveedor))
        Me.Grid.Actions.Add("Ver Finca", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionVerFinca))
        Me.Grid.Actions.Add("Abrir Trazabilidad", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirTrazabilidad))
    End Sub

    Private Sub LoadERPData()
        mstrIDMercado = New BdgParametro().Mercado()

        ' The task takes no real input, so a placeholder object is passed.
        mintUltimaVendimia = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVendimia.UltimaVendimia, New Object)

    End Sub

#End Region

    Private Sub LoadEnums()
        ' The combos and the grid columns use the same enum names, so the coded values in the grid
        ' show the same captions as the filter choices.
        Me.CmbTipoCartillista.DataSource = New EnumData("bdgTipoCartillista")
        Me.fwiTipoVariedad.DataSource = New EnumData("BdgTipoVariedad")
        EnumData.PopulateValueList("BdgTipoVariedad", Me.Grid.Columns.Item("TipoVariedad"))
        EnumData.PopulateValueList("bdgTipoCartillista", Me.Grid.Columns.Item("TipoCartillista"))
    End Sub

    Private Sub LoadEmpresas()
        Dim dt As DataTable
        ' The user's databases fill CmbEmpresa, whose value later becomes the IDBaseDatos filter.
        dt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Comunes.GetUserDataBases, Nothing)
        Me.CmbEmpresa.DataSource = dt
    End Sub

    Private Sub LoadInitFilterCriteria()
        ' Only the vintage is reset here.
        Me.fwiVendimia.Value = mintUltimaVendimia
    End Sub

    Private Sub FwiIDProveedorD_SetPredefinedFilter1(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles FwiIDProveedorD.SetPredefinedFilter
        ' With no market configured, the supplier search stays unrestricted.
        If Length(mstrIDMercado) <> 0 Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub

    Private Sub FwiIDProveedorH_SetPredefinedFilter1(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles FwiIDProveedorH.SetPredefinedFilter
        If Length(mstrIDMercado) <> 0 Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Totals the bound rows: declared weight is a plain sum and the mean grade is weighted by net
    ''' weight. For example, rows of 1000 kg at 12 and 500 kg at 15 give 12 after the first row,
    ''' then (1000*12 + 500*15) / 1500 = 13.
    ''' </summary>
    Private Sub Sumar()
        Dim Fila As DataRow
        Dim neto As Double
        Dim grado As Double
        Dim gradoMedio As Double
        Dim pressAcumulado As Double
        Dim declarado As Double
        '#############################################################################################################
        '-------------------------------------------------------------------------------------------------------------
        'Calculo del peso total sobre el grid
        '#############################################################################################################
        Dim dtFILAS As DataTable = DirectCast(Me.Grid.DataSource, DataTable)
        ' With nothing bound, all three totals show zero.
        If dtFILAS IsNot Nothing Then
            For Each Fila In dtFILAS.Rows
                ' Null weights or grades count as zero, so such rows add nothing to the weighting.
                neto = CDbl(Nz(Fila("Neto"), 0))
                grado = CDbl(Nz(Fila("Grado"), 0))

                '#############################################################################################################
                '----- CALULOS PARA LA SUMA DEL  KILOS POR LINEA -----------

                'estimamos el grado medio
                If Nz(pressAcumulado, 0) + neto > 0 Then
                    'hacemos un gpnderado del grado 
                    gradoMedio = CDbl(Nz((pressAcumulado * gradoMedio + neto * grado) / (pressAcumulado + neto), 0))
                End If
                ' The running weight is updated only after the average because the formula needs
                ' the weight before this row; rows are skipped in the average while the total is
                ' still zero, which avoids dividing by zero.
                pressAcumulado = Nz(pressAcumulado, 0) + neto
                '------------------------------------------------------------
                ' SUMA DE DECLARADOS POR LINEA ---
                declarado = Nz(declarado, 0) + Nz(Fila("Declarado"), 0)
                '################################################################

            Next Fila
        End If

        'Añadimfos los valores calculados al formulario
        fwiDeclarado.Text = declarado
        ' The double totals are converted implicitly to text.
        fwiEntregado.Text = pressAcumulado
        fwiGradoMedio.Text = gradoMedio
    End Sub

    ''' <summary>
    ''' Restores the default vintage after the user clears the filter.
    ''' </summary>
    Private Sub BdgCIEntradas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Builds the filter from the controls, then runs the query here and binds the grid directly;
    ''' QueryExecuted follows and computes the totals from that binding.
    ''' </summary>
    Private Sub FwBdgCIEntradas_QueryExecuting(ByVal sender As System.Object,
     ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) _
     Handles MyBase.QueryExecuting
        e.Filter.Add("IDExplotadorFincas", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.advExplotadorFincas.Text, FilterType.String)
        ' The D and H controls are the inclusive lower and upper bounds of a range.
        e.Filter.Add("IDProveedor", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.FwiIDProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedor", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, Me.FwiIDProveedorH.Text, FilterType.String)
        e.Filter.Add("IDCartillista", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIDCartillista.Text, FilterType.String)
        e.Filter.Add("NEntrada", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.FwiNEntradaD.Text, FilterType.String)
        e.Filter.Add("NEntrada", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, Me.FwiNEntradaH.Text, FilterType.String)
        e.Filter.Add("Fecha", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.FwiFechaD.Text, FilterType.Date)
        e.Filter.Add("Fecha", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, Me.FwiFechaH.Text, FilterType.Date)
        e.Filter.Add("IDVariedad", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIDVariedad.Text, FilterType.String)
        e.Filter.Add("IDMunicipio", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIDMunicipio.Text, FilterType.String)

        'Por último, finca.
        If Me.FwiIDFinca.Text <> String.Empty Then
            ' The plot is filtered by the stored Guid rather than by the displayed text.
            e.Filter.Add(New GuidFilterItem("IDFinca", FilterOperator.Equal, Me.mIDFinca))
        End If

        e.Filter.Add("TipoVariedad", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.fwiTipoVariedad.Value)
        e.Filter.Add("Vendimia", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.fwiVendimia.Value)
        e.Filter.Add("IdBodega", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.FwiIdBodega.Value, FilterType.Numeric)
        e.Filter.Add("TipoCartillista", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.CmbTipoCartillista.Value)

        e.Filter.Add("IDZonaFinca", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.advZonaFinca.Text, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.advExplotacionFinca.Text, FilterType.String)
        e.Filter.Add("IDTipoRecogida", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.cmbTipoRecogida.Value, FilterType.Numeric)

        '---------------------------------------------------------------------------------------------

        Dim fltInnerNOBCCOL As New Filter
        ' The company filter is kept separate from the main filter and is added only when a
        ' company is chosen.
        If Length(Me.CmbEmpresa.Value) > 0 Then
            fltInnerNOBCCOL.Add(New GuidFilterItem("IDBaseDatos", Me.CmbEmpresa.Value))
        End If
        Dim dt As New DataTable
        Dim nodescoll As New GetQueryMultipleDB

        ' ASIGNAMOS LA VISTA UNICA DESEADA 
        Me.ViewName = "frmBdgCIEntradas"
        ' Y LA TABLA QUE VOY A TOCAR 
        Me.EntityName = "BdgEntradaCartillista"

        ' ViewName must be set first because it is passed to the multi-database query along with
        ' the main filter, the company filter and the multi-company flag.
        Dim nodosconsultaNOBCCOL As New Cyrinex.Expertis.Business.General.BEGetQueryMultipleDB.DataGetQueryMultipleDB(Me.ViewName, e.Filter.InnerFilter, fltInnerNOBCCOL, ChkMultiEmpresa.Checked)
        dt = nodescoll.Execute(nodosconsultaNOBCCOL)

        ' In single-company mode any grouping is removed and the Empresa column is hidden.
        If ChkMultiEmpresa.Checked = False Then


            If Me.Grid.RootTable.Groups.Count > 0 Then

                Me.Grid.RootTable.Groups.Clear()

            End If
            Me.Grid.Columns("Empresa").Visible = False
        Else
            Me.Grid.Columns("Empresa").Visible = True
            ' The Empresa group is added only when no group exists, so repeated queries don't
            ' stack duplicate groups.
            If Me.Grid.RootTable.Groups.Count = 0 Then
                Me.Grid.RootTable.Groups.Clear()
                Dim p As New GridEXGroup
                p.Column = Me.Grid.Columns("Empresa")
                p.GroupPrefix = "Empresa:"
                p.HeaderCaption = "Empresa"
                p.SortOrder = Janus.Windows.GridEX.SortOrder.Descending
                Me.Grid.RootTable.Groups.Add(p)
            End If
        End If
        ' The previous binding is cleared before the new table is bound.
        Me.Grid.DataSource = Nothing
        Me.Grid.DataSource = dt
        Me.BindEditEvents(dt)

    End Sub

    ''' <summary>
    ''' Runs after the grid has been bound in QueryExecuting, so Sumar sees the new rows.
    ''' </summary>
    Private Sub BdgCIEntradas_QueryExecuted(ByVal sender As System.Object,
     ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) _
     Handles MyBase.QueryExecuted
        'cargamos la pestaña con los calculos
        Sumar()
    End Sub

    Private Sub FwiIDFinca_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles FwiIDFinca.SelectionChanged
        If e.Selected IsNot Nothing AndAlso e.Selected.Rows.Count > 0 Then
            ' Only the first selected row is used.
            mIDFinca = e.Selected.Rows(0)("IdFinca")
        End If
    End Sub
    Private Sub FwiIDFinca_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDFinca.Validated
        ' Clearing the plot text drops the stored Guid so it can't leak into the next query.
        If Me.FwiIDFinca.Text = String.Empty Then mIDFinca = Guid.Empty
    End Sub
    ''' <summary>
    ''' Empty date bounds become wide default dates (1900 and 3000) so the report range stays open
    ''' on that side.
    ''' </summary>
    Private Sub BdgCIEntradas_SetReportDesignObjects(ByVal sender As System.Object,
     ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) _
     Handles MyBase.SetReportDesignObjects

        Dim fechadesde As Date
        Dim fechahasta As Date

        If IsDBNull(Me.FwiFechaD.Value) Then
            fechadesde = #1/1/1900#
        Else
            fechadesde = CDate(Me.FwiFechaD.Value)
        End If

        If IsDBNull(Me.FwiFechaH.Value) Then
            fechahasta = #1/1/3000#
        Else
            fechahasta = CDate(Me.FwiFechaH.Value)

        End If

        ' Only these two report aliases receive the date formulas; others are left untouched.
        If e.Alias = "ENTUVAGEN" Or e.Alias = "ENTUVABOD" Then
            e.Formulas("fechadesde").Text = fechadesde
            e.Formulas("fechahasta").Text = fechahasta
        End If

    End Sub
    Private Sub AccionVerEntrada()
        Try
            Dim lngIdEntrada As Long
            ' A missing row or a null IDEntrada raises here and is shown to the user as a message
            ' rather than stopping the form.
            lngIdEntrada = Me.Grid.Value("IDEntrada")
            ExpertisApp.OpenForm("BDGENTR", New NumberFilterItem("IDEntrada", lngIdEntrada), Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AccionVerCartillista()
        ' Without a grower code there is nothing to open; an already open grower form is closed so
        ' it reopens filtered on this row.
        If Length(Me.Grid.GetValue("IDCartillista")) = 0 Then Exit Sub

        If ExpertisApp.IsFormOpen(CN_Cartillista) Then
            ExpertisApp.CloseForm(CN_Cartillista)
        End If
        ExpertisApp.OpenForm(CN_Cartillista, New StringFilterItem("IDCartillista", Me.Grid.GetValue("IDCartillista")), Nothing)
    End Sub

    Private Sub AccionVerProveedor()
        ' Same pattern as the grower action, keyed on the supplier code.
        If Length(Me.Grid.GetValue("IDProveedor")) = 0 Then Exit Sub

        If ExpertisApp.IsFormOpen(CN_Proveedor) Then
            ExpertisApp.CloseForm(CN_Proveedor)
        End If
        ExpertisApp.OpenForm(CN_Proveedor, New StringFilterItem("IDProveedor", Me.Grid.GetValue("IDProveedor")), Nothing)
    End Sub

    Private Sub AccionVerFinca()
        ' Same pattern, keyed on the plot code CFinca.
        If Length(Me.Grid.GetValue("CFinca")) = 0 Then Exit Sub

        If ExpertisApp.IsFormOpen(CN_Finca) Then
            ExpertisApp.CloseForm(CN_Finca)
        End If
        ExpertisApp.OpenForm(CN_Finca, New StringFilterItem("CFinca", Me.Grid.GetValue("CFinca")), Nothing)
    End Sub

    Private Sub AccionAbrirTrazabilidad()
        Dim ht As New Hashtable

        ' The traceability query gets the entry ID plus a flag marking it as a grape entry.
        ht.Add("IDEntradaUva", Me.Grid.GetValue("IDEntrada"))
        ht.Add("EntradaUva", True)

        General.AbrirConsultaTrazabilidad(ht)
    End Sub

    Private Sub BdgCIEntradas_SetReportExportOptions(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles MyBase.SetReportExportOptions
        ' The user is asked for export options when a report is exported.
        e.Options.PromptUser = True
    End Sub

    ''' <summary>
    ''' The company selector is shown only in multi-company mode; unchecking clears it so the next
    ''' query adds no IDBaseDatos filter.
    ''' </summary>
    Private Sub ChkMultiEmpresa_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkMultiEmpresa.CheckedChanged
        Me.LblEmpresa.Visible = Me.ChkMultiEmpresa.Checked
        Me.CmbEmpresa.Visible = Me.ChkMultiEmpresa.Checked
        If Me.ChkMultiEmpresa.Checked = False Then
            Me.CmbEmpresa.Text = String.Empty
            Me.CmbEmpresa.Value = String.Empty
        End If
    End Sub
End Class
