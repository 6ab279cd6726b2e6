Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class MntoConsultaPC

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Load then sets txtQPendiente to 0, so only fwiCantidadServida is still DBNull when the
        ' first query runs.
        fwiCantidadServida.Value = DBNull.Value
        txtQPendiente.Value = DBNull.Value
    End Sub

    Private Sub MntoConsultaPC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadEnums()
        Me.LoadGridActions()
        Me.LoadInitFilterCriteria()
        txtQPendiente.Value = 0
        ' This runs after the defaults, so a query LoadParams starts at once is built with them.
        Me.LoadParams()
    End Sub

#Region " Enums Data Source, etc. "
    Private Sub LoadEnums()
        Me.fwiEstado.DataSource = New UI.EnumData("enumpclEstado")
        cmbEmpresaGrupo.DataSource = New UI.EnumData("enumboolean")
        ' FilterCleared puts back this same value, so the combo's starting state survives a filter
        ' reset.
        cmbEmpresaGrupo.Value = 2
        ' Fills the grid's Estado column from the same enum as fwiEstado, so codes in the grid and
        ' in the filter match.
        UI.EnumData.PopulateValueList("enumpclEstado", Me.Grid.Columns("Estado"))
    End Sub

    ''' <summary>
    ''' With no Params, nothing is prefilled and no query starts. A missing key just leaves that
    ''' control as it is, and the query still runs.
    ''' </summary>
    Private Sub LoadParams()
        If Not Me.Params Is Nothing Then
            With CType(Me.Params, Hashtable)
                If .ContainsKey("IDArticulo") Then FwiIdArticulo.Text = .Item("IDArticulo")
                If .ContainsKey("IDProveedor") Then FwiIdProveedor.Value = .Item("IDProveedor")
            End With

            Me.Execute()
        End If
    End Sub
    Protected Overridable Sub LoadInitFilterCriteria()
        ' For a current year Y, this gives January 1 of Y-1. Subclasses can override it to change
        ' the start date.
        Me.FwiFechaDesde.Value = New Date(Today.Year - 1, 1, 1)
    End Sub

#End Region

