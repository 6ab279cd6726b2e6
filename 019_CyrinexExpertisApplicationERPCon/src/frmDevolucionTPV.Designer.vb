<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDevolucionTPV
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso Not (components Is Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GrdArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDevolucionTPV))
        GrdArticulos_DesignTimeLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrmTicket = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtTicket = New System.Windows.Forms.TextBox
        Me.BtnTicket = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImgList = New System.Windows.Forms.ImageList(Me.components)
        Me.TxtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ChkDevolCompleta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmArticulos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlDevol = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlNumPad = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnAceptar = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtInputData = New System.Windows.Forms.TextBox
        Me.BtnAceptarDatos = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnClearE = New Cyrinex.Expertis.Engine.UI.Button
        Me.BtnSalir = New Cyrinex.Expertis.Engine.UI.Button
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
        Me.PnlDevolAnul = New Cyrinex.Expertis.Engine.UI.Panel
        Me.PnlOpciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FrmTicket.SuspendLayout()
        Me.FrmArticulos.SuspendLayout()
        CType(Me.GrdArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlDevol.suspendlayout()
        Me.PnlNumPad.suspendlayout()
        Me.PnlDevolAnul.suspendlayout()
        Me.PnlOpciones.suspendlayout()
        Me.SuspendLayout()
        '
        'FrmTicket
        '
        Me.FrmTicket.Controls.Add(Me.TxtTicket)
        Me.FrmTicket.Controls.Add(Me.BtnTicket)
        Me.FrmTicket.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmTicket.Location = New System.Drawing.Point(0, 0)
        Me.FrmTicket.Name = "FrmTicket"
        Me.FrmTicket.Size = New System.Drawing.Size(501, 65)
        Me.FrmTicket.TabIndex = 0
        Me.FrmTicket.TabStop = False
        '
        'TxtTicket
        '
        Me.TxtTicket.AccessibleDescription = "F1"
        Me.TxtTicket.Font = New System.Drawing.Font("Verdana", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTicket.Location = New System.Drawing.Point(10, 23)
        Me.TxtTicket.Name = "TxtTicket"
        Me.TxtTicket.Size = New System.Drawing.Size(439, 33)
        Me.TxtTicket.TabIndex = 0
        Me.TxtTicket.Tag = "112"
        '
        'BtnTicket
        '
        Me.BtnTicket.ImageKey = "find_again.ico"
        Me.BtnTicket.ImageList = Me.ImgList
        Me.BtnTicket.ImageSize = New System.Drawing.Size(30, 30)
        Me.BtnTicket.Location = New System.Drawing.Point(450, 23)
        Me.BtnTicket.Name = "BtnTicket"
        Me.BtnTicket.Size = New System.Drawing.Size(45, 34)
        Me.BtnTicket.TabIndex = 2
        Me.BtnTicket.Tag = "113"
        Me.BtnTicket.ToolTipText = "F2"
        Me.BtnTicket.UseThemes = True
        Me.BtnTicket.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'ImgList
        '
        Me.ImgList.ImageStream = CType(resources.GetObject("ImgList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgList.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgList.Images.SetKeyName(0, "")
        Me.ImgList.Images.SetKeyName(1, "find_again.ico")
        Me.ImgList.Images.SetKeyName(2, "document_out.ico")
        Me.ImgList.Images.SetKeyName(3, "checks.ico")
        '
        'TxtObservaciones
        '
        Me.TxtObservaciones.AcceptsReturn = True
        Me.TxtObservaciones.AcceptsTab = True
        Me.TxtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.TxtObservaciones.Location = New System.Drawing.Point(3, 32)
        Me.TxtObservaciones.Multiline = True
        Me.TxtObservaciones.Name = "TxtObservaciones"
        Me.TxtObservaciones.Size = New System.Drawing.Size(188, 48)
        Me.TxtObservaciones.TabIndex = 4
        Me.TxtObservaciones.Visible = False
        '
        'ChkDevolCompleta
        '
        Me.ChkDevolCompleta.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkDevolCompleta.Location = New System.Drawing.Point(3, 3)
        Me.ChkDevolCompleta.Name = "ChkDevolCompleta"
        Me.ChkDevolCompleta.Size = New System.Drawing.Size(104, 23)
        Me.ChkDevolCompleta.TabIndex = 3
        Me.ChkDevolCompleta.Text = "Completa"
        '
        'FrmArticulos
        '
        Me.FrmArticulos.Controls.Add(Me.GrdArticulos)
        Me.FrmArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmArticulos.Location = New System.Drawing.Point(0, 65)
        Me.FrmArticulos.Name = "FrmArticulos"
        Me.FrmArticulos.Size = New System.Drawing.Size(501, 318)
        Me.FrmArticulos.TabIndex = 2
        Me.FrmArticulos.TabStop = False
        Me.FrmArticulos.Text = "Artículos"
        '
        'GrdArticulos
        '
        Me.GrdArticulos.AccessibleDescription = "F3"
        Me.GrdArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdArticulos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdArticulos.AlternatingColors = True
        GrdArticulos_DesignTimeLayout.LayoutString = resources.GetString("GrdArticulos_DesignTimeLayout.LayoutString")
        Me.GrdArticulos.DesignTimeLayout = GrdArticulos_DesignTimeLayout
        Me.GrdArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.GrdArticulos.EntityName = Nothing
        Me.GrdArticulos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdArticulos.KeyField = "IDLineaAlbaran"
        Me.GrdArticulos.Location = New System.Drawing.Point(3, 17)
        Me.GrdArticulos.Name = "GrdArticulos"
        Me.GrdArticulos.PrimaryDataFields = Nothing
        Me.GrdArticulos.SecondaryDataFields = Nothing
        Me.GrdArticulos.Size = New System.Drawing.Size(495, 298)
        Me.GrdArticulos.TabIndex = 3
        Me.GrdArticulos.Tag = "114"
        Me.GrdArticulos.ViewName = Nothing
        '
        'PnlDevol
        '
        Me.PnlDevol.Controls.Add(Me.FrmArticulos)
        Me.PnlDevol.Controls.Add(Me.FrmTicket)
        Me.PnlDevol.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDevol.Location = New System.Drawing.Point(0, 0)
        Me.PnlDevol.Name = "PnlDevol"
        Me.PnlDevol.Size = New System.Drawing.Size(501, 383)
        Me.PnlDevol.TabIndex = 3
        '
        'PnlNumPad
        '
        Me.PnlNumPad.Controls.Add(Me.BtnAceptar)
        Me.PnlNumPad.Controls.Add(Me.TxtInputData)
        Me.PnlNumPad.Controls.Add(Me.BtnAceptarDatos)
        Me.PnlNumPad.Controls.Add(Me.BtnClearE)
        Me.PnlNumPad.Controls.Add(Me.BtnSalir)
        Me.PnlNumPad.Controls.Add(Me.BtnNum1)
        Me.PnlNumPad.Controls.Add(Me.BtnNum9)
        Me.PnlNumPad.Controls.Add(Me.BtnNum0)
        Me.PnlNumPad.Controls.Add(Me.BtnNum8)
        Me.PnlNumPad.Controls.Add(Me.BtnNum7)
        Me.PnlNumPad.Controls.Add(Me.BtnNum3)
        Me.PnlNumPad.Controls.Add(Me.BtnNum2)
        Me.PnlNumPad.Controls.Add(Me.BtnNum6)
        Me.PnlNumPad.Controls.Add(Me.BtnNum5)
        Me.PnlNumPad.Controls.Add(Me.BtnClear)
        Me.PnlNumPad.Controls.Add(Me.BtnNum4)
        Me.PnlNumPad.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlNumPad.Location = New System.Drawing.Point(0, 134)
        Me.PnlNumPad.Name = "PnlNumPad"
        Me.PnlNumPad.Size = New System.Drawing.Size(200, 249)
        Me.PnlNumPad.TabIndex = 12
        '
        'BtnAceptar
        '
        Me.BtnAceptar.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptar.ImageKey = "checks.ico"
        Me.BtnAceptar.ImageList = Me.ImgList
        Me.BtnAceptar.Location = New System.Drawing.Point(102, 195)
        Me.BtnAceptar.Name = "BtnAceptar"
        Me.BtnAceptar.Size = New System.Drawing.Size(43, 50)
        Me.BtnAceptar.TabIndex = 45
        Me.BtnAceptar.TabStop = False
        Me.BtnAceptar.Tag = "ACEPTAR"
        Me.BtnAceptar.UseThemes = True
        Me.BtnAceptar.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'TxtInputData
        '
        Me.TxtInputData.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtInputData.Location = New System.Drawing.Point(6, 3)
        Me.TxtInputData.Name = "TxtInputData"
        Me.TxtInputData.ReadOnly = True
        Me.TxtInputData.Size = New System.Drawing.Size(187, 30)
        Me.TxtInputData.TabIndex = 44
        Me.TxtInputData.TabStop = False
        Me.TxtInputData.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnAceptarDatos
        '
        Me.BtnAceptarDatos.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAceptarDatos.Icon = CType(resources.GetObject("BtnAceptarDatos.Icon"), System.Drawing.Icon)
        Me.BtnAceptarDatos.Location = New System.Drawing.Point(54, 195)
        Me.BtnAceptarDatos.Name = "BtnAceptarDatos"
        Me.BtnAceptarDatos.Size = New System.Drawing.Size(43, 50)
        Me.BtnAceptarDatos.TabIndex = 43
        Me.BtnAceptarDatos.TabStop = False
        Me.BtnAceptarDatos.Tag = "ACEPTARDATOS"
        Me.BtnAceptarDatos.UseThemes = True
        Me.BtnAceptarDatos.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnClearE
        '
        Me.BtnClearE.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClearE.Location = New System.Drawing.Point(150, 92)
        Me.BtnClearE.Name = "BtnClearE"
        Me.BtnClearE.Size = New System.Drawing.Size(43, 50)
        Me.BtnClearE.TabIndex = 42
        Me.BtnClearE.TabStop = False
        Me.BtnClearE.Tag = "CE"
        Me.BtnClearE.Text = "CE"
        Me.BtnClearE.UseThemes = True
        Me.BtnClearE.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnSalir
        '
        Me.BtnSalir.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        Me.BtnSalir.ImageIndex = 2
        Me.BtnSalir.ImageList = Me.ImgList
        Me.BtnSalir.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnSalir.Location = New System.Drawing.Point(150, 195)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(43, 50)
        Me.BtnSalir.TabIndex = 10
        Me.BtnSalir.TabStop = False
        Me.BtnSalir.Tag = "123"
        Me.BtnSalir.ToolTipText = "F12"
        Me.BtnSalir.UseThemes = True
        Me.BtnSalir.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum1
        '
        Me.BtnNum1.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum1.Location = New System.Drawing.Point(6, 144)
        Me.BtnNum1.Name = "BtnNum1"
        Me.BtnNum1.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum1.TabIndex = 31
        Me.BtnNum1.TabStop = False
        Me.BtnNum1.Tag = "1"
        Me.BtnNum1.Text = "1"
        Me.BtnNum1.UseThemes = True
        Me.BtnNum1.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum9
        '
        Me.BtnNum9.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum9.Location = New System.Drawing.Point(102, 39)
        Me.BtnNum9.Name = "BtnNum9"
        Me.BtnNum9.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum9.TabIndex = 39
        Me.BtnNum9.TabStop = False
        Me.BtnNum9.Tag = "9"
        Me.BtnNum9.Text = "9"
        Me.BtnNum9.UseThemes = True
        Me.BtnNum9.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum0
        '
        Me.BtnNum0.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum0.Location = New System.Drawing.Point(6, 195)
        Me.BtnNum0.Name = "BtnNum0"
        Me.BtnNum0.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum0.TabIndex = 40
        Me.BtnNum0.TabStop = False
        Me.BtnNum0.Tag = "0"
        Me.BtnNum0.Text = "0"
        Me.BtnNum0.UseThemes = True
        Me.BtnNum0.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum8
        '
        Me.BtnNum8.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum8.Location = New System.Drawing.Point(54, 39)
        Me.BtnNum8.Name = "BtnNum8"
        Me.BtnNum8.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum8.TabIndex = 38
        Me.BtnNum8.TabStop = False
        Me.BtnNum8.Tag = "8"
        Me.BtnNum8.Text = "8"
        Me.BtnNum8.UseThemes = True
        Me.BtnNum8.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum7
        '
        Me.BtnNum7.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum7.Location = New System.Drawing.Point(6, 39)
        Me.BtnNum7.Name = "BtnNum7"
        Me.BtnNum7.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum7.TabIndex = 37
        Me.BtnNum7.TabStop = False
        Me.BtnNum7.Tag = "7"
        Me.BtnNum7.Text = "7"
        Me.BtnNum7.UseThemes = True
        Me.BtnNum7.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum3
        '
        Me.BtnNum3.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum3.Location = New System.Drawing.Point(102, 144)
        Me.BtnNum3.Name = "BtnNum3"
        Me.BtnNum3.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum3.TabIndex = 33
        Me.BtnNum3.TabStop = False
        Me.BtnNum3.Tag = "3"
        Me.BtnNum3.Text = "3"
        Me.BtnNum3.UseThemes = True
        Me.BtnNum3.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum2
        '
        Me.BtnNum2.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum2.Location = New System.Drawing.Point(54, 144)
        Me.BtnNum2.Name = "BtnNum2"
        Me.BtnNum2.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum2.TabIndex = 32
        Me.BtnNum2.TabStop = False
        Me.BtnNum2.Tag = "2"
        Me.BtnNum2.Text = "2"
        Me.BtnNum2.UseThemes = True
        Me.BtnNum2.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum6
        '
        Me.BtnNum6.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum6.Location = New System.Drawing.Point(102, 92)
        Me.BtnNum6.Name = "BtnNum6"
        Me.BtnNum6.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum6.TabIndex = 36
        Me.BtnNum6.TabStop = False
        Me.BtnNum6.Tag = "6"
        Me.BtnNum6.Text = "6"
        Me.BtnNum6.UseThemes = True
        Me.BtnNum6.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum5
        '
        Me.BtnNum5.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum5.Location = New System.Drawing.Point(54, 92)
        Me.BtnNum5.Name = "BtnNum5"
        Me.BtnNum5.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum5.TabIndex = 35
        Me.BtnNum5.TabStop = False
        Me.BtnNum5.Tag = "5"
        Me.BtnNum5.Text = "5"
        Me.BtnNum5.UseThemes = True
        Me.BtnNum5.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnClear
        '
        Me.BtnClear.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClear.Location = New System.Drawing.Point(150, 39)
        Me.BtnClear.Name = "BtnClear"
        Me.BtnClear.Size = New System.Drawing.Size(43, 50)
        Me.BtnClear.TabIndex = 41
        Me.BtnClear.TabStop = False
        Me.BtnClear.Tag = "C"
        Me.BtnClear.Text = "C"
        Me.BtnClear.UseThemes = True
        Me.BtnClear.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'BtnNum4
        '
        Me.BtnNum4.Font = New System.Drawing.Font("Verdana", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnNum4.Location = New System.Drawing.Point(6, 92)
        Me.BtnNum4.Name = "BtnNum4"
        Me.BtnNum4.Size = New System.Drawing.Size(43, 50)
        Me.BtnNum4.TabIndex = 34
        Me.BtnNum4.TabStop = False
        Me.BtnNum4.Tag = "4"
        Me.BtnNum4.Text = "4"
        Me.BtnNum4.UseThemes = True
        Me.BtnNum4.VisualStyle = Janus.Windows.UI.VisualStyle.Office2007
        '
        'PnlDevolAnul
        '
        Me.PnlDevolAnul.Controls.Add(Me.ChkDevolCompleta)
        Me.PnlDevolAnul.Controls.Add(Me.TxtObservaciones)
        Me.PnlDevolAnul.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlDevolAnul.Location = New System.Drawing.Point(0, 0)
        Me.PnlDevolAnul.Name = "PnlDevolAnul"
        Me.PnlDevolAnul.Size = New System.Drawing.Size(200, 134)
        Me.PnlDevolAnul.TabIndex = 46
        '
        'PnlOpciones
        '
        Me.PnlOpciones.Controls.Add(Me.PnlDevolAnul)
        Me.PnlOpciones.Controls.Add(Me.PnlNumPad)
        Me.PnlOpciones.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlOpciones.Location = New System.Drawing.Point(501, 0)
        Me.PnlOpciones.Name = "PnlOpciones"
        Me.PnlOpciones.Size = New System.Drawing.Size(200, 383)
        Me.PnlOpciones.TabIndex = 47
        '
        'frmDevolucionTPV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(701, 383)
        Me.ControlBox = False
        Me.Controls.Add(Me.PnlDevol)
        Me.Controls.Add(Me.PnlOpciones)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDevolucionTPV"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Devolución"
        Me.FrmTicket.ResumeLayout(False)
        Me.FrmTicket.PerformLayout()
        Me.FrmArticulos.ResumeLayout(False)
        CType(Me.GrdArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlDevol.ResumeLayout(False)
        Me.PnlNumPad.ResumeLayout(False)
        Me.PnlNumPad.PerformLayout()
        Me.PnlDevolAnul.ResumeLayout(False)
        Me.PnlDevolAnul.PerformLayout()
        Me.PnlOpciones.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents FrmTicket As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmArticulos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GrdArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TxtTicket As System.Windows.Forms.TextBox
    Public WithEvents BtnTicket As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents ImgList As System.Windows.Forms.ImageList
    Friend WithEvents PnlDevol As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents BtnAceptarDatos As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnClearE As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents BtnSalir As Cyrinex.Expertis.Engine.UI.Button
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
    Public WithEvents TxtInputData As System.Windows.Forms.TextBox
    Public WithEvents PnlNumPad As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents BtnAceptar As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ChkDevolCompleta As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents PnlOpciones As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlDevolAnul As Cyrinex.Expertis.Engine.UI.Panel

End Class
