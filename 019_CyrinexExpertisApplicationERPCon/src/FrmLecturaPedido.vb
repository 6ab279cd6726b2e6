''' <summary>
''' Reads the number of a sales order to bring to the ticket (MntoTPV's orders button): the number
''' typed or scanned, and whether its lines come grouped by VAT type in one line of the order's
''' grouping article. Aceptar is refused while the number names no order.
''' </summary>
Public Class FrmLecturaPedido

    ''' <summary>The till the order is read at.</summary>
    Public IDMaquina As String

    Public ReadOnly Property NPedido() As String
        Get
            Return Trim(TxtPedido.Text)
        End Get
    End Property

    Public ReadOnly Property Agrupado() As Boolean
        Get
            Return ChkAgrupado.Checked
        End Get
    End Property

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(NPedido) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca el número de pedido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim dt As DataTable = New Business.Negocio.PedidoVentaCabecera().Filter(New StringFilterItem("NPedido", NPedido))
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No existe el pedido |.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, NPedido)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
