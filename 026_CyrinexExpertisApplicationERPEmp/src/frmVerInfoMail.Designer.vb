<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVerInfoMail
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblEmail As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAsunto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAsunto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMensaje As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPathAdjunto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPathAdjunto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPathFicheroMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPathFicheroMensaje As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents btnCerrar As Cyrinex.Expertis.Engine.UI.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblEmail = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEmail = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAsunto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAsunto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMensaje = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPathAdjunto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPathAdjunto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPathFicheroMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPathFicheroMensaje = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.btnCerrar = New Cyrinex.Expertis.Engine.UI.Button
        Me.SuspendLayout()
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(8, 12)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(110, 13)
        Me.lblEmail.TabIndex = 0
        Me.lblEmail.Text = "E-mail"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(124, 8)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.ReadOnly = True
        Me.txtEmail.Size = New System.Drawing.Size(400, 21)
        Me.txtEmail.TabIndex = 1
        '
        'lblAsunto
        '
        Me.lblAsunto.Location = New System.Drawing.Point(8, 39)
        Me.lblAsunto.Name = "lblAsunto"
        Me.lblAsunto.Size = New System.Drawing.Size(110, 13)
        Me.lblAsunto.TabIndex = 2
        Me.lblAsunto.Text = "Asunto"
        '
        'txtAsunto
        '
        Me.txtAsunto.Location = New System.Drawing.Point(124, 35)
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.ReadOnly = True
        Me.txtAsunto.Size = New System.Drawing.Size(400, 21)
        Me.txtAsunto.TabIndex = 3
        '
        'lblMensaje
        '
        Me.lblMensaje.Location = New System.Drawing.Point(8, 66)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(110, 13)
        Me.lblMensaje.TabIndex = 4
        Me.lblMensaje.Text = "Mensaje"
        '
        'txtMensaje
        '
        Me.txtMensaje.Location = New System.Drawing.Point(124, 62)
        Me.txtMensaje.Multiline = True
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.ReadOnly = True
        Me.txtMensaje.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMensaje.Size = New System.Drawing.Size(400, 150)
        Me.txtMensaje.TabIndex = 5
        '
        'lblPathAdjunto
        '
        Me.lblPathAdjunto.Location = New System.Drawing.Point(8, 222)
        Me.lblPathAdjunto.Name = "lblPathAdjunto"
        Me.lblPathAdjunto.Size = New System.Drawing.Size(110, 13)
        Me.lblPathAdjunto.TabIndex = 6
        Me.lblPathAdjunto.Text = "Fichero Adjunto"
        '
        'txtPathAdjunto
        '
        Me.txtPathAdjunto.Location = New System.Drawing.Point(124, 218)
        Me.txtPathAdjunto.Name = "txtPathAdjunto"
        Me.txtPathAdjunto.ReadOnly = True
        Me.txtPathAdjunto.Size = New System.Drawing.Size(400, 21)
        Me.txtPathAdjunto.TabIndex = 7
        '
        'lblPathFicheroMensaje
        '
        Me.lblPathFicheroMensaje.Location = New System.Drawing.Point(8, 249)
        Me.lblPathFicheroMensaje.Name = "lblPathFicheroMensaje"
        Me.lblPathFicheroMensaje.Size = New System.Drawing.Size(110, 13)
        Me.lblPathFicheroMensaje.TabIndex = 8
        Me.lblPathFicheroMensaje.Text = "Fichero Mensaje"
        '
        'txtPathFicheroMensaje
        '
        Me.txtPathFicheroMensaje.Location = New System.Drawing.Point(124, 245)
        Me.txtPathFicheroMensaje.Name = "txtPathFicheroMensaje"
        Me.txtPathFicheroMensaje.ReadOnly = True
        Me.txtPathFicheroMensaje.Size = New System.Drawing.Size(400, 21)
        Me.txtPathFicheroMensaje.TabIndex = 9
        '
        'btnCerrar
        '
        Me.btnCerrar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCerrar.Location = New System.Drawing.Point(434, 278)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(90, 25)
        Me.btnCerrar.TabIndex = 10
        Me.btnCerrar.Text = "Cerrar"
        '
        'frmVerInfoMail
        '
        Me.CancelButton = Me.btnCerrar
        Me.ClientSize = New System.Drawing.Size(536, 312)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblAsunto)
        Me.Controls.Add(Me.txtAsunto)
        Me.Controls.Add(Me.lblMensaje)
        Me.Controls.Add(Me.txtMensaje)
        Me.Controls.Add(Me.lblPathAdjunto)
        Me.Controls.Add(Me.txtPathAdjunto)
        Me.Controls.Add(Me.lblPathFicheroMensaje)
        Me.Controls.Add(Me.txtPathFicheroMensaje)
        Me.Controls.Add(Me.btnCerrar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVerInfoMail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Información del Mail enviado"
        Me.ResumeLayout(False)
    End Sub

End Class
