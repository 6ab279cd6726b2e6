Option Compare Text

''' <summary>
''' The winery closing's date and description (BdgCIDepositos' "Cierre de Bodega" reads cbxlFechaCierre and
''' txtDescCierreBodega after OK); the date is required.
''' </summary>
Public Class frmConfigCierreBodega

    Private mblnCancel As Boolean

    Private Sub cmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAceptar.Click
        mblnCancel = False
        If Length(cbxlFechaCierre.Value) = 0 Then
            ExpertisApp.GenerateMessage("La Fecha del Cierre es un campo Obligatorio", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            mblnCancel = True
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub cmbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCancelar.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        mblnCancel = False
    End Sub

    Private Sub frmConfigCierreBodega_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' A failed accept keeps the dialog open; the flag is then cleared so later closes proceed.
        e.Cancel = mblnCancel
        mblnCancel = False
    End Sub

End Class
