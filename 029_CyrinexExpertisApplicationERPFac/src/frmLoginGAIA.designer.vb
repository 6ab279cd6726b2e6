<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoginGAIA
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FrmDatosLogin = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtPassword = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtUsuario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblUsuario = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.FrmDatosLogin.SuspendLayout()
        Me.Panel1.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmDatosLogin
        '
        Me.FrmDatosLogin.Controls.Add(Me.TxtPassword)
        Me.FrmDatosLogin.Controls.Add(Me.Label2)
        Me.FrmDatosLogin.Controls.Add(Me.TxtUsuario)
        Me.FrmDatosLogin.Controls.Add(Me.LblUsuario)
        Me.FrmDatosLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDatosLogin.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosLogin.Name = "FrmDatosLogin"
        Me.FrmDatosLogin.Size = New System.Drawing.Size(339, 84)
        Me.FrmDatosLogin.TabIndex = 0
        Me.FrmDatosLogin.TabStop = False
        Me.FrmDatosLogin.Text = "Datos Login"
        '
        'TxtPassword
        '
        Me.TxtPassword.DisabledBackColor = System.Drawing.Color.White
        Me.TxtPassword.Location = New System.Drawing.Point(84, 54)
        Me.TxtPassword.Name = "TxtPassword"
        Me.TxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TxtPassword.Size = New System.Drawing.Size(248, 21)
        Me.TxtPassword.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Password"
        '
        'TxtUsuario
        '
        Me.TxtUsuario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtUsuario.Location = New System.Drawing.Point(84, 23)
        Me.TxtUsuario.Name = "TxtUsuario"
        Me.TxtUsuario.Size = New System.Drawing.Size(248, 21)
        Me.TxtUsuario.TabIndex = 1
        '
        'LblUsuario
        '
        Me.LblUsuario.Location = New System.Drawing.Point(6, 27)
        Me.LblUsuario.Name = "LblUsuario"
        Me.LblUsuario.Size = New System.Drawing.Size(50, 13)
        Me.LblUsuario.TabIndex = 0
        Me.LblUsuario.Text = "Usuario"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.BtnCancelar)
        Me.Panel1.Controls.Add(Me.BtnAceptar)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 84)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(339, 43)
        Me.Panel1.TabIndex = 3
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(172, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(94, 31)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(72, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(94, 31)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'frmLoginGAIA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(339, 127)
        Me.Controls.Add(Me.FrmDatosLogin)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLoginGAIA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login GAIA"
        Me.FrmDatosLogin.ResumeLayout(False)
        Me.FrmDatosLogin.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmDatosLogin As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents TxtPassword As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtUsuario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblUsuario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
End Class
