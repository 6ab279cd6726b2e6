Namespace Global.Cyrinex.Expertis.Application.ERP.FactElecCorreo

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSendMail
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblPara As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPara As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblParaCC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtParaCC As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblParaCCO As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtParaCCO As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblAsunto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAsunto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMensaje As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFicheroMensaje As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtFicheroMensaje As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents btnFicheroMensaje As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents lblAdjunto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAdjunto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents btnAdjunto As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents dlgFichero As System.Windows.Forms.OpenFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPara = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPara = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblParaCC = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtParaCC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblParaCCO = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtParaCCO = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAsunto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAsunto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMensaje = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFicheroMensaje = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFicheroMensaje = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.btnFicheroMensaje = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblAdjunto = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAdjunto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.btnAdjunto = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.dlgFichero = New System.Windows.Forms.OpenFileDialog
        Me.SuspendLayout()
        '
        'lblPara
        '
        Me.lblPara.Location = New System.Drawing.Point(8, 14)
        Me.lblPara.Name = "lblPara"
        Me.lblPara.Size = New System.Drawing.Size(100, 13)
        Me.lblPara.TabIndex = 0
        Me.lblPara.Text = "Para"
        '
        'txtPara
        '
        Me.txtPara.Location = New System.Drawing.Point(112, 10)
        Me.txtPara.Name = "txtPara"
        Me.txtPara.Size = New System.Drawing.Size(440, 21)
        Me.txtPara.TabIndex = 1
        '
        'lblParaCC
        '
        Me.lblParaCC.Location = New System.Drawing.Point(8, 41)
        Me.lblParaCC.Name = "lblParaCC"
        Me.lblParaCC.Size = New System.Drawing.Size(100, 13)
        Me.lblParaCC.TabIndex = 2
        Me.lblParaCC.Text = "CC"
        '
        'txtParaCC
        '
        Me.txtParaCC.Location = New System.Drawing.Point(112, 37)
        Me.txtParaCC.Name = "txtParaCC"
        Me.txtParaCC.Size = New System.Drawing.Size(440, 21)
        Me.txtParaCC.TabIndex = 3
        '
        'lblParaCCO
        '
        Me.lblParaCCO.Location = New System.Drawing.Point(8, 68)
        Me.lblParaCCO.Name = "lblParaCCO"
        Me.lblParaCCO.Size = New System.Drawing.Size(100, 13)
        Me.lblParaCCO.TabIndex = 4
        Me.lblParaCCO.Text = "CCO"
        '
        'txtParaCCO
        '
        Me.txtParaCCO.Location = New System.Drawing.Point(112, 64)
        Me.txtParaCCO.Name = "txtParaCCO"
        Me.txtParaCCO.Size = New System.Drawing.Size(440, 21)
        Me.txtParaCCO.TabIndex = 5
        '
        'lblAsunto
        '
        Me.lblAsunto.Location = New System.Drawing.Point(8, 95)
        Me.lblAsunto.Name = "lblAsunto"
        Me.lblAsunto.Size = New System.Drawing.Size(100, 13)
        Me.lblAsunto.TabIndex = 6
        Me.lblAsunto.Text = "Asunto"
        '
        'txtAsunto
        '
        Me.txtAsunto.Location = New System.Drawing.Point(112, 91)
        Me.txtAsunto.Name = "txtAsunto"
        Me.txtAsunto.Size = New System.Drawing.Size(440, 21)
        Me.txtAsunto.TabIndex = 7
        '
        'lblMensaje
        '
        Me.lblMensaje.Location = New System.Drawing.Point(8, 122)
        Me.lblMensaje.Name = "lblMensaje"
        Me.lblMensaje.Size = New System.Drawing.Size(100, 13)
        Me.lblMensaje.TabIndex = 8
        Me.lblMensaje.Text = "Mensaje"
        '
        'txtMensaje
        '
        Me.txtMensaje.Location = New System.Drawing.Point(112, 118)
        Me.txtMensaje.Name = "txtMensaje"
        Me.txtMensaje.Size = New System.Drawing.Size(440, 160)
        Me.txtMensaje.TabIndex = 9
        Me.txtMensaje.Multiline = True
        Me.txtMensaje.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMensaje.AcceptsReturn = True
        '
        'lblFicheroMensaje
        '
        Me.lblFicheroMensaje.Location = New System.Drawing.Point(8, 288)
        Me.lblFicheroMensaje.Name = "lblFicheroMensaje"
        Me.lblFicheroMensaje.Size = New System.Drawing.Size(100, 13)
        Me.lblFicheroMensaje.TabIndex = 10
        Me.lblFicheroMensaje.Text = "Fichero Mensaje"
        '
        'txtFicheroMensaje
        '
        Me.txtFicheroMensaje.Location = New System.Drawing.Point(112, 284)
        Me.txtFicheroMensaje.Name = "txtFicheroMensaje"
        Me.txtFicheroMensaje.Size = New System.Drawing.Size(408, 21)
        Me.txtFicheroMensaje.TabIndex = 11
        '
        'btnFicheroMensaje
        '
        Me.btnFicheroMensaje.Location = New System.Drawing.Point(526, 283)
        Me.btnFicheroMensaje.Name = "btnFicheroMensaje"
        Me.btnFicheroMensaje.Size = New System.Drawing.Size(26, 23)
        Me.btnFicheroMensaje.TabIndex = 12
        Me.btnFicheroMensaje.Text = "..."
        '
        'lblAdjunto
        '
        Me.lblAdjunto.Location = New System.Drawing.Point(8, 315)
        Me.lblAdjunto.Name = "lblAdjunto"
        Me.lblAdjunto.Size = New System.Drawing.Size(100, 13)
        Me.lblAdjunto.TabIndex = 13
        Me.lblAdjunto.Text = "Adjunto"
        '
        'txtAdjunto
        '
        Me.txtAdjunto.Location = New System.Drawing.Point(112, 311)
        Me.txtAdjunto.Name = "txtAdjunto"
        Me.txtAdjunto.Size = New System.Drawing.Size(408, 21)
        Me.txtAdjunto.TabIndex = 14
        '
        'btnAdjunto
        '
        Me.btnAdjunto.Location = New System.Drawing.Point(526, 310)
        Me.btnAdjunto.Name = "btnAdjunto"
        Me.btnAdjunto.Size = New System.Drawing.Size(26, 23)
        Me.btnAdjunto.TabIndex = 15
        Me.btnAdjunto.Text = "..."
        '
        'btnAceptar
        '
        Me.btnAceptar.Location = New System.Drawing.Point(362, 345)
        Me.btnAceptar.Name = "btnAceptar"
        Me.btnAceptar.Size = New System.Drawing.Size(90, 23)
        Me.btnAceptar.TabIndex = 16
        Me.btnAceptar.Text = "Aceptar"
        Me.btnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        '
        'btnCancelar
        '
        Me.btnCancelar.Location = New System.Drawing.Point(462, 345)
        Me.btnCancelar.Name = "btnCancelar"
        Me.btnCancelar.Size = New System.Drawing.Size(90, 23)
        Me.btnCancelar.TabIndex = 17
        Me.btnCancelar.Text = "Cancelar"
        Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'frmSendMail
        '
        Me.AcceptButton = Me.btnAceptar
        Me.CancelButton = Me.btnCancelar
        Me.ClientSize = New System.Drawing.Size(564, 379)
        Me.Controls.Add(Me.lblPara)
        Me.Controls.Add(Me.txtPara)
        Me.Controls.Add(Me.lblParaCC)
        Me.Controls.Add(Me.txtParaCC)
        Me.Controls.Add(Me.lblParaCCO)
        Me.Controls.Add(Me.txtParaCCO)
        Me.Controls.Add(Me.lblAsunto)
        Me.Controls.Add(Me.txtAsunto)
        Me.Controls.Add(Me.lblMensaje)
        Me.Controls.Add(Me.txtMensaje)
        Me.Controls.Add(Me.lblFicheroMensaje)
        Me.Controls.Add(Me.txtFicheroMensaje)
        Me.Controls.Add(Me.btnFicheroMensaje)
        Me.Controls.Add(Me.lblAdjunto)
        Me.Controls.Add(Me.txtAdjunto)
        Me.Controls.Add(Me.btnAdjunto)
        Me.Controls.Add(Me.btnAceptar)
        Me.Controls.Add(Me.btnCancelar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSendMail"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Envío de Correo"
        Me.ResumeLayout(False)
    End Sub

End Class

End Namespace
