<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLecturaTarjeta
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LblTarjeta = New System.Windows.Forms.Label
        Me.TxtTarjeta = New System.Windows.Forms.TextBox
        Me.BtnAceptar = New System.Windows.Forms.Button
        Me.BtnCancelar = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LblTarjeta.AutoSize = True
        Me.LblTarjeta.Location = New System.Drawing.Point(12, 15)
        Me.LblTarjeta.Name = "LblTarjeta"
        Me.LblTarjeta.Text = "Tarjeta:"
        Me.TxtTarjeta.Font = New System.Drawing.Font("Verdana", 14.0!)
        Me.TxtTarjeta.Location = New System.Drawing.Point(100, 10)
        Me.TxtTarjeta.Name = "TxtTarjeta"
        Me.TxtTarjeta.Size = New System.Drawing.Size(220, 30)
        Me.TxtTarjeta.TabIndex = 0
        Me.BtnAceptar.Location = New System.Drawing.Point(100, 85)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(105, 35)
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.TabIndex = 2
        Me.BtnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancelar.Location = New System.Drawing.Point(215, 85)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(105, 35)
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.TabIndex = 3
        Me.AcceptButton = Me.BtnAceptar
        Me.CancelButton = Me.BtnCancelar
        Me.ClientSize = New System.Drawing.Size(340, 135)
        Me.Controls.Add(Me.LblTarjeta)
        Me.Controls.Add(Me.TxtTarjeta)
        Me.Controls.Add(Me.BtnAceptar)
        Me.Controls.Add(Me.BtnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLecturaTarjeta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lectura de tarjeta"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LblTarjeta As System.Windows.Forms.Label
    Friend WithEvents TxtTarjeta As System.Windows.Forms.TextBox
    Friend WithEvents BtnAceptar As System.Windows.Forms.Button
    Friend WithEvents BtnCancelar As System.Windows.Forms.Button
End Class
