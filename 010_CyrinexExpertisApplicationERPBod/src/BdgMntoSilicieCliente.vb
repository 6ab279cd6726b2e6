' At runtime the form adds one grid action, labelled by cnABRIR_CLIENTE, that opens the client of
' the current grid row through GeneralSilicie.AbrirCliente. Each query is filtered by the
' AdvIDCliente and AdvIDTipoCliente values.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms


Public Class BdgMntoSilicieCliente
    Protected cnABRIR_CLIENTE As String = "Abrir Cliente"

    Protected Overridable Sub BdgMntoSilicieCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then LoadGridActions()
    End Sub
    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add(Me.cnABRIR_CLIENTE, New Engine.UI.ActionProcedure(AddressOf Me.AccionAbrirCliente), ExpertisApp.GetIcon("xClientes.ico"))
    End Sub
    Protected Overridable Sub AccionAbrirCliente()
        ' Concatenating String.Empty turns the IDCliente cell value into a string, so an empty
        ' cell passes an empty string to AbrirCliente.
        Cyrinex.Expertis.Application.ERP.BodegaSilicie.GeneralSilicie.AbrirCliente(Me.Grid.GetValue("IDCliente") & String.Empty)
    End Sub


    Protected Overridable Sub BdgMntoSilicieCliente_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvIDCliente.Value, FilterType.String)
        e.Filter.Add("IDTipoCliente", FilterOperator.Equal, Me.AdvIDTipoCliente.Value, FilterType.String)
    End Sub
End Class
