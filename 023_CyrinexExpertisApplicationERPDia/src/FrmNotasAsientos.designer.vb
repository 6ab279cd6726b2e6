Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNotasAsientos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents PnlDatos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents LblUsuario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblNumNota As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbNumNota As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TxtTextoNota As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtUsuarioNota As Cyrinex.Expertis.Engine.UI.TextBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.PnlDatos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NtbNumNota = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblNumNota = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtUsuarioNota = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblUsuario = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtTextoNota = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PnlDatos.suspendlayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'PnlDatos
        '
        Me.PnlDatos.Controls.Add(Me.NtbNumNota)
        Me.PnlDatos.Controls.Add(Me.LblNumNota)
        Me.PnlDatos.Controls.Add(Me.TxtUsuarioNota)
        Me.PnlDatos.Controls.Add(Me.LblUsuario)
        Me.PnlDatos.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlDatos.Location = New System.Drawing.Point(0, 0)
        Me.PnlDatos.Name = "PnlDatos"
        Me.PnlDatos.Size = New System.Drawing.Size(514, 39)
        Me.PnlDatos.TabIndex = 6
        '
        'NtbNumNota
        '
        Me.NtbNumNota.DecimalDigits = 0
        Me.NtbNumNota.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNumNota.Enabled = False
        Me.NtbNumNota.Location = New System.Drawing.Point(408, 8)
        Me.NtbNumNota.Name = "NtbNumNota"
        Me.NtbNumNota.Size = New System.Drawing.Size(96, 21)
        Me.NtbNumNota.TabIndex = 3
        '
        'LblNumNota
        '
        Me.LblNumNota.Location = New System.Drawing.Point(320, 8)
        Me.LblNumNota.Name = "LblNumNota"
        Me.LblNumNota.Size = New System.Drawing.Size(82, 13)
        Me.LblNumNota.TabIndex = 2
        Me.LblNumNota.Text = "Número Nota"
        Me.LblNumNota.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUsuarioNota
        '
        Me.TxtUsuarioNota.DisabledBackColor = System.Drawing.Color.White
        Me.TxtUsuarioNota.Enabled = False
        Me.TxtUsuarioNota.Location = New System.Drawing.Point(96, 8)
        Me.TxtUsuarioNota.Name = "TxtUsuarioNota"
        Me.TxtUsuarioNota.Size = New System.Drawing.Size(208, 21)
        Me.TxtUsuarioNota.TabIndex = 1
        '
        'LblUsuario
        '
        Me.LblUsuario.Location = New System.Drawing.Point(8, 8)
        Me.LblUsuario.Name = "LblUsuario"
        Me.LblUsuario.Size = New System.Drawing.Size(80, 13)
        Me.LblUsuario.TabIndex = 0
        Me.LblUsuario.Text = "Usuario Nota"
        Me.LblUsuario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 231)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(514, 48)
        Me.PnlButtons.TabIndex = 7
        '
        'BtnCancelar
        '
        Me.BtnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnCancelar.Location = New System.Drawing.Point(266, 8)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(102, 33)
        Me.BtnCancelar.TabIndex = 4
        Me.BtnCancelar.Text = "&Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Center
        Me.BtnAceptar.Location = New System.Drawing.Point(146, 8)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(102, 33)
        Me.BtnAceptar.TabIndex = 3
        Me.BtnAceptar.Text = "&Aceptar"
        '
        'TxtTextoNota
        '
        Me.TxtTextoNota.AcceptsReturn = True
        Me.TxtTextoNota.AcceptsTab = True
        Me.TxtTextoNota.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTextoNota.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtTextoNota.Location = New System.Drawing.Point(0, 39)
        Me.TxtTextoNota.Multiline = True
        Me.TxtTextoNota.Name = "TxtTextoNota"
        Me.TxtTextoNota.Size = New System.Drawing.Size(514, 192)
        Me.TxtTextoNota.TabIndex = 8
        '
        'FrmNotasAsientos
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(514, 279)
        Me.Controls.Add(Me.TxtTextoNota)
        Me.Controls.Add(Me.PnlButtons)
        Me.Controls.Add(Me.PnlDatos)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmNotasAsientos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nota de Observación"
        Me.PnlDatos.ResumeLayout(False)
        Me.PnlDatos.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
