' Runs a filtered search over detailed invoice lines and shows the results in a grid with quantity
' and amount totals. On load it sets defaults, binds the EmpresaGrupo combo, applies any incoming
' parameters (which may run the query at once) and adds grid actions. Before each query,
' QueryExecuting can refuse an empty filter, picks view A or B from the currency option and builds
' the filter from the form fields. Afterwards QueryExecuted sums the grid and rounds the amount to
' that currency's decimals. Clearing the filter restores the defaults, and the LEFCD report gets
' formulas that repeat the criteria.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.DAO
Imports Cyrinex.Expertis.Business

<Microsoft.VisualBasic.CompilerServices.OptionText()> _
Public Class EFCDetallada
    Inherits CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The steps are skipped in the designer because they use parameters and application services.
    ''' Order matters: LoadParams may call Execute, which needs ChkFiltrado and the combo to be set
    ''' up first.
    ''' </summary>
    Private Sub EFCDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            LoadValores()
            LoadEnums()
            LoadParams()
            LoadGridActions()
        End If
    End Sub
#Region "Valores Defecto"
    Private Sub LoadValores()
        ' Sin_Valor means "no EmpresaGrupo filter" to both QueryExecuting and the report.
        ' FilterCleared reruns this method, so it is also the reset state.
        cmbEmpresaGrupo.Value = BusinessEnum.enumBoolean.Sin_Valor

        ChkFiltrado.Checked = True

        fwiMonedaA.Checked = True

        Dim nParametro As New Parametro

        ' The hidden controls keep whatever value they hold, and QueryExecuting still adds their
        ' filters.
        If nParametro.ExpertisSAAS() Then
            lblEmpresaGrupo.Visible = False
            Me.cmbEmpresaGrupo.Visible = False

            lblFwiIDObra.Visible = False
            Me.FwiIDObra.Visible = False

            lblTrabajo.Visible = False
            Me.AdvTrabajo.Visible = False

            lblFwiIDAlbaran.Visible = False
            Me.FwiIDAlbaran.Visible = False

            lblFwiIDPedido.Visible = False
            Me.FwiIDPedido.Visible = False

            lblFwiDescTrabajo.Visible = False
            Me.FwiDescTrabajo.Visible = False
        End If

    End Sub
#End Region

#Region "Enums"
    Private Sub LoadEnums()
        ' The value is set again after binding so the combo starts on Sin_Valor.
        cmbEmpresaGrupo.DataSource = New EnumData("enumBoolean")
        cmbEmpresaGrupo.Value = BusinessEnum.enumBoolean.Sin_Valor
    End Sub
#End Region

#Region "Params"
    Private Sub LoadParams()
        ' Params must be a Hashtable, because CType fails on any other type. Each key is applied
        ' only when it is present and non-empty. NObra sets only the visible text of FwiIDObra,
        ' while IDObra sets the Value that is filtered on.
        If (Not Me.Params Is Nothing) Then
            Dim oParams As Hashtable = CType(Me.Params, Hashtable)

            If oParams.ContainsKey("IDObra") AndAlso [Global].Length(oParams("IDObra")) > 0 Then
                Me.FwiIDObra.Value = oParams("IDObra")
            End If

            If oParams.ContainsKey("NObra") AndAlso [Global].Length(oParams("NObra")) > 0 Then
                Me.FwiIDObra.Text = oParams("NObra")
            End If

            If oParams.ContainsKey("IDProveedor") AndAlso [Global].Length(oParams("IDProveedor")) > 0 Then
                Me.fwiProveedor.Text = oParams("IDProveedor")
            End If

            If oParams.ContainsKey("IDArticulo") AndAlso [Global].Length(oParams("IDArticulo")) > 0 Then
                Me.fwiArticulo.Text = oParams("IDArticulo")
            End If

            ' Execute goes through QueryExecuting. ChkFiltrado is already checked, so at least one
            ' parameter that feeds a counted criterion must be filled, or the "select a criterion"
            ' message appears instead of results.
            Me.Execute()

        End If
    End Sub
#End Region

#Region " Acciones "
    ''' <summary>
    ''' Each action reads a key from the current grid row and opens the matching maintenance form
    ''' filtered on that key.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Proveedor", New ActionProcedure(AddressOf AccionAbrirProveedor), ExpertisApp.GetIcon("xProveedores.ico"))
        Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFactura), ExpertisApp.GetIcon("xFacturaCompra.ico"))
    End Sub

    Private Sub AccionAbrirProveedor()
        ExpertisApp.OpenForm("MPROV", New StringFilterItem("IDProveedor", Grid.GetValue("IDProveedor")))
    End Sub

    Private Sub AccionAbrirArticulo()
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", Grid.GetValue("IDArticulo")))
    End Sub

    Public Sub AccionAbrirFactura()
        ExpertisApp.OpenForm("MFACC", New NumberFilterItem("IdFactura", Grid.GetValue("IdFactura")))
    End Sub
