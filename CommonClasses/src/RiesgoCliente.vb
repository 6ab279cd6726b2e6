''' <summary>
''' The credit risk of a customer for the sales screens. CompruebaRiesgo works out the risk
''' (Business.Negocio.RiesgoCliente.ObtenerRiesgo), or takes the one a business rule already sent,
''' warns the user when the customer has gone beyond the risk granted and returns it, so the screen
''' can show its warning sign. OpenForm shows the risk of a customer in this dialog: the risk granted,
''' the pending orders, delivery notes and invoices that use it, the total used and what is left.
''' </summary>
Public Class RiesgoCliente

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The customer's risk (computed when Riesgo is Nothing). When it is exceeded, the user is warned
    ''' with the amounts. Nothing when the customer does not exist.
    ''' </summary>
    Public Function CompruebaRiesgo(ByVal IDCliente As String, ByVal Riesgo As Business.Negocio.RiesgoCliente) As Business.Negocio.RiesgoCliente
        If Riesgo Is Nothing Then
            If [Global].Length(IDCliente) = 0 Then Return Nothing
            Riesgo = ExpertisApp.ExecuteTask(Of String, Business.Negocio.RiesgoCliente)(AddressOf Business.Negocio.RiesgoCliente.ObtenerRiesgo, IDCliente)
        End If
        If Not Riesgo Is Nothing AndAlso Riesgo.SuperaRiesgo Then
            ExpertisApp.GenerateMessage("El Cliente | ha superado el Riesgo concedido.|Riesgo concedido: |  Riesgo consumido: |", MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                                        Riesgo.IDCliente, vbNewLine, Format(Riesgo.RiesgoConcedido, "#,##0.00"), Format(Riesgo.RiesgoConsumido, "#,##0.00"))
        End If
        Return Riesgo
    End Function

    ''' <summary>
    ''' Shows the risk of the customer. A customer that does not exist gets a message instead.
    ''' </summary>
    Public Sub OpenForm(ByVal IDCliente As String)
        If [Global].Length(IDCliente) = 0 Then Exit Sub
        Dim r As Business.Negocio.RiesgoCliente = ExpertisApp.ExecuteTask(Of String, Business.Negocio.RiesgoCliente)(AddressOf Business.Negocio.RiesgoCliente.ObtenerRiesgo, IDCliente)
        If r Is Nothing Then
            ExpertisApp.GenerateMessage("El Cliente | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IDCliente)
            Exit Sub
        End If
        Me.txtIDCliente.Text = r.IDCliente
        Me.lblDescCliente.Text = r.DescCliente
        Me.chkRiesgo.Checked = r.Riesgo
        Me.ntxRiesgoConcedido.Value = r.RiesgoConcedido
        Me.ntxPdtePedidos.Value = r.PdtePedidos
        Me.ntxPdteAlbaranes.Value = r.PdteAlbaranes
        Me.ntxPdteFacturas.Value = r.PdteFacturas
        Me.ntxRiesgoConsumido.Value = r.RiesgoConsumido
        Me.ntxRiesgoDisponible.Value = r.RiesgoDisponible
        Me.lblSuperaRiesgo.Visible = r.SuperaRiesgo
        Me.ShowDialog()
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

End Class
