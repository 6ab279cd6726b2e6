<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgVinoAnalisis
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then _
            If Not (components Is Nothing) Then _
                components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim grdVariables_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim grdVariables_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgVinoAnalisis))
        Me.pnlleftPanel = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraObservaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtObservaciones = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlAnalisis = New Cyrinex.Expertis.Engine.UI.Panel
        Me.clbFechaVino = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvFactura = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFactura = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDDeposito = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbVinoSelection = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLote = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodigoFoss = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ctbVinoAnalisis = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.ulEstadoVino = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescDeposito = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.txtArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.clbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodigoFoss = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.FraVariables = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblInfo = New System.Windows.Forms.Label
        Me.grdVariables = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel4 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulAnalisis = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlleftPanel.SuspendLayout()
        Me.FraObservaciones.SuspendLayout()
        Me.pnlAnalisis.SuspendLayout()
        Me.FraVariables.SuspendLayout()
        CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FraVariables)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.pnlleftPanel)
        Me.MainPanel.Size = New System.Drawing.Size(869, 436)
        '
        'pnlleftPanel
        '
        Me.pnlleftPanel.Controls.Add(Me.FraObservaciones)
        Me.pnlleftPanel.Controls.Add(Me.pnlAnalisis)
        Me.pnlleftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlleftPanel.Location = New System.Drawing.Point(0, 0)
        Me.pnlleftPanel.Name = "pnlleftPanel"
        Me.pnlleftPanel.Size = New System.Drawing.Size(438, 436)
        Me.pnlleftPanel.TabIndex = 0
        '
        'FraObservaciones
        '
        Me.FraObservaciones.Controls.Add(Me.txtObservaciones)
        Me.FraObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraObservaciones.Location = New System.Drawing.Point(0, 237)
        Me.FraObservaciones.Name = "FraObservaciones"
        Me.FraObservaciones.Size = New System.Drawing.Size(438, 199)
        Me.FraObservaciones.TabIndex = 7
        Me.FraObservaciones.TabStop = False
        Me.FraObservaciones.Text = "Observaciones"
        '
        'txtObservaciones
        '
        Me.TryDataBinding(Me.txtObservaciones, New System.Windows.Forms.Binding("Text", Me, "Observaciones", True))
        Me.txtObservaciones.DisabledBackColor = System.Drawing.Color.White
        Me.txtObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtObservaciones.Location = New System.Drawing.Point(3, 17)
        Me.txtObservaciones.Multiline = True
        Me.txtObservaciones.Name = "txtObservaciones"
        Me.txtObservaciones.Size = New System.Drawing.Size(432, 179)
        Me.txtObservaciones.TabIndex = 8
        '
        'pnlAnalisis
        '
        Me.pnlAnalisis.Controls.Add(Me.clbFechaVino)
        Me.pnlAnalisis.Controls.Add(Me.AdvFactura)
        Me.pnlAnalisis.Controls.Add(Me.LblFactura)
        Me.pnlAnalisis.Controls.Add(Me.txtIDDeposito)
        Me.pnlAnalisis.Controls.Add(Me.cmbVinoSelection)
        Me.pnlAnalisis.Controls.Add(Me.txtLote)
        Me.pnlAnalisis.Controls.Add(Me.lblLote)
        Me.pnlAnalisis.Controls.Add(Me.txtCodigoFoss)
        Me.pnlAnalisis.Controls.Add(Me.Label7)
        Me.pnlAnalisis.Controls.Add(Me.ctbVinoAnalisis)
        Me.pnlAnalisis.Controls.Add(Me.ulEstadoVino)
        Me.pnlAnalisis.Controls.Add(Me.Label6)
        Me.pnlAnalisis.Controls.Add(Me.ulDescArticulo)
        Me.pnlAnalisis.Controls.Add(Me.ulDescDeposito)
        Me.pnlAnalisis.Controls.Add(Me.txtArticulo)
        Me.pnlAnalisis.Controls.Add(Me.clbFecha)
        Me.pnlAnalisis.Controls.Add(Me.Label4)
        Me.pnlAnalisis.Controls.Add(Me.lblArticulo)
        Me.pnlAnalisis.Controls.Add(Me.Label2)
        Me.pnlAnalisis.Controls.Add(Me.Label1)
        Me.pnlAnalisis.Controls.Add(Me.lblCodigoFoss)
        Me.pnlAnalisis.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlAnalisis.Location = New System.Drawing.Point(0, 0)
        Me.pnlAnalisis.Name = "pnlAnalisis"
        Me.pnlAnalisis.Size = New System.Drawing.Size(438, 237)
        Me.pnlAnalisis.TabIndex = 0
        '
        'clbFechaVino
        '
        Me.TryDataBinding(Me.clbFechaVino, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino", True))
        Me.clbFechaVino.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Short
        Me.clbFechaVino.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaVino.Enabled = False
        Me.clbFechaVino.Location = New System.Drawing.Point(100, 181)
        Me.clbFechaVino.Name = "clbFechaVino"
        Me.clbFechaVino.Size = New System.Drawing.Size(139, 21)
        Me.clbFechaVino.TabIndex = 22
        '
        'AdvFactura
        '
        Me.TryDataBinding(Me.AdvFactura, New System.Windows.Forms.Binding("Value", Me, "IDFactura", True))
        Me.AdvFactura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFactura.DisplayField = "NFactura"
        Me.AdvFactura.EntityName = "FacturaVentaCabecera"
        Me.AdvFactura.Location = New System.Drawing.Point(100, 209)
        Me.AdvFactura.Name = "AdvFactura"
        Me.AdvFactura.PrimaryDataFields = "IDFactura"
        Me.AdvFactura.SecondaryDataFields = "IDFactura"
        Me.AdvFactura.Size = New System.Drawing.Size(139, 23)
        Me.AdvFactura.TabIndex = 7
        '
        'LblFactura
        '
        Me.LblFactura.Location = New System.Drawing.Point(6, 214)
        Me.LblFactura.Name = "LblFactura"
        Me.LblFactura.Size = New System.Drawing.Size(48, 13)
        Me.LblFactura.TabIndex = 21
        Me.LblFactura.Text = "Factura"
        '
        'txtIDDeposito
        '
        Me.TryDataBinding(Me.txtIDDeposito, New System.Windows.Forms.Binding("Text", Me, "IDDeposito", True))
        Me.txtIDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDDeposito.Enabled = False
        Me.txtIDDeposito.Location = New System.Drawing.Point(100, 79)
        Me.txtIDDeposito.Name = "txtIDDeposito"
        Me.txtIDDeposito.Size = New System.Drawing.Size(139, 21)
        Me.txtIDDeposito.TabIndex = 20
        '
        'cmbVinoSelection
        '
        Me.cmbVinoSelection.ImageIndex = 0
        Me.cmbVinoSelection.ImageList = Me.ImageList1
        Me.cmbVinoSelection.Location = New System.Drawing.Point(245, 55)
        Me.cmbVinoSelection.Name = "cmbVinoSelection"
        Me.cmbVinoSelection.Size = New System.Drawing.Size(21, 21)
        Me.cmbVinoSelection.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "folder_view.ico")
        '
        'txtLote
        '
        Me.TryDataBinding(Me.txtLote, New System.Windows.Forms.Binding("Text", Me, "Lote", True))
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Enabled = False
        Me.txtLote.Location = New System.Drawing.Point(100, 129)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.ReadOnly = True
        Me.txtLote.Size = New System.Drawing.Size(139, 21)
        Me.txtLote.TabIndex = 6
        '
        'lblLote
        '
        Me.lblLote.Location = New System.Drawing.Point(6, 129)
        Me.lblLote.Name = "lblLote"
        Me.lblLote.Size = New System.Drawing.Size(31, 13)
        Me.lblLote.TabIndex = 19
        Me.lblLote.Text = "Lote"
        '
        'txtCodigoFoss
        '
        Me.TryDataBinding(Me.txtCodigoFoss, New System.Windows.Forms.Binding("Text", Me, "CodigoFoss", True))
        Me.txtCodigoFoss.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodigoFoss.Location = New System.Drawing.Point(100, 31)
        Me.txtCodigoFoss.Name = "txtCodigoFoss"
        Me.txtCodigoFoss.Size = New System.Drawing.Size(139, 21)
        Me.txtCodigoFoss.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Análisis"
        '
        'ctbVinoAnalisis
        '
        Me.TryDataBinding(Me.ctbVinoAnalisis, New System.Windows.Forms.Binding("Text", Me, "NVinoAnalisis", True))
        Me.ctbVinoAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.ctbVinoAnalisis.Location = New System.Drawing.Point(100, 5)
        Me.ctbVinoAnalisis.Name = "ctbVinoAnalisis"
        Me.ctbVinoAnalisis.Size = New System.Drawing.Size(139, 23)
        Me.ctbVinoAnalisis.TabIndex = 0
        '
        'ulEstadoVino
        '
        Me.TryDataBinding(Me.ulEstadoVino, New System.Windows.Forms.Binding("Text", Me, "DescEstadoVino", True))
        Me.ulEstadoVino.Location = New System.Drawing.Point(101, 154)
        Me.ulEstadoVino.Name = "ulEstadoVino"
        Me.ulEstadoVino.Size = New System.Drawing.Size(331, 21)
        Me.ulEstadoVino.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 154)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Estado"
        '
        'ulDescArticulo
        '
        Me.TryDataBinding(Me.ulDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.ulDescArticulo.Location = New System.Drawing.Point(245, 104)
        Me.ulDescArticulo.Name = "ulDescArticulo"
        Me.ulDescArticulo.Size = New System.Drawing.Size(187, 21)
        Me.ulDescArticulo.TabIndex = 10
        '
        'ulDescDeposito
        '
        Me.TryDataBinding(Me.ulDescDeposito, New System.Windows.Forms.Binding("Text", Me, "DescDeposito", True))
        Me.ulDescDeposito.Location = New System.Drawing.Point(245, 79)
        Me.ulDescDeposito.Name = "ulDescDeposito"
        Me.ulDescDeposito.Size = New System.Drawing.Size(187, 23)
        Me.ulDescDeposito.TabIndex = 9
        '
        'txtArticulo
        '
        Me.TryDataBinding(Me.txtArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.txtArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.txtArticulo.Enabled = False
        Me.txtArticulo.Location = New System.Drawing.Point(100, 104)
        Me.txtArticulo.Name = "txtArticulo"
        Me.txtArticulo.ReadOnly = True
        Me.txtArticulo.Size = New System.Drawing.Size(139, 21)
        Me.txtArticulo.TabIndex = 5
        '
        'clbFecha
        '
        Me.TryDataBinding(Me.clbFecha, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.clbFecha.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Short
        Me.clbFecha.DisabledBackColor = System.Drawing.Color.White
        Me.clbFecha.Location = New System.Drawing.Point(100, 55)
        Me.clbFecha.Name = "clbFecha"
        Me.clbFecha.Size = New System.Drawing.Size(139, 21)
        Me.clbFecha.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 181)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Fecha Vino"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(6, 104)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 2
        Me.lblArticulo.Text = "Artículo"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Depósito"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Fecha Análisis"
        '
        'lblCodigoFoss
        '
        Me.lblCodigoFoss.Location = New System.Drawing.Point(6, 31)
        Me.lblCodigoFoss.Name = "lblCodigoFoss"
        Me.lblCodigoFoss.Size = New System.Drawing.Size(72, 13)
        Me.lblCodigoFoss.TabIndex = 17
        Me.lblCodigoFoss.Text = "CodigoFoss"
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(438, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 436)
        Me.Splitter1.TabIndex = 10
        Me.Splitter1.TabStop = False
        '
        'FraVariables
        '
        Me.FraVariables.Controls.Add(Me.lblInfo)
        Me.FraVariables.Controls.Add(Me.grdVariables)
        Me.FraVariables.Controls.Add(Me.Panel4)
        Me.FraVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraVariables.Location = New System.Drawing.Point(443, 0)
        Me.FraVariables.Name = "FraVariables"
        Me.FraVariables.Size = New System.Drawing.Size(426, 436)
        Me.FraVariables.TabIndex = 9
        Me.FraVariables.TabStop = False
        Me.FraVariables.Text = "Variables"
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.SystemColors.Info
        Me.lblInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo.Location = New System.Drawing.Point(228, 181)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(165, 73)
        Me.lblInfo.TabIndex = 9
        Me.lblInfo.Text = "<info>"
        Me.lblInfo.Visible = False
        '
        'grdVariables
        '
        Me.grdVariables.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.grdVariables.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        grdVariables_DesignTimeLayout_Reference_0.Instance = resources.GetObject("grdVariables_DesignTimeLayout_Reference_0.Instance")
        grdVariables_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {grdVariables_DesignTimeLayout_Reference_0})
        grdVariables_DesignTimeLayout.LayoutString = resources.GetString("grdVariables_DesignTimeLayout.LayoutString")
        Me.grdVariables.DesignTimeLayout = grdVariables_DesignTimeLayout
        Me.grdVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdVariables.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.grdVariables.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.grdVariables.EntityName = "BdgVinoVariable"
        Me.grdVariables.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.grdVariables.GridLines = Janus.Windows.GridEX.GridLines.None
        Me.grdVariables.ImageList = Me.ImageList1
        Me.grdVariables.Location = New System.Drawing.Point(3, 56)
        Me.grdVariables.Name = "grdVariables"
        Me.grdVariables.PrimaryDataFields = "IDVinoAnalisis"
        Me.grdVariables.SecondaryDataFields = "IDVinoAnalisis"
        Me.grdVariables.Size = New System.Drawing.Size(420, 377)
        Me.grdVariables.TabIndex = 12
        Me.grdVariables.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.grdVariables.ViewName = "frmBdgVinoAnalisisVariable"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.ulAnalisis)
        Me.Panel4.Controls.Add(Me.Label5)
        Me.Panel4.Controls.Add(Me.advAnalisis)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 17)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(420, 39)
        Me.Panel4.TabIndex = 10
        '
        'ulAnalisis
        '
        Me.TryDataBinding(Me.ulAnalisis, New System.Windows.Forms.Binding("Text", Me.advAnalisis, "DescAnalisis", True))
        Me.ulAnalisis.Location = New System.Drawing.Point(201, 8)
        Me.ulAnalisis.Name = "ulAnalisis"
        Me.ulAnalisis.Size = New System.Drawing.Size(212, 23)
        Me.ulAnalisis.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(9, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Análisis"
        '
        'advAnalisis
        '
        Me.TryDataBinding(Me.advAnalisis, New System.Windows.Forms.Binding("Text", Me, "IDAnalisis", True))
        Me.advAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.advAnalisis.EntityName = "BdgAnalisis"
        Me.advAnalisis.Location = New System.Drawing.Point(67, 8)
        Me.advAnalisis.Name = "advAnalisis"
        Me.advAnalisis.PrimaryDataFields = "IDAnalisis"
        Me.advAnalisis.SecondaryDataFields = "IDAnalisis"
        Me.advAnalisis.Size = New System.Drawing.Size(127, 23)
        Me.advAnalisis.TabIndex = 11
        '
        'BdgVinoAnalisis
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(877, 509)
        Me.CreateTransaction = True
        Me.EntityName = "BdgVinoAnalisis"
        Me.FindTextField = "NVinoAnalisis"
        Me.Name = "BdgVinoAnalisis"
        Me.NavigationFields = "Fecha;NVinoAnalisis"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.ctbVinoAnalisis})
        Me.Text = ""
        Me.ViewName = "frmBdgVinoAnalisis"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.pnlleftPanel.ResumeLayout(False)
        Me.FraObservaciones.ResumeLayout(False)
        Me.FraObservaciones.PerformLayout()
        Me.pnlAnalisis.ResumeLayout(False)
        Me.pnlAnalisis.PerformLayout()
        Me.FraVariables.ResumeLayout(False)
        CType(Me.grdVariables, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ulEstadoVino As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ctbVinoAnalisis As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoFoss As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodigoFoss As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblLote As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlAnalisis As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlleftPanel As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents FraVariables As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents grdVariables As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel4 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulAnalisis As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmbVinoSelection As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents txtArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ulDescDeposito As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvFactura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaVino As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtIDDeposito As Cyrinex.Expertis.Engine.UI.TextBox
End Class
