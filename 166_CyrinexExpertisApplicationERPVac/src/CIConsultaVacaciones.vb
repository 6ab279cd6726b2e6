' A query form that lists either customers or suppliers with vacation data, depending on
' ProgramInfo.Alias. On Load it sets the entity, view, labels, grid captions and an open-record
' action for that alias. Before each query it builds filters from the search controls. The lookups
' chain so that country narrows province, and both narrow postal code. Option Compare Text makes
' string comparisons, including the alias Select Case, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine


Public Class CIConsultaVacaciones

    Protected Const ALIAS_CLIENTE As String = "CIVACCLIE"
    Protected Const ALIAS_PROVEEDOR As String = "CIVACPROV"

    Protected Const ALIAS_MNTO_CLIENTE As String = "MCLIENTE"
    Protected Const ALIAS_MNTO_PROVEEDOR As String = "MPROV"

    ''' <summary>
    ''' Any alias other than the two constants matches no case, so no view, captions or grid action
    ''' are set.
    ''' </summary>
    Protected Overridable Sub LoadFormSettings()
        Select Case Me.ProgramInfo.Alias
            Case ALIAS_CLIENTE
                LoadConfigCliente()
            Case ALIAS_PROVEEDOR
                LoadConfigProveedor()
        End Select
    End Sub

    Protected Overridable Sub LoadConfigCliente()
        Me.EntityName = "Cliente"
        Me.ViewName = "vCIClientesVacaciones"
        lblClienteProv.Text = "Cliente"
        advClienteProv.EntityName = "Cliente"
        advClienteProv.SecondaryDataFields = "IDCliente"

        Grid.Columns("IDClienteProveedor").Caption = "Cliente"
        Grid.Columns("DescClienteProveedor").Caption = "Desc. Cliente"
        Grid.Columns("CifClienteProveedor").Caption = "CIF Cliente"

        ' Adds a grid action that opens the customer maintenance form for the current row.
        Grid.Actions.Add("Abrir Cliente", AddressOf AbrirCliente, ExpertisApp.GetIcon("xClientes.ico", Nothing))
    End Sub

    Protected Overridable Sub LoadConfigProveedor()
        Me.EntityName = "Proveedor"
        Me.ViewName = "vCIProveedoresVacaciones"
        lblClienteProv.Text = "Proveedor"
        advClienteProv.EntityName = "Proveedor"
        advClienteProv.SecondaryDataFields = "IDProveedor"

        Grid.Columns("IDClienteProveedor").Caption = "Proveedor"
        Grid.Columns("DescClienteProveedor").Caption = "Desc. Proveedor"
        Grid.Columns("CifClienteProveedor").Caption = "CIF Proveedor"


        Grid.Actions.Add("Abrir Proveedor", AddressOf AbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    End Sub

    Protected Overridable Sub AbrirCliente()
        ' Closing an open instance first means the form is always reopened with the current row's
        ' filter.
        If ExpertisApp.IsFormOpen(ALIAS_MNTO_CLIENTE) Then
            ExpertisApp.CloseForm(ALIAS_MNTO_CLIENTE)
        End If
        ' The current row's IDClienteProveedor value becomes the IDCliente filter, because both
        ' views expose the code under that shared column name.
        ExpertisApp.OpenForm(ALIAS_MNTO_CLIENTE, _
         New StringFilterItem("IDCliente", FilterOperator.Equal, Grid.GetValue("IDClienteProveedor")), Nothing, Nothing)
    End Sub

    Protected Overridable Sub AbrirProveedor()
        If ExpertisApp.IsFormOpen(ALIAS_MNTO_PROVEEDOR) Then
            ExpertisApp.CloseForm(ALIAS_MNTO_PROVEEDOR)
        End If
        ExpertisApp.OpenForm(ALIAS_MNTO_PROVEEDOR, _
         New StringFilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDClienteProveedor")), Nothing, Nothing)
    End Sub

    Protected Overridable Sub CIConsultaClientesVacaciones_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipping setup in the designer avoids touching ProgramInfo and the grid columns, which
        ' only exist at run time.
        If Not Me.DesignMode() Then
            LoadFormSettings()
        End If
    End Sub

    Protected Overridable Sub CIConsultaClientesVacaciones_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' Only the two known aliases filter by the code chosen in advClienteProv.
        Select Case Me.ProgramInfo.Alias
            Case ALIAS_CLIENTE
                e.Filter.Add("IDClienteProveedor", FilterOperator.Equal, advClienteProv.Text, FilterType.String)
            Case ALIAS_PROVEEDOR
                e.Filter.Add("IDClienteProveedor", FilterOperator.Equal, advClienteProv.Text, FilterType.String)
        End Select

        ' These four criteria are added on every query, whatever the controls contain. The postal
        ' code comes from advPoblacion, while the town name comes from txtPoblacion.
        e.Filter.Add("IDPais", FilterOperator.Equal, advIDPais.Text, FilterType.String)
        e.Filter.Add("CodPostal", FilterOperator.Equal, advPoblacion.Text, FilterType.String)
        e.Filter.Add("Poblacion", FilterOperator.Equal, txtPoblacion.Text, FilterType.String)
        e.Filter.Add("Provincia", FilterOperator.Equal, advIDProvincia.Text, FilterType.String)

    End Sub
    ''' <summary>
    ''' Restricts postal-code lookup to the chosen country and province, adding each only when its
    ''' value is non-empty.
    ''' </summary>
    Protected Overridable Sub advPoblacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advPoblacion.SetPredefinedFilter
        If Length(advIDPais.Value) > 0 Then e.Filter.Add("IDPais", FilterOperator.Equal, advIDPais.Value, FilterType.String)
        If Length(advIDProvincia.Value) > 0 Then e.Filter.Add("IDProvincia", FilterOperator.Equal, advIDProvincia.Value, FilterType.String)
        e.ForcePredefinedFilter = True
    End Sub

    ''' <summary>
    ''' Restricts the province lookup to the chosen country, when one is set.
    ''' </summary>
    Protected Overridable Sub advIDProvincia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDProvincia.SetPredefinedFilter
        If Length(advIDPais.Value) > 0 Then e.Filter.Add("IDPais", FilterOperator.Equal, advIDPais.Value, FilterType.String)
        e.ForcePredefinedFilter = True
    End Sub

    Protected Overridable Sub advPoblacion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles advPoblacion.SelectionChanged
        ' When the selection is cleared, Selected is Nothing and the province is left unchanged.
        If e.Selected Is Nothing Then Exit Sub
        ' Only the first selected row is read. For example, picking a postal code whose row has a
        ' province fills advIDProvincia, while an empty province keeps the current value.
        If Length(e.Selected.Rows(0).Item("IDProvincia")) > 0 Then
            advIDProvincia.Value = e.Selected.Rows(0).Item("IDProvincia")
        End If
    End Sub
End Class
