''' <summary>
''' The choices of a BC3 import (MntoObraPresup, "Importar de fichero BC3"): the FIEBDC-3 file and
''' which kinds of lines to bring (materials, labour, work centres, measurements). Aceptar closes it
''' with OK, Cancelar with Cancel.
''' </summary>
Public Class frmBC3
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtRuta As New System.Windows.Forms.TextBox
    Friend WithEvents cmdRuta As New System.Windows.Forms.Button
    Friend WithEvents chkMateriales As New System.Windows.Forms.CheckBox
    Friend WithEvents chkMod As New System.Windows.Forms.CheckBox
    Friend WithEvents chkCentros As New System.Windows.Forms.CheckBox
    Friend WithEvents chkMediciones As New System.Windows.Forms.CheckBox
    Friend WithEvents cmdAceptar As New System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As New System.Windows.Forms.Button

    Public Sub New()
        Me.Text = "Importar de fichero BC3"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(420, 150)
        txtRuta.SetBounds(12, 12, 360, 20)
        txtRuta.Name = "txtRuta"
        cmdRuta.SetBounds(378, 11, 30, 22)
        cmdRuta.Text = "..."
        Dim y As Integer = 44
        For Each c As System.Windows.Forms.CheckBox In New System.Windows.Forms.CheckBox() {chkMateriales, chkMod, chkCentros, chkMediciones}
            c.Checked = True
            c.SetBounds(12 + ((y - 44) \ 22 Mod 2) * 200, 44 + ((y - 44) \ 44) * 24, 190, 20)
            y += 22
        Next
        chkMateriales.Text = "Materiales" : chkMateriales.Name = "chkMateriales"
        chkMod.Text = "Mano de obra" : chkMod.Name = "chkMod"
        chkCentros.Text = "Centros" : chkCentros.Name = "chkCentros"
        chkMediciones.Text = "Mediciones" : chkMediciones.Name = "chkMediciones"
        cmdAceptar.SetBounds(232, 112, 84, 26) : cmdAceptar.Text = "Aceptar" : cmdAceptar.DialogResult = DialogResult.OK
        cmdCancelar.SetBounds(324, 112, 84, 26) : cmdCancelar.Text = "Cancelar" : cmdCancelar.DialogResult = DialogResult.Cancel
        Me.AcceptButton = cmdAceptar
        Me.CancelButton = cmdCancelar
        Me.Controls.AddRange(New Control() {txtRuta, cmdRuta, chkMateriales, chkMod, chkCentros, chkMediciones, cmdAceptar, cmdCancelar})
    End Sub

    Private Sub cmdRuta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRuta.Click
        Using dlg As New OpenFileDialog
            dlg.Filter = "BC3 (*.bc3)|*.bc3|*.*|*.*"
            If dlg.ShowDialog(Me) = DialogResult.OK Then txtRuta.Text = dlg.FileName
        End Using
    End Sub

End Class
