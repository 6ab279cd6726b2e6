<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDirectoriesGAIA
	Inherits Engine.UI.FormBase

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
		Me.FrmDirectorios = New Cyrinex.Expertis.Engine.UI.Frame()
		Me.PnlButtons = New Cyrinex.Expertis.Engine.UI.Panel()
		Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button()
		Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button()
		Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
		Me.TextBox1 = New Cyrinex.Expertis.Engine.UI.TextBox()
		Me.Button1 = New Cyrinex.Expertis.Engine.UI.Button()
		Me.FrmDirectorios.SuspendLayout
		Me.PnlButtons.suspendlayout
		Me.SuspendLayout
		'
		'FrmDirectorios
		'
		Me.FrmDirectorios.Controls.Add(Me.Button1)
		Me.FrmDirectorios.Controls.Add(Me.TextBox1)
		Me.FrmDirectorios.Controls.Add(Me.Label1)
		Me.FrmDirectorios.Dock = System.Windows.Forms.DockStyle.Fill
		Me.FrmDirectorios.Location = New System.Drawing.Point(0, 0)
		Me.FrmDirectorios.Name = "FrmDirectorios"
		Me.FrmDirectorios.Size = New System.Drawing.Size(544, 310)
		Me.FrmDirectorios.TabIndex = 0
		Me.FrmDirectorios.TabStop = false
		Me.FrmDirectorios.Text = "Configuración de directorios"
		'
		'PnlButtons
		'
		Me.PnlButtons.Controls.Add(Me.BtnCancelar)
		Me.PnlButtons.Controls.Add(Me.BtnAceptar)
		Me.PnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PnlButtons.Location = New System.Drawing.Point(0, 310)
		Me.PnlButtons.Name = "PnlButtons"
		Me.PnlButtons.Size = New System.Drawing.Size(544, 47)
		Me.PnlButtons.TabIndex = 1
		'
		'BtnAceptar
		'
		Me.BtnAceptar.Location = New System.Drawing.Point(177, 6)
		Me.BtnAceptar.Name = "BtnAceptar"
		Me.BtnAceptar.Size = New System.Drawing.Size(85, 34)
		Me.BtnAceptar.TabIndex = 0
		Me.BtnAceptar.Text = "&Aceptar"
		'
		'BtnCancelar
		'
		Me.BtnCancelar.Location = New System.Drawing.Point(280, 6)
		Me.BtnCancelar.Name = "BtnCancelar"
		Me.BtnCancelar.Size = New System.Drawing.Size(85, 34)
		Me.BtnCancelar.TabIndex = 1
		Me.BtnCancelar.Text = "&Cancelar"
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(12, 29)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(44, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Label1"
		'
		'TextBox1
		'
		Me.TextBox1.DisabledBackColor = System.Drawing.Color.White
		Me.TextBox1.Location = New System.Drawing.Point(83, 25)
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Size = New System.Drawing.Size(100, 21)
		Me.TextBox1.TabIndex = 1
		'
		'Button1
		'
		Me.Button1.Location = New System.Drawing.Point(199, 23)
		Me.Button1.Name = "Button1"
		Me.Button1.Size = New System.Drawing.Size(75, 23)
		Me.Button1.TabIndex = 2
		Me.Button1.Text = "Button1"
		'
		'FrmDirectoriesGAIA
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(544, 357)
		Me.Controls.Add(Me.FrmDirectorios)
		Me.Controls.Add(Me.PnlButtons)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HelpButton = false
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "FrmDirectoriesGAIA"
		Me.Text = "Directorios GAIA"
		Me.FrmDirectorios.ResumeLayout(false)
		Me.FrmDirectorios.PerformLayout
		Me.PnlButtons.ResumeLayout(false)
		Me.ResumeLayout(false)

	End Sub
	Friend WithEvents FrmDirectorios As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents PnlButtons As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents Button1 As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents TextBox1 As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
End Class
