' Runs a filtered query over order lines and lets the user open the order, customer or article of
' the selected grid row. On load, the form fills the state combos, registers the grid actions,
' sets default criteria, and may run the query at once if it was given an article or customer.
' Each query reads every filter control through AplicarFiltros, and clearing the filter restores
' the load-time defaults. The report events pass the grid's data and the filled-in criteria to the
' report, and the Validated handlers keep the order and date ranges from being inverted.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoConsultaPV

    ''' <summary>
    ''' Captions of the grid actions added in LoadGridActions; each caption is paired with the
    ''' Accion method that opens the matching form for the current row.
    ''' </summary>
    Protected cnABRIR_PEDIDO As String = "Abrir Pedido"
    Protected cnABRIR_CLIENTE As String = "Abrir Cliente"
    Protected cnABRIR_ARTICULO As String = "Abrir Artículo"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add(cnABRIR_PEDIDO, AddressOf AccionAbrirPedido, ExpertisApp.GetIcon("xPedidosVenta.ico", Nothing))
        Me.Grid.Actions.Add(cnABRIR_CLIENTE, AddressOf AccionAbrirCliente, ExpertisApp.GetIcon("xClientes.ico", Nothing))
        Me.Grid.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    ''' <summary>
    ''' The same enumeration feeds three combos: one selects the state to match and two select
    ''' states to exclude. It also feeds the EstadoLinea grid column's value list.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        Me.CmbEstadoLinea.DataSource = New EnumData("enumpvlEstado")
        Me.CmbEstadoLineaDistinto1.DataSource = New EnumData("enumpvlEstado")
        Me.CmbEstadoLineaDistinto2.DataSource = New EnumData("enumpvlEstado")
        EnumData.PopulateValueList("enumpvlestado", Me.Grid.Columns("EstadoLinea"))
    End Sub

    ''' <summary>
    ''' Params must be a Hashtable, because CType raises an error for any other type. The article
    ''' takes precedence: if both IDArticulo and IDCliente are present, only the article is filled
    ''' before Execute runs the query immediately.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        If Not Me.Params Is Nothing Then
            Dim oParams As Hashtable = CType(Me.Params, Hashtable)
            If oParams.ContainsKey("IDArticulo") Then
                Me.AdvArticulo.Text = CStr(oParams("IDArticulo"))
                Me.AdvArticulo.Value = oParams("IDArticulo")
                Me.Execute()
            ElseIf oParams.ContainsKey("IDCliente") Then
                Me.AdvCliente.Text = CStr(oParams("IDCliente"))
                Me.AdvCliente.Value = oParams("IDCliente")
                Me.Execute()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Every criterion is added whether or not its control is filled. EstadoLinea gets up to three
    ''' conditions: equal to the main combo and different from each exclusion combo.
    ''' </summary>
    Protected Overridable Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvCliente.Value, FilterType.String)
        e.Filter.Add("IDClienteGrupo", FilterOperator.Equal, Me.advsGrupoCliente.Value, FilterType.String)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.AdvAlmacen.Value, FilterType.String)
        e.Filter.Add("EstadoLinea", FilterOperator.Equal, Me.CmbEstadoLinea.Value, FilterType.Numeric)
        e.Filter.Add("EstadoLinea", FilterOperator.NotEqual, Me.CmbEstadoLineaDistinto1.Value, FilterType.Numeric)
        e.Filter.Add("EstadoLinea", FilterOperator.NotEqual, Me.CmbEstadoLineaDistinto2.Value, FilterType.Numeric)
        ' The order range reads Text here, while ValidarPedido compares and adjusts Value.
        e.Filter.Add("NPedido", FilterOperator.GreaterThanOrEqual, Me.AdvPedidoDesde.Text, FilterType.String)
        e.Filter.Add("NPedido", FilterOperator.LessThanOrEqual, Me.AdvPedidoHasta.Text, FilterType.String)
        e.Filter.Add("FechaEntrega", FilterOperator.GreaterThanOrEqual, Me.ClbFechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaEntrega", FilterOperator.LessThanOrEqual, Me.ClbFechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("IDTipo", FilterOperator.Equal, Me.CmbTipoArticulo.Value, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Value, FilterType.String)
    End Sub

    ''' <summary>
    ''' Clearing reapplies the defaults instead of leaving every criterion empty.
    ''' </summary>
    Protected Overridable Sub LimpiarFiltros()
        InitFilterCriteria()
    End Sub

    ''' <summary>
    ''' The start date becomes 1 January of the previous year, so a current year Y gives 1 January
    ''' of Y−1. The end date is left as it is. Lines in the Atendido and Anulado states are excluded
    ''' by default.
    ''' </summary>
    Protected Overridable Sub InitFilterCriteria()
        ClbFechaDesde.Value = New Date(Year(Today) - 1, 1, 1)
        CmbEstadoLineaDistinto1.Value = BusinessEnum.enumpvlEstado.Atendido
        CmbEstadoLineaDistinto2.Value = BusinessEnum.enumpvlEstado.Anulado

    End Sub

    ''' <summary>
    ''' When both bounds are filled and the start is greater, the end is raised to the start, so the
    ''' range is never inverted. For string values, Option Compare Text makes this comparison
    ''' case-insensitive.
    ''' </summary>
    Protected Overridable Sub ValidarPedido()
        If [Global].Length(Me.AdvPedidoDesde.Value) > 0 AndAlso [Global].Length(Me.AdvPedidoHasta.Value) > 0 _
         AndAlso Me.AdvPedidoDesde.Value > Me.AdvPedidoHasta.Value Then
            Me.AdvPedidoHasta.Value = Me.AdvPedidoDesde.Value
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as ValidarPedido for the delivery dates: if the start is after the end,
    ''' the end is moved to the start.
    ''' </summary>
    Protected Overridable Sub ValidarFecha()
        If [Global].Length(Me.ClbFechaDesde.Value) > 0 AndAlso [Global].Length(Me.ClbFechaHasta.Value) <> 0 _
         AndAlso Me.ClbFechaDesde.Value > Me.ClbFechaHasta.Value Then
            Me.ClbFechaHasta.Value = Me.ClbFechaDesde.Value
        End If
    End Sub

    ''' <summary>
    ''' Any open order form is closed first, so the new one opens filtered to the current row's
    ''' IDPedido instead of keeping its old record.
    ''' </summary>
    Protected Overridable Sub AccionAbrirPedido()
        Dim strNombreFormulario As String

        strNombreFormulario = "MPED"
        If ExpertisApp.IsFormOpen(strNombreFormulario) Then
            ExpertisApp.CloseForm(strNombreFormulario)
        End If
        ExpertisApp.OpenForm(strNombreFormulario, New FilterItem("IDPedido", FilterOperator.Equal, Me.Grid.GetValue("IDPedido"), FilterType.Numeric), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Follows the same close-then-reopen pattern, filtering by the current row's IDCliente.
    ''' </summary>
    Protected Overridable Sub AccionAbrirCliente()
        Dim strNombreFormulario As String

        strNombreFormulario = "MCLIENTE"
        If ExpertisApp.IsFormOpen(strNombreFormulario) Then
            ExpertisApp.CloseForm(strNombreFormulario)
        End If
        ExpertisApp.OpenForm(strNombreFormulario, New FilterItem("IDCliente", Me.Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Follows the same close-then-reopen pattern, filtering by the current row's IDArticulo.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticulo()
        Dim strNombreFormulario As String

        strNombreFormulario = "MARTICULO"
        If ExpertisApp.IsFormOpen(strNombreFormulario) Then
            ExpertisApp.CloseForm(strNombreFormulario)
        End If
        ExpertisApp.OpenForm(strNombreFormulario, New FilterItem("IDArticulo", Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The order matters because LoadParams may call Execute. The combos and defaults must already
    ''' be in place, or that first query would run without them. Nothing runs in the designer.
    ''' </summary>
    Protected Overridable Sub MntoConsultaPV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            LoadGridActions()
            InitFilterCriteria()
            LoadParams()
        End If
    End Sub

    ''' <summary>
    ''' e is passed ByRef so that the filters added in AplicarFiltros reach the query being run.
    ''' </summary>
    Protected Overridable Sub MntoConsultaPV_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Protected Overridable Sub MntoConsultaPV_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LimpiarFiltros()
    End Sub

    ''' <summary>
    ''' Only filled-in criteria are written to the named report formulas. The exclusion states,
    ''' customer group, article type and family are not passed to the report.
    ''' </summary>
    Protected Overridable Sub MntoConsultaPV_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects

        ' Each formula text is the control's Value converted with CStr, so a state appears as its
        ' stored value rather than a caption.
        If [Global].Length(Me.AdvCliente.Value) > 0 Then e.Formulas.Item("Cliente").Text = CStr(Me.AdvCliente.Value)
        If [Global].Length(Me.AdvArticulo.Value) > 0 Then e.Formulas.Item("Articulo").Text = CStr(Me.AdvArticulo.Value)
        If [Global].Length(Me.CmbEstadoLinea.Value) > 0 Then e.Formulas.Item("Estado").Text = CStr(Me.CmbEstadoLinea.Value)
        If [Global].Length(Me.AdvAlmacen.Value) > 0 Then e.Formulas.Item("Almacen").Text = CStr(Me.AdvAlmacen.Value)
        If [Global].Length(Me.ClbFechaDesde.Value) > 0 Then e.Formulas.Item("F.Desde").Text = CStr(Me.ClbFechaDesde.Value)
        If [Global].Length(Me.ClbFechaHasta.Value) > 0 Then e.Formulas.Item("F.Hasta").Text = CStr(Me.ClbFechaHasta.Value)
        If [Global].Length(Me.AdvPedidoDesde.Value) > 0 Then e.Formulas.Item("PedidoDesde").Text = CStr(Me.AdvPedidoDesde.Value)
        If [Global].Length(Me.AdvPedidoHasta.Value) > 0 Then e.Formulas.Item("PedidoHasta").Text = CStr(Me.AdvPedidoHasta.Value)

    End Sub

    Protected Overridable Sub MntoConsultaPV_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles MyBase.SetReportExportOptions
        ' Asks the user for the export options instead of exporting silently.
        e.Options.PromptUser = True
    End Sub

    ''' <summary>
    ''' The report prints what the grid currently holds. If no query has filled the grid yet,
    ''' printing is cancelled.
    ''' </summary>
    Protected Overridable Sub MntoConsultaPV_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
        If Not Me.Grid.DataSource Is Nothing Then
            e.DataSource = Me.Grid.DataSource
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Limits the family search to the article type chosen in CmbTipoArticulo. With no type chosen,
    ''' every family is offered.
    ''' </summary>
    Protected Overridable Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If [Global].Length(Me.CmbTipoArticulo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.CmbTipoArticulo.Value, FilterType.String)
        End If
    End Sub

#Region "Validaciones"
    ''' <summary>
    ''' Both ends of each range call the same check, so the range stays ordered whichever bound the
    ''' user edits last.
    ''' </summary>
    Protected Overridable Sub AdvPedidoDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvPedidoDesde.Validated
        ValidarPedido()
    End Sub

    Protected Overridable Sub AdvPedidoHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvPedidoHasta.Validated
        ValidarPedido()
    End Sub

    Protected Overridable Sub ClbFechaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaDesde.Validated
        ValidarFecha()
    End Sub

    Protected Overridable Sub ClbFechaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaHasta.Validated
        ValidarFecha()
    End Sub
#End Region
End Class
