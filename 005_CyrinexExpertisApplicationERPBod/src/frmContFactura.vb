''' <summary>
''' The counter that numbers the purchase invoices BdgFacturacion's "Crear Facturas" makes (IDContador),
''' one of the purchase invoices' counters, the default one offered.
''' </summary>
Public Class frmContFactura

    Private Sub frmContFactura_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim dc As Business.General.Contador.DefaultCounter = Engine.UI.ExpertisApp.ExecuteTask(Of String, Business.General.Contador.DefaultCounter)(AddressOf Business.General.Contador.GetDefaultCounterValue, GetType(Business.Negocio.FacturaCompraCabecera).Name)
        If Not dc Is Nothing Then IDContador.Text = dc.CounterID & String.Empty
    End Sub

    Private Sub IDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles IDContador.SetPredefinedFilter
        e.Filter.Add("Entidad", Engine.FilterOperator.Equal, GetType(Business.Negocio.FacturaCompraCabecera).Name)
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
