<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNuevoInmovilizado
	Inherits Cyrinex.Expertis.Engine.UI.FormBase

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents TxtDescInmovilizado As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblDescInmovilizado As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents TxtIDInmovilizado As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents FrmInmov As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents LblIDInmovilizado As Cyrinex.Expertis.Engine.UI.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtDescInmovilizado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDescInmovilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDInmovilizado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDInmovilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmInmov = New Cyrinex.Expertis.Engine.UI.Frame
        Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmInmov.SuspendLayout()
        Me.PnlButtons.suspendlayout()
        Me.SuspendLayout()
        '
        'BtnCancelar
        '
        Me.BtnCancelar.Location = New System.Drawing.Point(223, 6)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(94, 40)
        Me.BtnCancelar.TabIndex = 5
        Me.BtnCancelar.Text = "Cancelar"
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Location = New System.Drawing.Point(123, 6)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(94, 40)
        Me.BtnAceptar.TabIndex = 4
        Me.BtnAceptar.Text = "Aceptar"
        '
        'TxtDescInmovilizado
        '
        Me.TxtDescInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescInmovilizado.Location = New System.Drawing.Point(123, 40)
        Me.TxtDescInmovilizado.MaxLength = 100
        Me.TxtDescInmovilizado.Name = "TxtDescInmovilizado"
        Me.TxtDescInmovilizado.Size = New System.Drawing.Size(312, 21)
        Me.TxtDescInmovilizado.TabIndex = 2
        '
        'LblDescInmovilizado
        '
        Me.LblDescInmovilizado.Location = New System.Drawing.Point(6, 42)
        Me.LblDescInmovilizado.Name = "LblDescInmovilizado"
        Me.LblDescInmovilizado.Size = New System.Drawing.Size(116, 13)
        Me.LblDescInmovilizado.TabIndex = 4
        Me.LblDescInmovilizado.Tag = ""
        Me.LblDescInmovilizado.Text = "Desc. Inmovilizado"
        '
        'TxtIDInmovilizado
        '
        Me.TxtIDInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDInmovilizado.Location = New System.Drawing.Point(123, 15)
        Me.TxtIDInmovilizado.MaxLength = 10
        Me.TxtIDInmovilizado.Name = "TxtIDInmovilizado"
        Me.TxtIDInmovilizado.Size = New System.Drawing.Size(194, 21)
        Me.TxtIDInmovilizado.TabIndex = 1
        '
        'LblIDInmovilizado
        '
        Me.LblIDInmovilizado.Location = New System.Drawing.Point(6, 17)
        Me.LblIDInmovilizado.Name = "LblIDInmovilizado"
        Me.LblIDInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblIDInmovilizado.TabIndex = 5
        Me.LblIDInmovilizado.Tag = ""
        Me.LblIDInmovilizado.Text = "Inmovilizado"
        '
        'FrmInmov
        '
        Me.FrmInmov.Controls.Add(Me.LblIDInmovilizado)
        Me.FrmInmov.Controls.Add(Me.TxtIDInmovilizado)
        Me.FrmInmov.Controls.Add(Me.LblDescInmovilizado)
        Me.FrmInmov.Controls.Add(Me.TxtDescInmovilizado)
        Me.FrmInmov.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmInmov.Location = New System.Drawing.Point(0, 0)
        Me.FrmInmov.Name = "FrmInmov"
        Me.FrmInmov.Size = New System.Drawing.Size(440, 68)
        Me.FrmInmov.TabIndex = 0
        Me.FrmInmov.TabStop = False
        Me.FrmInmov.Text = "Datos Inmovilizado"
        '
        'PnlButtons
        '
        Me.PnlButtons.Controls.Add(Me.BtnAceptar)
        Me.PnlButtons.Controls.Add(Me.BtnCancelar)
        Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlButtons.Location = New System.Drawing.Point(0, 68)
        Me.PnlButtons.Name = "PnlButtons"
        Me.PnlButtons.Size = New System.Drawing.Size(440, 52)
        Me.PnlButtons.TabIndex = 3
        '
        'frmNuevoInmovilizado
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(440, 120)
        Me.Controls.Add(Me.FrmInmov)
        Me.Controls.Add(Me.PnlButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmNuevoInmovilizado"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuevo Inmovilizado"
        Me.FrmInmov.ResumeLayout(False)
        Me.FrmInmov.PerformLayout()
        Me.PnlButtons.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
