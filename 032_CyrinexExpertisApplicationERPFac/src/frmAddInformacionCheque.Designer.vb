<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddInformacionCheque
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblNCheque As System.Windows.Forms.Label
    Friend WithEvents txtNCheque As System.Windows.Forms.TextBox
    Friend WithEvents lblBanco As System.Windows.Forms.Label
    Friend WithEvents txtBanco As System.Windows.Forms.TextBox
    Friend WithEvents lblFechaCheque As System.Windows.Forms.Label
    Friend WithEvents txtFechaCheque As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblImporte As System.Windows.Forms.Label
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNCheque = New System.Windows.Forms.Label
        Me.txtNCheque = New System.Windows.Forms.TextBox
        Me.lblBanco = New System.Windows.Forms.Label
        Me.txtBanco = New System.Windows.Forms.TextBox
        Me.lblFechaCheque = New System.Windows.Forms.Label
        Me.txtFechaCheque = New System.Windows.Forms.DateTimePicker
        Me.lblImporte = New System.Windows.Forms.Label
        Me.txtImporte = New System.Windows.Forms.TextBox
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblNCheque.Location = New System.Drawing.Point(12, 15)
        Me.lblNCheque.Size = New System.Drawing.Size(110, 16)
        Me.lblNCheque.Text = "Nº cheque"
        Me.txtNCheque.Location = New System.Drawing.Point(128, 12)
        Me.txtNCheque.Name = "txtNCheque"
        Me.txtNCheque.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.lblNCheque)
        Me.Controls.Add(Me.txtNCheque)
        Me.lblBanco.Location = New System.Drawing.Point(12, 43)
        Me.lblBanco.Size = New System.Drawing.Size(110, 16)
        Me.lblBanco.Text = "Banco"
        Me.txtBanco.Location = New System.Drawing.Point(128, 40)
        Me.txtBanco.Name = "txtBanco"
        Me.txtBanco.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.lblBanco)
        Me.Controls.Add(Me.txtBanco)
        Me.lblFechaCheque.Location = New System.Drawing.Point(12, 71)
        Me.lblFechaCheque.Size = New System.Drawing.Size(110, 16)
        Me.lblFechaCheque.Text = "Fecha"
        Me.txtFechaCheque.Location = New System.Drawing.Point(128, 68)
        Me.txtFechaCheque.Name = "txtFechaCheque"
        Me.txtFechaCheque.Size = New System.Drawing.Size(200, 20)
        Me.txtFechaCheque.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Controls.Add(Me.lblFechaCheque)
        Me.Controls.Add(Me.txtFechaCheque)
        Me.lblImporte.Location = New System.Drawing.Point(12, 99)
        Me.lblImporte.Size = New System.Drawing.Size(110, 16)
        Me.lblImporte.Text = "Importe"
        Me.txtImporte.Location = New System.Drawing.Point(128, 96)
        Me.txtImporte.Name = "txtImporte"
        Me.txtImporte.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.lblImporte)
        Me.Controls.Add(Me.txtImporte)
        Me.btnAceptar.Location = New System.Drawing.Point(172, 132)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Text = "Aceptar"
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(253, 132)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Text = "Cancelar"
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(344, 168)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddInformacionCheque"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Información del cheque"
        Me.ResumeLayout(False)
    End Sub
End Class
