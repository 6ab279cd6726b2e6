<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSelCentroGest
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSelCentroGest))
        Me.TxtVendedor = New System.Windows.Forms.TextBox
        Me.TxtCentroGest = New System.Windows.Forms.TextBox
        Me.NtbSaldoInicial = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TxtCaja = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.BtnVendedor = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgLstButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.BtnCentroGest = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblVendedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSaldoInicial = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlKeyboard = New Cyrinex.Expertis.Engine.UI.Panel
        Me.btnSalirCGest = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnComa = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptarDatos = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClearE = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum9 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum7 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClear = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlConfig = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlConfigData = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TxtSaldo = New System.Windows.Forms.TextBox
        Me.PicLogo = New System.Windows.Forms.PictureBox
        Me.PnlKeyboard.SuspendLayout()
        Me.PnlConfig.SuspendLayout()
        Me.PnlConfigData.SuspendLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtVendedor
        '
        Me.TxtVendedor.Location = New System.Drawing.Point(13, 185)
        Me.TxtVendedor.Name = "TxtVendedor"
        Me.TxtVendedor.Size = New System.Drawing.Size(249, 20)
        Me.TxtVendedor.TabIndex = 13
        '
        'TxtCentroGest
        '
        Me.TxtCentroGest.Location = New System.Drawing.Point(13, 133)
        Me.TxtCentroGest.Name = "TxtCentroGest"
        Me.TxtCentroGest.Size = New System.Drawing.Size(249, 20)
        Me.TxtCentroGest.TabIndex = 12
        '
        'NtbSaldoInicial
        '
        Me.NtbSaldoInicial.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSaldoInicial.Location = New System.Drawing.Point(13, 77)
        Me.NtbSaldoInicial.Name = "NtbSaldoInicial"
        Me.NtbSaldoInicial.Size = New System.Drawing.Size(293, 21)
        Me.NtbSaldoInicial.TabIndex = 2
        '
        'TxtCaja
        '
        Me.TxtCaja.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCaja.Enabled = False
        Me.TxtCaja.Location = New System.Drawing.Point(13, 24)
        Me.TxtCaja.Multiline = True
        Me.TxtCaja.Name = "TxtCaja"
        Me.TxtCaja.Size = New System.Drawing.Size(293, 34)
        Me.TxtCaja.TabIndex = 1
        '
        'BtnVendedor
        '
        Me.BtnVendedor.ImageKey = "find_again.ico"
        Me.BtnVendedor.ImageList = Me.ImgLstButtons
        Me.BtnVendedor.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnVendedor.Location = New System.Drawing.Point(261, 185)
        Me.BtnVendedor.Name = "BtnVendedor"
        Me.BtnVendedor.Size = New System.Drawing.Size(45, 34)
        Me.BtnVendedor.TabIndex = 6
        Me.BtnVendedor.TabStop = False
        Me.BtnVendedor.Tag = "115"
        Me.BtnVendedor.ToolTipText = "F4"
        Me.BtnVendedor.UseThemes = True
        Me.BtnVendedor.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'ImgLstButtons
        '
        Me.ImgLstButtons.ImageStream = CType(resources.GetObject("ImgLstButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgLstButtons.Images.SetKeyName(0, "find_again.ico")
        Me.ImgLstButtons.Images.SetKeyName(1, "check2.ico")
        '
        'BtnCentroGest
        '
        Me.BtnCentroGest.ImageKey = "find_again.ico"
        Me.BtnCentroGest.ImageList = Me.ImgLstButtons
        Me.BtnCentroGest.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnCentroGest.Location = New System.Drawing.Point(261, 133)
        Me.BtnCentroGest.Name = "BtnCentroGest"
        Me.BtnCentroGest.Size = New System.Drawing.Size(45, 34)
        Me.BtnCentroGest.TabIndex = 4
        Me.BtnCentroGest.TabStop = False
        Me.BtnCentroGest.Tag = "116"
        Me.BtnCentroGest.ToolTipText = "F5"
        Me.BtnCentroGest.UseThemes = True
        Me.BtnCentroGest.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'LblVendedor
        '
        Me.LblVendedor.AutoSize = False
        Me.LblVendedor.Location = New System.Drawing.Point(10, 162)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(150, 20)
        Me.LblVendedor.TabIndex = 7
        Me.LblVendedor.Text = "Vendedor"
        Me.LblVendedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.AutoSize = False
        Me.LblCentroGestion.Location = New System.Drawing.Point(10, 112)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(150, 18)
        Me.LblCentroGestion.TabIndex = 4
        Me.LblCentroGestion.Text = "Centro Gestión"
        Me.LblCentroGestion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblCaja
        '
        Me.LblCaja.AutoSize = False
        Me.LblCaja.Location = New System.Drawing.Point(10, 3)
        Me.LblCaja.Name = "LblCaja"
        Me.LblCaja.Size = New System.Drawing.Size(150, 18)
        Me.LblCaja.TabIndex = 10
        Me.LblCaja.Text = "Caja"
        Me.LblCaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSaldoInicial
        '
        Me.LblSaldoInicial.AutoSize = False
        Me.LblSaldoInicial.Location = New System.Drawing.Point(10, 59)
        Me.LblSaldoInicial.Name = "LblSaldoInicial"
        Me.LblSaldoInicial.Size = New System.Drawing.Size(150, 15)
        Me.LblSaldoInicial.TabIndex = 11
        Me.LblSaldoInicial.Text = "Saldo Inicial"
        Me.LblSaldoInicial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlKeyboard
        '
        Me.PnlKeyboard.Controls.Add(Me.btnSalirCGest)
        Me.PnlKeyboard.Controls.Add(Me.BtnComa)
        Me.PnlKeyboard.Controls.Add(Me.BtnAceptarDatos)
        Me.PnlKeyboard.Controls.Add(Me.BtnClearE)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum1)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum9)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum0)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum8)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum7)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum3)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum2)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum6)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum5)
        Me.PnlKeyboard.Controls.Add(Me.BtnClear)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum4)
        Me.PnlKeyboard.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlKeyboard.Location = New System.Drawing.Point(312, 0)
        Me.PnlKeyboard.Name = "PnlKeyboard"
        Me.PnlKeyboard.Size = New System.Drawing.Size(197, 228)
        Me.PnlKeyboard.TabIndex = 8
        '
        'btnSalirCGest
        '
        Me.btnSalirCGest.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSalirCGest.Icon = CType(resources.GetObject("btnSalirCGest.Icon"), System.Drawing.Icon)
        Me.btnSalirCGest.Location = New System.Drawing.Point(119, 174)
        Me.btnSalirCGest.Name = "btnSalirCGest"
        Me.btnSalirCGest.Size = New System.Drawing.Size(72, 50)
        Me.btnSalirCGest.TabIndex = 31
        Me.btnSalirCGest.TabStop = False
        Me.btnSalirCGest.Tag = "SALIR"
        Me.btnSalirCGest.UseThemes = True
        Me.btnSalirCGest.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnComa
        '
        Me.BtnComa.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnComa.Location = New System.Drawing.Point(148, 123)
        Me.BtnComa.Name = "BtnComa"
        Me.BtnComa.Size = New System.Drawing.Size(43, 50)
        Me.BtnComa.TabIndex = 30
        Me.BtnComa.TabStop = False
        Me.BtnComa.Tag = ","
        Me.BtnComa.Text = ","
        Me.BtnComa.UseThemes = True
        Me.BtnComa.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnAceptarDatos
        '
        Me.BtnAceptarDatos.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptarDatos.Icon = CType(resources.GetObject("BtnAceptarDatos.Icon"), System.Drawing.Icon)
        Me.BtnAceptarDatos.Location = New System.Drawing.Point(52, 174)
        Me.BtnAceptarDatos.Name = "BtnAceptarDatos"
        Me.BtnAceptarDatos.Size = New System.Drawing.Size(65, 50)
        Me.BtnAceptarDatos.TabIndex = 29
        Me.BtnAceptarDatos.TabStop = False
        Me.BtnAceptarDatos.Tag = "ACEPTAR"
        Me.BtnAceptarDatos.UseThemes = True
        Me.BtnAceptarDatos.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnClearE
        '
        Me.BtnClearE.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearE.Location = New System.Drawing.Point(148, 71)
        Me.BtnClearE.Name = "BtnClearE"
        Me.BtnClearE.Size = New System.Drawing.Size(43, 50)
        Me.BtnClearE.TabIndex = 27
        Me.BtnClearE.TabStop = False
        Me.BtnClearE.Tag = "CE"
        Me.BtnClearE.Text = "CE"
        Me.BtnClearE.UseThemes = True
        Me.BtnClearE.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(4, 123)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum1.TabIndex = 14
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Tag = "1"
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseThemes = True
        Me.BtnNum1.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(100, 18)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum9.TabIndex = 22
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = True
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(4, 174)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum0.TabIndex = 23
        Me.BtnNum0.TabStop = False
        Me.BtnNum0.Tag = "0"
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseThemes = True
        Me.BtnNum0.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(52, 18)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum8.TabIndex = 21
        Me.BtnNum8.TabStop = False
        Me.BtnNum8.Tag = "8"
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseThemes = True
        Me.BtnNum8.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(4, 18)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum7.TabIndex = 20
        Me.BtnNum7.TabStop = False
        Me.BtnNum7.Tag = "7"
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseThemes = True
        Me.BtnNum7.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(100, 123)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum3.TabIndex = 16
        Me.BtnNum3.TabStop = False
        Me.BtnNum3.Tag = "3"
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseThemes = True
        Me.BtnNum3.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(52, 123)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum2.TabIndex = 15
        Me.BtnNum2.TabStop = False
        Me.BtnNum2.Tag = "2"
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseThemes = True
        Me.BtnNum2.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(100, 71)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum6.TabIndex = 19
        Me.BtnNum6.TabStop = False
        Me.BtnNum6.Tag = "6"
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseThemes = True
        Me.BtnNum6.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(52, 71)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum5.TabIndex = 18
        Me.BtnNum5.TabStop = False
        Me.BtnNum5.Tag = "5"
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseThemes = True
        Me.BtnNum5.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(148, 18)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(43, 50)
        Me.BtnClear.TabIndex = 26
        Me.BtnClear.TabStop = False
        Me.BtnClear.Tag = "C"
        Me.BtnClear.Text = "C"
        Me.BtnClear.UseThemes = True
        Me.BtnClear.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(4, 71)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum4.TabIndex = 17
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = True
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'PnlConfig
        '
        Me.PnlConfig.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlConfig.Controls.Add(Me.PnlConfigData)
        Me.PnlConfig.Controls.Add(Me.PnlKeyboard)
        Me.PnlConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlConfig.Location = New System.Drawing.Point(0, 116)
        Me.PnlConfig.Name = "PnlConfig"
        Me.PnlConfig.Size = New System.Drawing.Size(511, 230)
        Me.PnlConfig.TabIndex = 14
        '
        'PnlConfigData
        '
        Me.PnlConfigData.Controls.Add(Me.TxtSaldo)
        Me.PnlConfigData.Controls.Add(Me.LblCaja)
        Me.PnlConfigData.Controls.Add(Me.TxtVendedor)
        Me.PnlConfigData.Controls.Add(Me.BtnCentroGest)
        Me.PnlConfigData.Controls.Add(Me.TxtCentroGest)
        Me.PnlConfigData.Controls.Add(Me.BtnVendedor)
        Me.PnlConfigData.Controls.Add(Me.NtbSaldoInicial)
        Me.PnlConfigData.Controls.Add(Me.TxtCaja)
        Me.PnlConfigData.Controls.Add(Me.LblCentroGestion)
        Me.PnlConfigData.Controls.Add(Me.LblSaldoInicial)
        Me.PnlConfigData.Controls.Add(Me.LblVendedor)
        Me.PnlConfigData.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlConfigData.Location = New System.Drawing.Point(0, 0)
        Me.PnlConfigData.Name = "PnlConfigData"
        Me.PnlConfigData.Size = New System.Drawing.Size(312, 228)
        Me.PnlConfigData.TabIndex = 15
        '
        'TxtSaldo
        '
        Me.TxtSaldo.Location = New System.Drawing.Point(13, 77)
        Me.TxtSaldo.Name = "TxtSaldo"
        Me.TxtSaldo.Size = New System.Drawing.Size(293, 20)
        Me.TxtSaldo.TabIndex = 14
        Me.TxtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSaldo.Visible = False
        '
        'PicLogo
        '
        Me.PicLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicLogo.Location = New System.Drawing.Point(0, 0)
        Me.PicLogo.Name = "PicLogo"
        Me.PicLogo.Size = New System.Drawing.Size(511, 116)
        Me.PicLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicLogo.TabIndex = 15
        Me.PicLogo.TabStop = False
        '
        'FrmSelCentroGest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(511, 346)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlConfig)
        Me.Controls.Add(Me.PicLogo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSelCentroGest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Iniciando Sesión..."
        Me.PnlKeyboard.ResumeLayout(False)
        Me.PnlConfig.ResumeLayout(False)
        Me.PnlConfigData.ResumeLayout(False)
        Me.PnlConfigData.PerformLayout()
        CType(Me.PicLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LblVendedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblCaja As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblSaldoInicial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ImgLstButtons As System.Windows.Forms.ImageList
    Friend WithEvents TxtCaja As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnCentroGest As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents NtbSaldoInicial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents BtnAceptarDatos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnComa As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents PnlConfig As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PicLogo As System.Windows.Forms.PictureBox
    Public WithEvents PnlKeyboard As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlConfigData As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TxtVendedor As System.Windows.Forms.TextBox
    Public WithEvents TxtCentroGest As System.Windows.Forms.TextBox
    Public WithEvents TxtSaldo As System.Windows.Forms.TextBox
    Public WithEvents BtnVendedor As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents btnSalirCGest As Cyrinex.Expertis.Engine.UI.Button
End Class
