Namespace Global.Cyrinex.Expertis.Application.ERP.FactElecCorreo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPassword
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblUsuario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtUsuario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPassword As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPassword As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblCuenta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblUsuario = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtUsuario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPassword = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPassword = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'lblCuenta
        '
        Me.lblCuenta.Location = New System.Drawing.Point(8, 10)
        Me.lblCuenta.Name = "lblCuenta"
        Me.lblCuenta.Size = New System.Drawing.Size(330, 13)
        Me.lblCuenta.TabIndex = 0
        '
        'lblUsuario
        '
        Me.lblUsuario.Location = New System.Drawing.Point(8, 38)
        Me.lblUsuario.Name = "lblUsuario"
        Me.lblUsuario.Size = New System.Drawing.Size(90, 13)
        Me.lblUsuario.TabIndex = 1
        Me.lblUsuario.Text = "Usuario"
        '
        'txtUsuario
        '
        Me.txtUsuario.Location = New System.Drawing.Point(104, 34)
        Me.txtUsuario.Name = "txtUsuario"
        Me.txtUsuario.Size = New System.Drawing.Size(234, 21)
        Me.txtUsuario.TabIndex = 2
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(8, 65)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(90, 13)
        Me.lblPassword.TabIndex = 3
        Me.lblPassword.Text = "Contraseña"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(104, 61)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(234, 21)
        Me.txtPassword.TabIndex = 4
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(148, 96)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 25)
        Me.btnAceptar.TabIndex = 5
        Me.btnAceptar.Text = "Aceptar"
        '
        'btnCancelar
        '
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancelar.Location = New System.Drawing.Point(248, 96)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 25)
        Me.btnCancelar.TabIndex = 6
        Me.btnCancelar.Text = "Cancelar"
        '
        'FrmPassword
        '
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(348, 130)
        Me.Controls.Add(Me.lblCuenta)
        Me.Controls.Add(Me.lblUsuario)
        Me.Controls.Add(Me.txtUsuario)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cuenta de correo"
        Me.ResumeLayout(False)
    End Sub

End Class

End Namespace
