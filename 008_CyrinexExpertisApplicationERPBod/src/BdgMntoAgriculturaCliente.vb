' Adds a grid action that opens the customer form filtered to the selected row's customer, and
' narrows the form's query by the chosen customer and customer type.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgMntoAgriculturaCliente
    'Actions
    Protected cnABRIR_CLIENTE As String = "Abrir Cliente"

    Protected Overridable Sub BdgMntoAgriculturaCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Actions are registered only at run time, so the designer never adds them.
        If Not Me.DesignMode Then
            Call LoadGridActions()
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add(Me.cnABRIR_CLIENTE, AddressOf AccionAbrirCliente, Engine.UI.ExpertisApp.GetIcon("xClientes.ico", Nothing))
    End Sub

    Protected Overridable Sub AccionAbrirCliente()
        ' The action does nothing when the selected row has no customer id.
        If Length(Me.Grid.Value("idcliente")) > 0 Then
            Dim strNomFormulario As String = "MCLIENTE"
            ' An open customer form is closed first so it reopens with the new filter.
            If ExpertisApp.IsFormOpen(strNomFormulario) Then ExpertisApp.CloseForm(strNomFormulario)
            ExpertisApp.OpenForm(strNomFormulario, New Engine.FilterItem("IDCliente", Me.Grid.Value("idcliente")), Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub BdgMntoAgriculturaCliente_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Both filters come from the advanced-search controls on every query run.
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvIDCliente.Value, FilterType.Text)
        e.Filter.Add("IDTipoCliente", FilterOperator.Equal, Me.AdvTipoCliente.Value, FilterType.Text)
    End Sub
End Class