#End Region

#Region "QueryExecuting"
    ''' <summary>
    ''' Returns False only when every listed criterion is empty. The dates are tested on Value, the
    ''' others on Text or Value. AdvTrabajo, FwiDescTrabajo and cmbEmpresaGrupo are not checked, so
    ''' choosing only one of them still counts as no criterion.
    ''' </summary>
    Private Function FiltroEnQueryExecuting() As Boolean
        Dim bRet As Boolean = True

        If (Length(Me.fwiFacturaDesde.Text) = 0 And Length(Me.fwiFacturaHasta.Text) = 0) _
            And (Length(Me.FwiIDPedido.Value) = 0) _
            And (Length(Me.FwiIDAlbaran.Value) = 0) _
            And (Length(Me.fwiArticulo.Text) = 0) _
            And (Length(Me.fwiProveedor.Text) = 0) _
            And (Length(Me.FwiCentroDesde.Text) = 0 And Length(Me.FwiCentroHasta.Text) = 0) _
            And (Length(Me.FwiFamilia.Text) = 0) _
            And (Length(Me.fwiTipo.Text) = 0) _
            And (Length(Me.FwiIDObra.Value) = 0) _
            And (Length(Me.FwiIDContador.Text) = 0) _
            And (Length(Me.fwiFechaDesde.Value) = 0) And (Length(Me.fwiFechaHasta.Value) = 0) Then

            bRet = False

        End If

        Return bRet
    End Function

    Private Sub EFCDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        Dim bFilerOK As Boolean = False

        ' With ChkFiltrado unchecked, the query may run with no criteria at all.
        If ChkFiltrado.Checked Then
            bFilerOK = FiltroEnQueryExecuting()
        Else
            bFilerOK = True
        End If

        If bFilerOK Then

            ' The form and the grid get the same view so their columns match. QueryExecuted and
            ' the report pick currency A or B by the same test.
            If Me.fwiMonedaA.Checked Then
                Me.ViewName = "VFrmEstadisticaFCDetalladaA"
                Me.Grid.ViewName = "VFrmEstadisticaFCDetalladaA"
            Else
                Me.ViewName = "VFrmEstadisticaFCDetalladaB"
                Me.Grid.ViewName = "VFrmEstadisticaFCDetalladaB"
            End If

            ' The Desde/Hasta pairs give inclusive ranges. NFactura is compared as a string, so a
            ' range "1" to "2" also takes in "10" because "10" sorts between them.
            e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFacturaDesde.Text, FilterType.String)
            e.Filter.Add("NFactura", FilterOperator.LesserThanOrEqual, Me.fwiFacturaHasta.Text, FilterType.String)
            e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Text, FilterType.Date)
            e.Filter.Add("FechaFactura", FilterOperator.LesserThanOrEqual, Me.fwiFechaHasta.Text, FilterType.Date)
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.FwiFamilia.Text, FilterType.String)
            e.Filter.Add("IdCentroGestion", FilterOperator.GreaterThanOrEqual, Me.FwiCentroDesde.Text, FilterType.String)
            e.Filter.Add("IdCentroGestion", FilterOperator.LesserThanOrEqual, Me.FwiCentroHasta.Text, FilterType.String)
            e.Filter.Add("IdProveedor", FilterOperator.Equal, Me.fwiProveedor.Text, FilterType.String)
            e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.fwiArticulo.Text, FilterType.String)
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.fwiTipo.Text, FilterType.String)
            e.Filter.Add("IdPedido", FilterOperator.Equal, Me.FwiIDPedido.Value, FilterType.Numeric)
            e.Filter.Add("IDAlbaran", FilterOperator.Equal, Me.FwiIDAlbaran.Value, FilterType.Numeric)
            e.Filter.Add("IDObra", FilterOperator.Equal, Me.FwiIDObra.Value, FilterType.Numeric)
            e.Filter.Add("IDTrabajo", FilterOperator.Equal, Me.AdvTrabajo.Value, FilterType.Numeric)
            e.Filter.Add("IDContador", FilterOperator.Equal, Me.FwiIDContador.Text, FilterType.String)
            ' The job description filter is added only when text is entered, and it uses a
            ' LikeFilterItem rather than equality.
            If Len(FwiDescTrabajo.Text) > 0 Then
                e.Filter.Add(New LikeFilterItem("DescTrabajo", Me.FwiDescTrabajo.Text, True))
            End If

            ' The EmpresaGrupo filter is added only when a real choice is made, so Sin_Valor
            ' returns both values.
            If Me.cmbEmpresaGrupo.Value <> BusinessEnum.enumBoolean.Sin_Valor Then
                e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, Me.cmbEmpresaGrupo.Value, FilterType.Numeric)
            End If

        Else
            ExpertisApp.GenerateMessage("Debe seleccionar algún criterio de filtrado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Cancelling stops the query, so the grid and totals keep their previous contents.
            e.Cancel = True
        End If

    End Sub

    Private Sub EFCDetallada_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' The totals are Sum aggregates over the grid's Cantidad and Importe columns. The amount
        ' is rounded to NDecimalesImporte of the currency whose view was queried. For example,
        ' 1234.5678 with 2 decimals becomes 1234.57.
        Dim dTotalImporte As Double

        With Grid
            Me.nbxTotalCantidad.Value = .GetTotal(.Columns("Cantidad"), Janus.Windows.GridEX.AggregateFunction.Sum)
            dTotalImporte = .GetTotal(.Columns("Importe"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End With

        If fwiMonedaA.Checked Then
            Me.nbxTotalImporte.Value = xRound(dTotalImporte, ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing).NDecimalesImporte)
        Else
            Me.nbxTotalImporte.Value = xRound(dTotalImporte, ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Nothing).NDecimalesImporte)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' LoadValores resets ChkFiltrado, the currency option and the combo. The dates are cleared in
    ''' both the textbox and Value, because the report reads the textbox and the filter check reads
    ''' Value.
    ''' </summary>
    Private Sub EFCDetallada_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadValores()

        Me.fwiFechaDesde.TextBox.Clear()
        Me.fwiFechaDesde.Value = Nothing
        Me.fwiFechaHasta.TextBox.Clear()
        Me.fwiFechaHasta.Value = Nothing
    End Sub

    Private Sub FwiIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDContador.SetPredefinedFilter
        ' Limits the counter lookup to counters of entity FacturaCompraCabecera.
        e.Filter.Add(New StringFilterItem("Entidad", FilterOperator.Equal, "FacturaCompraCabecera"))
    End Sub

