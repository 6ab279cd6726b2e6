''' <summary>
''' Reads a loyalty card at the till (MntoTPV's card button): the card typed or scanned and the
''' customer it belongs to (tbTarjetaFidelizacion), who becomes the sale's customer. Aceptar is
''' refused while the card does not exist.
''' </summary>
Public Class FrmLecturaTarjeta

    Private mIDCliente As String

    Public ReadOnly Property IDTarjeta() As String
        Get
            Return Trim(TxtTarjeta.Text)
        End Get
    End Property

    Public ReadOnly Property IDCliente() As String
        Get
            Return mIDCliente
        End Get
    End Property

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        If Length(IDTarjeta) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca la tarjeta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim dt As DataTable = New Business.TPV.TarjetaFidelizacion().SelOnPrimaryKey(IDTarjeta)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            ExpertisApp.GenerateMessage("No existe la tarjeta |.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IDTarjeta)
            Exit Sub
        End If
        mIDCliente = dt.Rows(0)("IDCliente") & String.Empty
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
