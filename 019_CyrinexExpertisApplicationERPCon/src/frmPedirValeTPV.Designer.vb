Partial Class frmPedirValeTPV
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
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

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    Friend WithEvents FrmVales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents NtbImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ClbFechaCad As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCaducidad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblVale As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents PnlKeyboard As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlAceptar As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents BtnCancelar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents TxtInputData As System.Windows.Forms.TextBox
    Public WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum1 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum9 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnComa As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum0 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum8 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum7 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum3 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum2 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum6 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnNum5 As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnClear As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents TxtVale As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents BtnAceptarDatos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents NtbImporteVale As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblImporteVale As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents BtnNum4 As Cyrinex.Expertis.Engine.UI.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPedirValeTPV))
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.FrmVales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtVale = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.NtbImporte = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ClbFechaCad = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblObservaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblImporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCaducidad = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblVale = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlKeyboard = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptarDatos = New Cyrinex.Expertis.Engine.UI.Button
        Me.PnlAceptar = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCancelar = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtInputData = New System.Windows.Forms.TextBox
        Me.BtnClearE = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum1 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum9 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnComa = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum0 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum8 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum7 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum3 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum6 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum5 = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClear = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnNum4 = New Cyrinex.Expertis.Engine.UI.Button
        Me.NtbImporteVale = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblImporteVale = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmVales.SuspendLayout()
        Me.PnlKeyboard.SuspendLayout()
        Me.PnlAceptar.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "")
        Me.ImgList.Images.SetKeyName(2, "")
        '
        'FrmVales
        '
        Me.FrmVales.Controls.Add(Me.NtbImporteVale)
        Me.FrmVales.Controls.Add(Me.LblImporteVale)
        Me.FrmVales.Controls.Add(Me.TxtVale)
        Me.FrmVales.Controls.Add(Me.TxtObservaciones)
        Me.FrmVales.Controls.Add(Me.NtbImporte)
        Me.FrmVales.Controls.Add(Me.ClbFechaCad)
        Me.FrmVales.Controls.Add(Me.LblObservaciones)
        Me.FrmVales.Controls.Add(Me.LblImporte)
        Me.FrmVales.Controls.Add(Me.LblFechaCaducidad)
        Me.FrmVales.Controls.Add(Me.LblVale)
        Me.FrmVales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmVales.Location = New System.Drawing.Point(0, 0)
        Me.FrmVales.Name = "FrmVales"
        Me.FrmVales.Size = New System.Drawing.Size(289, 324)
        Me.FrmVales.TabIndex = 0
        Me.FrmVales.TabStop = False
        Me.FrmVales.Text = "Datos Vales"
        '
        'TxtVale
        '
        Me.TxtVale.DisabledBackColor = System.Drawing.Color.White
        Me.TxtVale.Location = New System.Drawing.Point(146, 26)
        Me.TxtVale.Name = "TxtVale"
        Me.TxtVale.Size = New System.Drawing.Size(120, 21)
        Me.TxtVale.TabIndex = 1
        '
        'TxtObservaciones
        '
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TxtObservaciones.Location = New System.Drawing.Point(3, 171)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(283, 150)
        Me.TxtObservaciones.TabIndex = 4
        '
        'NtbImporte
        '
        Me.NtbImporte.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporte.Location = New System.Drawing.Point(146, 126)
        Me.NtbImporte.Name = "NtbImporte"
        Me.NtbImporte.ReadOnly = True
        Me.NtbImporte.Size = New System.Drawing.Size(120, 21)
        Me.NtbImporte.TabIndex = 3
        '
        'ClbFechaCad
        '
        Me.ClbFechaCad.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCad.Location = New System.Drawing.Point(146, 88)
        Me.ClbFechaCad.Name = "ClbFechaCad"
        Me.ClbFechaCad.ReadOnly = True
        Me.ClbFechaCad.ShowDropDown = False
        Me.ClbFechaCad.Size = New System.Drawing.Size(120, 21)
        Me.ClbFechaCad.TabIndex = 2
        '
        'LblObservaciones
        '
        Me.LblObservaciones.Location = New System.Drawing.Point(12, 152)
        Me.LblObservaciones.Name = "LblObservaciones"
        Me.LblObservaciones.Size = New System.Drawing.Size(91, 13)
        Me.LblObservaciones.TabIndex = 11
        Me.LblObservaciones.Text = "Observaciones"
        Me.LblObservaciones.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblImporte
        '
        Me.LblImporte.Location = New System.Drawing.Point(12, 126)
        Me.LblImporte.Name = "LblImporte"
        Me.LblImporte.Size = New System.Drawing.Size(53, 13)
        Me.LblImporte.TabIndex = 8
        Me.LblImporte.Text = "Importe"
        Me.LblImporte.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaCaducidad
        '
        Me.LblFechaCaducidad.Location = New System.Drawing.Point(12, 88)
        Me.LblFechaCaducidad.Name = "LblFechaCaducidad"
        Me.LblFechaCaducidad.Size = New System.Drawing.Size(104, 13)
        Me.LblFechaCaducidad.TabIndex = 6
        Me.LblFechaCaducidad.Text = "Fecha Caducidad"
        Me.LblFechaCaducidad.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblVale
        '
        Me.LblVale.Location = New System.Drawing.Point(12, 34)
        Me.LblVale.Name = "LblVale"
        Me.LblVale.Size = New System.Drawing.Size(32, 13)
        Me.LblVale.TabIndex = 5
        Me.LblVale.Text = "Vale"
        Me.LblVale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PnlKeyboard
        '
        Me.PnlKeyboard.Controls.Add(Me.BtnAceptarDatos)
        Me.PnlKeyboard.Controls.Add(Me.PnlAceptar)
        Me.PnlKeyboard.Controls.Add(Me.TxtInputData)
        Me.PnlKeyboard.Controls.Add(Me.BtnClearE)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum1)
        Me.PnlKeyboard.Controls.Add(Me.BtnNum9)
        Me.PnlKeyboard.Controls.Add(Me.BtnComa)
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
        Me.PnlKeyboard.Location = New System.Drawing.Point(289, 0)
        Me.PnlKeyboard.Name = "PnlKeyboard"
        Me.PnlKeyboard.Size = New System.Drawing.Size(217, 324)
        Me.PnlKeyboard.TabIndex = 7
        '
        'BtnAceptarDatos
        '
        Me.BtnAceptarDatos.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptarDatos.Icon = CType(resources.GetObject("BtnAceptarDatos.Icon"), System.Drawing.Icon)
        Me.BtnAceptarDatos.Location = New System.Drawing.Point(120, 209)
        Me.BtnAceptarDatos.Name = "BtnAceptarDatos"
        Me.BtnAceptarDatos.Size = New System.Drawing.Size(43, 50)
        Me.BtnAceptarDatos.TabIndex = 44
        Me.BtnAceptarDatos.TabStop = False
        Me.BtnAceptarDatos.Tag = "ACEPTARDATOS"
        Me.BtnAceptarDatos.UseThemes = True
        Me.BtnAceptarDatos.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'PnlAceptar
        '
        Me.PnlAceptar.Controls.Add(Me.BtnCancelar)
        Me.PnlAceptar.Controls.Add(Me.BtnAceptar)
        Me.PnlAceptar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlAceptar.Location = New System.Drawing.Point(0, 266)
        Me.PnlAceptar.Name = "PnlAceptar"
        Me.PnlAceptar.Size = New System.Drawing.Size(217, 58)
        Me.PnlAceptar.TabIndex = 31
        '
        'BtnCancelar
        '
        Me.BtnCancelar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCancelar.ImageIndex = 1
        Me.BtnCancelar.ImageList = Me.ImgList
        Me.BtnCancelar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnCancelar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnCancelar.Location = New System.Drawing.Point(117, 3)
        Me.BtnCancelar.Name = "BtnCancelar"
        Me.BtnCancelar.Size = New System.Drawing.Size(97, 52)
        Me.BtnCancelar.TabIndex = 12
        Me.BtnCancelar.Text = "Cancelar"
        Me.BtnCancelar.ToolTipText = "F12"
        Me.BtnCancelar.UseThemes = True
        Me.BtnCancelar.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnAceptar
        '
        Me.BtnAceptar.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnAceptar.ImageIndex = 0
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.ImageSize = New System.Drawing.Size(25, 25)
        Me.BtnAceptar.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnAceptar.Location = New System.Drawing.Point(7, 3)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(101, 52)
        Me.BtnAceptar.TabIndex = 11
        Me.BtnAceptar.Tag = "ACEPTAR"
        Me.BtnAceptar.Text = "Aceptar"
        Me.BtnAceptar.ToolTipText = "F11"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'TxtInputData
        '
        Me.TxtInputData.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInputData.Location = New System.Drawing.Point(7, 6)
        Me.TxtInputData.Name = "TxtInputData"
        Me.TxtInputData.ReadOnly = True
        Me.TxtInputData.Size = New System.Drawing.Size(207, 30)
        Me.TxtInputData.TabIndex = 30
        Me.TxtInputData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnClearE
        '
        Me.BtnClearE.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearE.Location = New System.Drawing.Point(168, 96)
        Me.BtnClearE.Name = "BtnClearE"
        Me.BtnClearE.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum1.Location = New System.Drawing.Point(7, 152)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum9.Location = New System.Drawing.Point(117, 39)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum9.TabIndex = 22
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = True
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnComa
        '
        Me.BtnComa.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnComa.Location = New System.Drawing.Point(62, 208)
        Me.BtnComa.Name = "BtnComa"
        Me.BtnComa.Size = New System.Drawing.Size(46, 51)
        Me.BtnComa.TabIndex = 24
        Me.BtnComa.TabStop = False
        Me.BtnComa.Tag = ","
        Me.BtnComa.Text = ","
        Me.BtnComa.UseThemes = True
        Me.BtnComa.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(7, 209)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum8.Location = New System.Drawing.Point(62, 39)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum7.Location = New System.Drawing.Point(7, 39)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum3.Location = New System.Drawing.Point(117, 152)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum2.Location = New System.Drawing.Point(62, 152)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum6.Location = New System.Drawing.Point(117, 96)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum5.Location = New System.Drawing.Point(62, 96)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnClear.Location = New System.Drawing.Point(168, 39)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(46, 51)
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
        Me.BtnNum4.Location = New System.Drawing.Point(7, 96)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(46, 51)
        Me.BtnNum4.TabIndex = 17
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = True
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.VS2005
        '
        'NtbImporteVale
        '
        Me.NtbImporteVale.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteVale.Location = New System.Drawing.Point(146, 58)
        Me.NtbImporteVale.Name = "NtbImporteVale"
        Me.NtbImporteVale.ReadOnly = True
        Me.NtbImporteVale.Size = New System.Drawing.Size(120, 21)
        Me.NtbImporteVale.TabIndex = 12
        '
        'LblImporteVale
        '
        Me.LblImporteVale.Location = New System.Drawing.Point(12, 58)
        Me.LblImporteVale.Name = "LblImporteVale"
        Me.LblImporteVale.Size = New System.Drawing.Size(82, 13)
        Me.LblImporteVale.TabIndex = 13
        Me.LblImporteVale.Text = "Importe Vale"
        Me.LblImporteVale.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPedirValeTPV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(506, 324)
        Me.ControlBox = False
        Me.Controls.Add(Me.FrmVales)
        Me.Controls.Add(Me.PnlKeyboard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPedirValeTPV"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pedir Tarjeta / Vale"
        Me.FrmVales.ResumeLayout(False)
        Me.FrmVales.PerformLayout()
        Me.PnlKeyboard.ResumeLayout(False)
        Me.PnlKeyboard.PerformLayout()
        Me.PnlAceptar.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