#Region " Grid Actions "
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Proveedor", AddressOf Me.AccionAbrirProveedor, UI.ExpertisApp.GetIcon("xProveedores.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Artículo", AddressOf Me.AccionAbrirArticulo, UI.ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.Grid.Actions.Add("Abrir Pedido", AddressOf Me.AccionAbrirPedido, UI.ExpertisApp.GetIcon("xPedidoCompra.ico", Nothing))
    End Sub
    Private Sub AccionAbrirProveedor()
        ' Each action reads the field from the grid's current row. The order action uses a number
        ' filter, while the supplier and article actions use string filters.
        UI.ExpertisApp.OpenForm("MPROV", New Engine.StringFilterItem("IDProveedor", Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub
    Private Sub AccionAbrirArticulo()
        UI.ExpertisApp.OpenForm("MARTICULO", New Engine.StringFilterItem("IDArticulo", Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub
    Private Sub AccionAbrirPedido()
        UI.ExpertisApp.OpenForm("MPEDC", New Engine.NumberFilterItem("IDPedido", Grid.GetValue("IDPedido")), Nothing, Nothing)
    End Sub

#End Region

#Region " FiltrosSeleccionados "
    Private Sub MntoConsultaPC_QueryExecuting(ByVal sender As Object, ByRef e As UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        With e.Filter
            .Add("IDProveedor", FilterOperator.Equal, FwiIdProveedor.Text, FilterType.String)
            .Add("IDArticulo", FilterOperator.Equal, FwiIdArticulo.Text, FilterType.String)
            .Add("IDAlmacen", FilterOperator.Equal, FwiIdAlmacen.Text, FilterType.String)
            ' These two conditions on NPedido, and the two on FechaEntrega below, form an
            ' inclusive range.
            .Add("NPedido", FilterOperator.MajorOrEqual, FwiPedidoDesde.Text, FilterType.String)
            .Add("NPedido", FilterOperator.MinorOrEqual, FwiPedidoHasta.Text, FilterType.String)
            .Add("FechaEntrega", FilterOperator.MajorOrEqual, FwiFechaDesde.Value, FilterType.DateTime)
            .Add("FechaEntrega", FilterOperator.MinorOrEqual, FwiFechaHasta.Value, FilterType.DateTime)
            .Add("Estado", FilterOperator.Equal, fwiEstado.Value)
            .Add("IDTipo", FilterOperator.Equal, advIDTipo.Value, FilterType.String)
            .Add("IDFamilia", FilterOperator.Equal, advIDFamilia.Value, FilterType.String)
            .Add("IDSubFamilia", FilterOperator.Equal, advIDSubfamilia.Value, FilterType.String)
            ' MajorThan is strict. With txtQPendiente at 0, rows whose pending quantity is exactly
            ' 0 fail that condition.
            .Add("QServida", FilterOperator.MajorThan, fwiCantidadServida.Value)
            .Add("QPendiente", FilterOperator.MajorThan, txtQPendiente.Value)
            .Add("IdObra", FilterOperator.Equal, FwiIDObra.Value)
        End With
        If cmbEmpresaGrupo.Value <> Business.BusinessEnum.enumBoolean.Todos Then
            e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, cmbEmpresaGrupo.Value)
        End If
    End Sub

    Private Sub MntoConsultaPC_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Resets the combo and the pending quantity to their load values, but leaves both dates
        ' empty instead of calling LoadInitFilterCriteria again.
        cmbEmpresaGrupo.Value = 2
        txtQPendiente.Value = 0
        ' Both the text box and the value are cleared, so no typed text is left behind in the date
        ' controls.
        FwiFechaDesde.TextBox.Clear()
        FwiFechaDesde.Value = Nothing
        FwiFechaHasta.TextBox.Clear()
        FwiFechaHasta.Value = Nothing
    End Sub

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        ' Narrows the family lookup to the chosen type. With no type chosen, every family is
        ' offered.
        If Length(advIDTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, advIDTipo.Value, FilterType.String)
        End If
    End Sub

    Private Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter
        If Length(advIDTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, advIDTipo.Value, FilterType.String)
        End If

        ' The subfamily lookup cascades from both the type and the family, each one applied only
        ' when it is set.
        If Length(advIDFamilia.Value) > 0 Then
            e.Filter.Add("IDFamilia", FilterOperator.Equal, advIDFamilia.Value)
        End If
    End Sub
#End Region

#Region "Visualización"
    Private Sub MntoConsultaPC_SetReportDesignObjects(ByVal sender As Object, ByVal e As UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects

        ' A formula is set only when its control has a value, so an empty filter leaves that
        ' formula's text untouched.
        If Length(FwiIdProveedor.Value) > 0 Then
            e.Formulas("Proveedor").Text = CStr(FwiIdProveedor.Value)
        End If

        If Length(FwiIdArticulo.Value) > 0 Then
            e.Formulas("Articulo").Text = CStr(FwiIdArticulo.Value)
        End If

        If Length(fwiEstado.Value) > 0 Then
            e.Formulas("Estado").Text = CStr(fwiEstado.Value)
        End If

        If Length(FwiIdAlmacen.Value) > 0 Then
            e.Formulas("Almacen").Text = CStr(FwiIdAlmacen.Value)
        End If

        If Length(FwiFechaDesde.Value) > 0 Then
            e.Formulas("F.Desde").Text = CStr(FwiFechaDesde.Value)
        End If

        If Length(FwiFechaHasta.Value) > 0 Then
            e.Formulas("F.Hasta").Text = CStr(FwiFechaHasta.Value)
        End If

        If Length(FwiPedidoDesde.Value) > 0 Then
            e.Formulas("PedidoDesde").Text = CStr(FwiPedidoDesde.Value)
        End If

        If Length(FwiPedidoHasta.Value) > 0 Then
            e.Formulas("PedidoHasta").Text = CStr(FwiPedidoHasta.Value)
        End If

        If Length(FwiIDObra.Value) > 0 Then
            e.Formulas("Obra").Text = CStr(FwiIDObra.Value)
        End If

        If Length(cmbEmpresaGrupo.Value) > 0 Then
            e.Formulas("EmpresaGrupo").Text = CStr(cmbEmpresaGrupo.Value)
        End If
    End Sub

#End Region

End Class
