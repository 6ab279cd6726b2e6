' Registers, on load, a toolbar action that runs frmSuperar's MainFunction and a grid action that
' opens the MCLIENTE form for the selected row's IDCliente. Before each query runs, it narrows the
' results by the form's capital range, client and situation inputs.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class CIRiesgoAseg
    Inherits CIMnto

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub CIRiesgoAseg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.LoadToolBarActions()
        Me.LoadGridActions()

    End Sub

    Private Sub LoadToolBarActions()
        Me.FormActions.Add("Clientes con riesgo superado", New ActionProcedure(AddressOf AccionSuperar))

    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Cliente", New ActionProcedure(AddressOf AccionAbrirCliente))

    End Sub

    Private Sub AccionSuperar()
        Dim frm As New frmSuperar
        frm.MainFunction()
    End Sub

    Private Sub AccionAbrirCliente()
        ' The selected row's IDCliente becomes the opened form's filter, so that form shows only
        ' that one client.
        ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", Me.Grid.GetValue("IDCliente")), Nothing, Nothing)
    End Sub

    Private Sub CIRiesgoAseg_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Both bounds are inclusive: entering 1000 and 5000 keeps rows whose
        ' LimiteCapitalAsegurado lies from 1000 to 5000.
        e.Filter.Add("LimiteCapitalAsegurado", FilterOperator.BiggerEqualThan, Me.FwiCapitalDesde.Text, FilterType.Numeric)
        e.Filter.Add("LimiteCapitalAsegurado", FilterOperator.LessEqualThan, Me.FwiCapitalHasta.Text, FilterType.Numeric)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.fwiIDCliente.Text, FilterType.String)
        e.Filter.Add("Situacion", FilterOperator.Equal, Me.fwiSituacion.Value, FilterType.Numeric)

    End Sub

End Class
