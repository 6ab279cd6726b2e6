<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddInformacionTarjeta
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblNTarjeta As System.Windows.Forms.Label
    Friend WithEvents txtNTarjeta As System.Windows.Forms.TextBox
    Friend WithEvents lblTitular As System.Windows.Forms.Label
    Friend WithEvents txtTitular As System.Windows.Forms.TextBox
    Friend WithEvents lblFechaCaducidad As System.Windows.Forms.Label
    Friend WithEvents txtFechaCaducidad As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblImporte As System.Windows.Forms.Label
    Friend WithEvents txtImporte As System.Windows.Forms.TextBox
    Friend WithEvents btnAceptar As System.Windows.Forms.Button
    Friend WithEvents btnCancelar As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblNTarjeta = New System.Windows.Forms.Label
        Me.txtNTarjeta = New System.Windows.Forms.TextBox
        Me.lblTitular = New System.Windows.Forms.Label
        Me.txtTitular = New System.Windows.Forms.TextBox
        Me.lblFechaCaducidad = New System.Windows.Forms.Label
        Me.txtFechaCaducidad = New System.Windows.Forms.DateTimePicker
        Me.lblImporte = New System.Windows.Forms.Label
        Me.txtImporte = New System.Windows.Forms.TextBox
        Me.btnAceptar = New System.Windows.Forms.Button
        Me.btnCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblNTarjeta.Location = New System.Drawing.Point(12, 15)
        Me.lblNTarjeta.Size = New System.Drawing.Size(110, 16)
        Me.lblNTarjeta.Text = "Nº tarjeta"
        Me.txtNTarjeta.Location = New System.Drawing.Point(128, 12)
        Me.txtNTarjeta.Name = "txtNTarjeta"
        Me.txtNTarjeta.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.lblNTarjeta)
        Me.Controls.Add(Me.txtNTarjeta)
        Me.lblTitular.Location = New System.Drawing.Point(12, 43)
        Me.lblTitular.Size = New System.Drawing.Size(110, 16)
        Me.lblTitular.Text = "Titular"
        Me.txtTitular.Location = New System.Drawing.Point(128, 40)
        Me.txtTitular.Name = "txtTitular"
        Me.txtTitular.Size = New System.Drawing.Size(200, 20)
        Me.Controls.Add(Me.lblTitular)
        Me.Controls.Add(Me.txtTitular)
        Me.lblFechaCaducidad.Location = New System.Drawing.Point(12, 71)
        Me.lblFechaCaducidad.Size = New System.Drawing.Size(110, 16)
        Me.lblFechaCaducidad.Text = "Caducidad"
        Me.txtFechaCaducidad.Location = New System.Drawing.Point(128, 68)
        Me.txtFechaCaducidad.Name = "txtFechaCaducidad"
        Me.txtFechaCaducidad.Size = New System.Drawing.Size(200, 20)
        Me.txtFechaCaducidad.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.Controls.Add(Me.lblFechaCaducidad)
        Me.Controls.Add(Me.txtFechaCaducidad)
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
        Me.Name = "frmAddInformacionTarjeta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Información de la tarjeta"
        Me.ResumeLayout(False)
    End Sub
End Class
