Partial Public Class frmParametrosProduccion

	'Form reemplaza a Dispose para limpiar la lista de componentes.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Requerido por el Diseñador de Windows Forms
	Private components As System.ComponentModel.IContainer

	Friend WithEvents picMain As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents cmdCancel As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents cmdOk As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents FrameSalMP As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents RdPX1 As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents RdPX2 As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents RdPX3 As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents RdPX4 As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents RdPX0 As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents FrameEntPT As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents RdXP0 As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents RdXP1 As Cyrinex.Expertis.Engine.UI.RadioButton
	Friend WithEvents picSoloLectura As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents lblPT As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents lblMat As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents lblSoloLectura As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents PicInfo As System.Windows.Forms.PictureBox
	Friend WithEvents PanelButtons As Cyrinex.Expertis.Engine.UI.Panel
	'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
	'Se puede modificar usando el Diseñador de Windows Forms.  
	'No lo modifique con el editor de código.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParametrosProduccion))
		Me.picMain = New Cyrinex.Expertis.Engine.UI.Panel
		Me.PanelButtons = New Cyrinex.Expertis.Engine.UI.Panel
		Me.cmdCancel = New Cyrinex.Expertis.Engine.UI.Button
		Me.cmdOk = New Cyrinex.Expertis.Engine.UI.Button
		Me.FrameSalMP = New Cyrinex.Expertis.Engine.UI.Frame
		Me.RdPX1 = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.RdPX2 = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.RdPX3 = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.RdPX4 = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.RdPX0 = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.FrameEntPT = New Cyrinex.Expertis.Engine.UI.Frame
		Me.RdXP0 = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.RdXP1 = New Cyrinex.Expertis.Engine.UI.RadioButton
		Me.picSoloLectura = New Cyrinex.Expertis.Engine.UI.Panel
		Me.lblPT = New Cyrinex.Expertis.Engine.UI.Label
		Me.lblMat = New Cyrinex.Expertis.Engine.UI.Label
		Me.lblSoloLectura = New Cyrinex.Expertis.Engine.UI.Label
		Me.PicInfo = New System.Windows.Forms.PictureBox
		Me.picMain.suspendlayout()
		Me.PanelButtons.suspendlayout()
		Me.FrameSalMP.SuspendLayout()
		Me.FrameEntPT.SuspendLayout()
		Me.picSoloLectura.suspendlayout()
		CType(Me.PicInfo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'picMain
		'
		Me.picMain.Controls.Add(Me.PanelButtons)
		Me.picMain.Controls.Add(Me.FrameSalMP)
		Me.picMain.Controls.Add(Me.FrameEntPT)
		Me.picMain.Dock = System.Windows.Forms.DockStyle.Fill
		Me.picMain.Location = New System.Drawing.Point(0, 128)
		Me.picMain.Name = "picMain"
		Me.picMain.Size = New System.Drawing.Size(352, 277)
		Me.picMain.TabIndex = 18
		'
		'PanelButtons
		'
		Me.PanelButtons.Controls.Add(Me.cmdCancel)
		Me.PanelButtons.Controls.Add(Me.cmdOk)
		Me.PanelButtons.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.PanelButtons.Location = New System.Drawing.Point(0, 237)
		Me.PanelButtons.Name = "PanelButtons"
		Me.PanelButtons.Size = New System.Drawing.Size(352, 40)
		Me.PanelButtons.TabIndex = 10
		'
		'cmdCancel
		'
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Location = New System.Drawing.Point(185, 7)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.Size = New System.Drawing.Size(117, 26)
		Me.cmdCancel.TabIndex = 13
		Me.cmdCancel.Text = "Cancelar"
		'
		'cmdOk
		'
		Me.cmdOk.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.cmdOk.Location = New System.Drawing.Point(51, 7)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.Size = New System.Drawing.Size(117, 26)
		Me.cmdOk.TabIndex = 12
		Me.cmdOk.Text = "Aceptar"
		'
		'FrameSalMP
		'
		Me.FrameSalMP.Controls.Add(Me.RdPX1)
		Me.FrameSalMP.Controls.Add(Me.RdPX2)
		Me.FrameSalMP.Controls.Add(Me.RdPX3)
		Me.FrameSalMP.Controls.Add(Me.RdPX4)
		Me.FrameSalMP.Controls.Add(Me.RdPX0)
		Me.FrameSalMP.Location = New System.Drawing.Point(7, 8)
		Me.FrameSalMP.Name = "FrameSalMP"
		Me.FrameSalMP.Size = New System.Drawing.Size(335, 144)
		Me.FrameSalMP.TabIndex = 8
		Me.FrameSalMP.TabStop = False
		Me.FrameSalMP.Text = "Salida de Materia Prima"
		'
		'RdPX1
		'
		Me.RdPX1.Location = New System.Drawing.Point(25, 45)
		Me.RdPX1.Name = "RdPX1"
		Me.RdPX1.Size = New System.Drawing.Size(261, 19)
		Me.RdPX1.TabIndex = 6
		Me.RdPX1.Text = "Ultima operación a control"
		'
		'RdPX2
		'
		Me.RdPX2.Location = New System.Drawing.Point(25, 68)
		Me.RdPX2.Name = "RdPX2"
		Me.RdPX2.Size = New System.Drawing.Size(261, 19)
		Me.RdPX2.TabIndex = 5
		Me.RdPX2.Text = "Operación en estructura"
		'
		'RdPX3
		'
		Me.RdPX3.Location = New System.Drawing.Point(25, 91)
		Me.RdPX3.Name = "RdPX3"
		Me.RdPX3.Size = New System.Drawing.Size(261, 19)
		Me.RdPX3.TabIndex = 4
		Me.RdPX3.Text = "Vale de material"
		'
		'RdPX4
		'
		Me.RdPX4.Location = New System.Drawing.Point(25, 112)
		Me.RdPX4.Name = "RdPX4"
		Me.RdPX4.Size = New System.Drawing.Size(261, 19)
		Me.RdPX4.TabIndex = 3
		Me.RdPX4.Text = "OF Completa"
		'
		'RdPX0
		'
		Me.RdPX0.Location = New System.Drawing.Point(25, 23)
		Me.RdPX0.Name = "RdPX0"
		Me.RdPX0.Size = New System.Drawing.Size(261, 19)
		Me.RdPX0.TabIndex = 2
		Me.RdPX0.Text = "Primera operación a control"
		'
		'FrameEntPT
		'
		Me.FrameEntPT.Controls.Add(Me.RdXP0)
		Me.FrameEntPT.Controls.Add(Me.RdXP1)
		Me.FrameEntPT.Location = New System.Drawing.Point(8, 160)
		Me.FrameEntPT.Name = "FrameEntPT"
		Me.FrameEntPT.Size = New System.Drawing.Size(335, 69)
		Me.FrameEntPT.TabIndex = 9
		Me.FrameEntPT.TabStop = False
		Me.FrameEntPT.Text = "Entrada de Producto Terminado"
		'
		'RdXP0
		'
		Me.RdXP0.Location = New System.Drawing.Point(25, 21)
		Me.RdXP0.Name = "RdXP0"
		Me.RdXP0.Size = New System.Drawing.Size(261, 19)
		Me.RdXP0.TabIndex = 7
		Me.RdXP0.Text = "Ultima operación a control"
		'
		'RdXP1
		'
		Me.RdXP1.Location = New System.Drawing.Point(25, 43)
		Me.RdXP1.Name = "RdXP1"
		Me.RdXP1.Size = New System.Drawing.Size(261, 19)
		Me.RdXP1.TabIndex = 1
		Me.RdXP1.Text = "OF Completa"
		'
		'picSoloLectura
		'
		Me.picSoloLectura.Controls.Add(Me.lblPT)
		Me.picSoloLectura.Controls.Add(Me.lblMat)
		Me.picSoloLectura.Controls.Add(Me.lblSoloLectura)
		Me.picSoloLectura.Controls.Add(Me.PicInfo)
		Me.picSoloLectura.Dock = System.Windows.Forms.DockStyle.Top
		Me.picSoloLectura.Location = New System.Drawing.Point(0, 0)
		Me.picSoloLectura.Name = "picSoloLectura"
		Me.picSoloLectura.Size = New System.Drawing.Size(352, 128)
		Me.picSoloLectura.TabIndex = 17
		'
		'lblPT
		'
		Me.lblPT.Location = New System.Drawing.Point(8, 88)
		Me.lblPT.Name = "lblPT"
		Me.lblPT.Size = New System.Drawing.Size(328, 40)
		Me.lblPT.TabIndex = 0
		'
		'lblMat
		'
		Me.lblMat.Location = New System.Drawing.Point(8, 48)
		Me.lblMat.Name = "lblMat"
		Me.lblMat.Size = New System.Drawing.Size(328, 40)
		Me.lblMat.TabIndex = 1
		'
		'lblSoloLectura
		'
		Me.lblSoloLectura.Location = New System.Drawing.Point(32, 8)
		Me.lblSoloLectura.Name = "lblSoloLectura"
		Me.lblSoloLectura.Size = New System.Drawing.Size(304, 40)
		Me.lblSoloLectura.TabIndex = 2
		'
		'PicInfo
		'
		Me.PicInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.PicInfo.Image = CType(resources.GetObject("PicInfo.Image"), System.Drawing.Image)
		Me.PicInfo.Location = New System.Drawing.Point(8, 8)
		Me.PicInfo.Name = "PicInfo"
		Me.PicInfo.Size = New System.Drawing.Size(16, 16)
		Me.PicInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
		Me.PicInfo.TabIndex = 10
		Me.PicInfo.TabStop = False
		'
		'frmParametrosProduccion
		'
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(352, 405)
		Me.Controls.Add(Me.picMain)
		Me.Controls.Add(Me.picSoloLectura)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.HelpButton = False
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmParametrosProduccion"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = """Orden de Fabricación - Parametrización"""
		Me.picMain.ResumeLayout(False)
		Me.PanelButtons.ResumeLayout(False)
		Me.FrameSalMP.ResumeLayout(False)
		Me.FrameEntPT.ResumeLayout(False)
		Me.picSoloLectura.ResumeLayout(False)
		CType(Me.PicInfo, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