#Region "Informes"
    Private Sub EFCDetallada_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects

        ' Only the LEFCD report gets formulas. Any other alias is left as it is.
        Select Case e.Alias

            Case "LEFCD"
                Dim nMoneda As New Moneda

                'Fórmulas del Informe LEFCD
                e.Formulas("Proveedor").Text = Me.fwiProveedor.Text
                e.Formulas("ArticuloDesde").Text = Me.fwiArticulo.Text
                e.Formulas("Familia").Text = Me.FwiFamilia.Text
                e.Formulas("Tipo").Text = Me.fwiTipo.Text
                ' The dates are taken from the textbox so the report shows the dates exactly as
                ' typed on the form.
                e.Formulas("F.Desde").Text = Me.fwiFechaDesde.TextBox.Text
                e.Formulas("F.Hasta").Text = Me.fwiFechaHasta.TextBox.Text
                e.Formulas("FacturaDesde").Text = Me.fwiFacturaDesde.Text
                e.Formulas("FacturaHasta").Text = Me.fwiFacturaHasta.Text
                e.Formulas("Pedido").Text = Me.FwiIDPedido.Text
                e.Formulas("Albaran").Text = Me.FwiIDAlbaran.Text
                e.Formulas("Obra").Text = Me.FwiIDObra.Text
                If fwiMonedaA.Checked Then
                    e.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing).Texto
                Else
                    e.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Nothing).Texto
                End If
                ' The EmpresaGrupo formula is filled only when a value is chosen, matching the
                ' filter rule in QueryExecuting.
                If Me.cmbEmpresaGrupo.Value <> BusinessEnum.enumBoolean.Sin_Valor Then
                    e.Formulas("EmpresaGrupo").Text = Me.cmbEmpresaGrupo.Text
                End If
        End Select
    End Sub
#End Region

End Class
