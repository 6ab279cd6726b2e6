Option Strict Off
Option Explicit On
Partial Class MntoCosteRealOF
#Region "Windows Form Designer generated code "
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents TabPagepicAnalisis As Janus.Windows.UI.Tab.UITabPage
	Friend WithEvents TabPagepicSub As Janus.Windows.UI.Tab.UITabPage
	Friend WithEvents LblTotalSubOF As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents LblTotalSubUd As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents TabPagepicOpe As Janus.Windows.UI.Tab.UITabPage
	Friend WithEvents LblTotalOpeUd As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents LblTotalOpeOF As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents TabPagepicMat As Janus.Windows.UI.Tab.UITabPage
	Friend WithEvents LblTotalMatOF As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents LblTotalMatUd As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents picCabecera As Cyrinex.Expertis.Engine.UI.Panel
	Friend WithEvents Line2 As Janus.Windows.EditControls.UIGroupBox
	Friend WithEvents FrameMat As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents NtbTotalMatOF As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents NtbTotalMatUd As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents GridMat As Cyrinex.Expertis.Engine.UI.Grid
	Friend WithEvents TabCoste As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents FrameOper As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents NtbTotalOpeUd As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents NtbTotalOpeOF As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents GridOper As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrameSub As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents NtbTotalSubOF As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents NtbTotalSubUd As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents GridSub As Cyrinex.Expertis.Engine.UI.Grid
	Friend WithEvents GridAnalisis As Cyrinex.Expertis.Engine.UI.Grid
	Friend WithEvents UlblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNOrden As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIDArticulo As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblFechaCreacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtFechaCreacion As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblQFabricar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtQFabricar As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblQRechazada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtQRechazada As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblQFabricada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtQFabricada As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents LblIdRuta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIdRuta As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblIdEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtIdEstructura As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents LblTipoEstructura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTipoEstructura As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblTipoRuta As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents lblCosteUd As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents ntbCosteTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents ntbCosteUd As Cyrinex.Expertis.Engine.UI.NumericTextBox
	Friend WithEvents TxtTipoRuta As Cyrinex.Expertis.Engine.UI.TextBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridMat_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoCosteRealOF))
        Dim GridOper_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridSub_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.TabCoste = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagepicMat = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMat = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrameMat = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTotalMatOF = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalMatOF = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalMatUd = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalMatUd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPagepicOpe = New Janus.Windows.UI.Tab.UITabPage
        Me.GridOper = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrameOper = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTotalOpeUd = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalOpeUd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalOpeOF = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalOpeOF = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPagepicSub = New Janus.Windows.UI.Tab.UITabPage
        Me.GridSub = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrameSub = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTotalSubOF = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalSubOF = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalSubUd = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalSubUd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPagepicAnalisis = New Janus.Windows.UI.Tab.UITabPage
        Me.GridAnalisis = New Cyrinex.Expertis.Engine.UI.Grid
        Me.picCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ntbCosteTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbCosteUd = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCosteUd = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFechaCreacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtFechaCreacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblQFabricar = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtQFabricar = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQRechazada = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtQRechazada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQFabricada = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtQFabricada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblIdRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIdRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblIdEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIdEstructura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTipoEstructura = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTipoEstructura = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTipoRuta = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtTipoRuta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Line2 = New Janus.Windows.EditControls.UIGroupBox
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TabCoste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCoste.SuspendLayout()
        Me.TabPagepicMat.SuspendLayout()
        CType(Me.GridMat, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameMat.SuspendLayout()
        Me.TabPagepicOpe.SuspendLayout()
        CType(Me.GridOper, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameOper.SuspendLayout()
        Me.TabPagepicSub.SuspendLayout()
        CType(Me.GridSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameSub.SuspendLayout()
        Me.TabPagepicAnalisis.SuspendLayout()
        CType(Me.GridAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.picCabecera.SuspendLayout()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(696, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabCoste)
        Me.MainPanel.Controls.Add(Me.picCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 468)
        '
        'TabCoste
        '
        Me.TabCoste.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabCoste.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabCoste.Location = New System.Drawing.Point(0, 144)
        Me.TabCoste.Name = "TabCoste"
        Me.TabCoste.Size = New System.Drawing.Size(688, 324)
        Me.TabCoste.TabIndex = 1
        Me.TabCoste.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagepicMat, Me.TabPagepicOpe, Me.TabPagepicSub, Me.TabPagepicAnalisis})
        Me.TabCoste.Text = "Análisis"
        Me.TabCoste.UseThemes = True
        '
        'TabPagepicMat
        '
        Me.TabPagepicMat.Controls.Add(Me.GridMat)
        Me.TabPagepicMat.Controls.Add(Me.FrameMat)
        Me.TabPagepicMat.Key = "Mat"
        Me.TabPagepicMat.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicMat.Name = "TabPagepicMat"
        Me.TabPagepicMat.Size = New System.Drawing.Size(686, 302)
        Me.TabPagepicMat.TabStop = True
        Me.TabPagepicMat.Text = "Materiales"
        '
        'GridMat
        '
        Me.GridMat.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMat.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMat.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridMat_DesignTimeLayout.LayoutString = resources.GetString("GridMat_DesignTimeLayout.LayoutString")
        Me.GridMat.DesignTimeLayout = GridMat_DesignTimeLayout
        Me.GridMat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMat.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridMat.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridMat.EntityName = "OrdenFabricacion"
        Me.GridMat.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMat.Location = New System.Drawing.Point(0, 0)
        Me.GridMat.Name = "GridMat"
        Me.GridMat.PrimaryDataFields = "IDOrden"
        Me.GridMat.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridMat.SecondaryDataFields = "IDOrden"
        Me.GridMat.Size = New System.Drawing.Size(686, 238)
        Me.GridMat.TabIndex = 1
        Me.GridMat.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridMat.ViewName = "vCTLCICosteRealMat"
        '
        'FrameMat
        '
        Me.FrameMat.Controls.Add(Me.LblTotalMatOF)
        Me.FrameMat.Controls.Add(Me.NtbTotalMatOF)
        Me.FrameMat.Controls.Add(Me.LblTotalMatUd)
        Me.FrameMat.Controls.Add(Me.NtbTotalMatUd)
        Me.FrameMat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameMat.Location = New System.Drawing.Point(0, 238)
        Me.FrameMat.Name = "FrameMat"
        Me.FrameMat.Size = New System.Drawing.Size(686, 64)
        Me.FrameMat.TabIndex = 19
        Me.FrameMat.TabStop = False
        '
        'LblTotalMatOF
        '
        Me.LblTotalMatOF.Location = New System.Drawing.Point(8, 12)
        Me.LblTotalMatOF.Name = "LblTotalMatOF"
        Me.LblTotalMatOF.Size = New System.Drawing.Size(59, 13)
        Me.LblTotalMatOF.TabIndex = 0
        Me.LblTotalMatOF.Text = "Total OF:"
        '
        'NtbTotalMatOF
        '
        Me.NtbTotalMatOF.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalMatOF.Location = New System.Drawing.Point(109, 12)
        Me.NtbTotalMatOF.Name = "NtbTotalMatOF"
        Me.NtbTotalMatOF.ReadOnly = True
        Me.NtbTotalMatOF.Size = New System.Drawing.Size(133, 21)
        Me.NtbTotalMatOF.TabIndex = 21
        '
        'LblTotalMatUd
        '
        Me.LblTotalMatUd.Location = New System.Drawing.Point(8, 37)
        Me.LblTotalMatUd.Name = "LblTotalMatUd"
        Me.LblTotalMatUd.Size = New System.Drawing.Size(63, 13)
        Me.LblTotalMatUd.TabIndex = 22
        Me.LblTotalMatUd.Text = "Total Ud.:"
        '
        'NtbTotalMatUd
        '
        Me.NtbTotalMatUd.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalMatUd.Location = New System.Drawing.Point(109, 37)
        Me.NtbTotalMatUd.Name = "NtbTotalMatUd"
        Me.NtbTotalMatUd.ReadOnly = True
        Me.NtbTotalMatUd.Size = New System.Drawing.Size(133, 21)
        Me.NtbTotalMatUd.TabIndex = 20
        '
        'TabPagepicOpe
        '
        Me.TabPagepicOpe.Controls.Add(Me.GridOper)
        Me.TabPagepicOpe.Controls.Add(Me.FrameOper)
        Me.TabPagepicOpe.Key = "Ope"
        Me.TabPagepicOpe.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicOpe.Name = "TabPagepicOpe"
        Me.TabPagepicOpe.Size = New System.Drawing.Size(686, 302)
        Me.TabPagepicOpe.TabStop = True
        Me.TabPagepicOpe.Text = "Operaciones"
        '
        'GridOper
        '
        Me.GridOper.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOper.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOper.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridOper_DesignTimeLayout.LayoutString = resources.GetString("GridOper_DesignTimeLayout.LayoutString")
        Me.GridOper.DesignTimeLayout = GridOper_DesignTimeLayout
        Me.GridOper.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOper.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridOper.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridOper.EntityName = "OrdenFabricacion"
        Me.GridOper.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridOper.Location = New System.Drawing.Point(0, 0)
        Me.GridOper.Name = "GridOper"
        Me.GridOper.PrimaryDataFields = "IDOrden"
        Me.GridOper.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridOper.SecondaryDataFields = "IDOrden"
        Me.GridOper.Size = New System.Drawing.Size(686, 241)
        Me.GridOper.TabIndex = 2
        Me.GridOper.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridOper.ViewName = "vCTLCICosteRealOpe"
        '
        'FrameOper
        '
        Me.FrameOper.Controls.Add(Me.LblTotalOpeUd)
        Me.FrameOper.Controls.Add(Me.NtbTotalOpeUd)
        Me.FrameOper.Controls.Add(Me.LblTotalOpeOF)
        Me.FrameOper.Controls.Add(Me.NtbTotalOpeOF)
        Me.FrameOper.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameOper.Location = New System.Drawing.Point(0, 241)
        Me.FrameOper.Name = "FrameOper"
        Me.FrameOper.Size = New System.Drawing.Size(686, 61)
        Me.FrameOper.TabIndex = 23
        Me.FrameOper.TabStop = False
        '
        'LblTotalOpeUd
        '
        Me.LblTotalOpeUd.Location = New System.Drawing.Point(8, 37)
        Me.LblTotalOpeUd.Name = "LblTotalOpeUd"
        Me.LblTotalOpeUd.Size = New System.Drawing.Size(63, 13)
        Me.LblTotalOpeUd.TabIndex = 0
        Me.LblTotalOpeUd.Text = "Total Ud.:"
        '
        'NtbTotalOpeUd
        '
        Me.NtbTotalOpeUd.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalOpeUd.Location = New System.Drawing.Point(109, 37)
        Me.NtbTotalOpeUd.Name = "NtbTotalOpeUd"
        Me.NtbTotalOpeUd.ReadOnly = True
        Me.NtbTotalOpeUd.Size = New System.Drawing.Size(133, 21)
        Me.NtbTotalOpeUd.TabIndex = 25
        '
        'LblTotalOpeOF
        '
        Me.LblTotalOpeOF.Location = New System.Drawing.Point(8, 12)
        Me.LblTotalOpeOF.Name = "LblTotalOpeOF"
        Me.LblTotalOpeOF.Size = New System.Drawing.Size(59, 13)
        Me.LblTotalOpeOF.TabIndex = 26
        Me.LblTotalOpeOF.Text = "Total OF:"
        '
        'NtbTotalOpeOF
        '
        Me.NtbTotalOpeOF.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalOpeOF.Location = New System.Drawing.Point(109, 12)
        Me.NtbTotalOpeOF.Name = "NtbTotalOpeOF"
        Me.NtbTotalOpeOF.ReadOnly = True
        Me.NtbTotalOpeOF.Size = New System.Drawing.Size(133, 21)
        Me.NtbTotalOpeOF.TabIndex = 24
        '
        'TabPagepicSub
        '
        Me.TabPagepicSub.Controls.Add(Me.GridSub)
        Me.TabPagepicSub.Controls.Add(Me.FrameSub)
        Me.TabPagepicSub.Key = "Sub"
        Me.TabPagepicSub.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicSub.Name = "TabPagepicSub"
        Me.TabPagepicSub.Size = New System.Drawing.Size(686, 302)
        Me.TabPagepicSub.TabStop = True
        Me.TabPagepicSub.Text = "SubContrataciones"
        '
        'GridSub
        '
        Me.GridSub.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridSub.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridSub.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridSub_DesignTimeLayout.LayoutString = resources.GetString("GridSub_DesignTimeLayout.LayoutString")
        Me.GridSub.DesignTimeLayout = GridSub_DesignTimeLayout
        Me.GridSub.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSub.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSub.EntityName = "OrdenFabricacion"
        Me.GridSub.Location = New System.Drawing.Point(0, 0)
        Me.GridSub.Name = "GridSub"
        Me.GridSub.PrimaryDataFields = "IDOrden"
        Me.GridSub.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridSub.SecondaryDataFields = "IDOrden"
        Me.GridSub.Size = New System.Drawing.Size(686, 241)
        Me.GridSub.TabIndex = 3
        Me.GridSub.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridSub.ViewName = "vCTLCICosteRealSub"
        '
        'FrameSub
        '
        Me.FrameSub.Controls.Add(Me.LblTotalSubOF)
        Me.FrameSub.Controls.Add(Me.NtbTotalSubOF)
        Me.FrameSub.Controls.Add(Me.LblTotalSubUd)
        Me.FrameSub.Controls.Add(Me.NtbTotalSubUd)
        Me.FrameSub.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameSub.Location = New System.Drawing.Point(0, 241)
        Me.FrameSub.Name = "FrameSub"
        Me.FrameSub.Size = New System.Drawing.Size(686, 61)
        Me.FrameSub.TabIndex = 27
        Me.FrameSub.TabStop = False
        '
        'LblTotalSubOF
        '
        Me.LblTotalSubOF.Location = New System.Drawing.Point(8, 12)
        Me.LblTotalSubOF.Name = "LblTotalSubOF"
        Me.LblTotalSubOF.Size = New System.Drawing.Size(59, 13)
        Me.LblTotalSubOF.TabIndex = 0
        Me.LblTotalSubOF.Text = "Total OF:"
        '
        'NtbTotalSubOF
        '
        Me.NtbTotalSubOF.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalSubOF.Location = New System.Drawing.Point(109, 12)
        Me.NtbTotalSubOF.Name = "NtbTotalSubOF"
        Me.NtbTotalSubOF.ReadOnly = True
        Me.NtbTotalSubOF.Size = New System.Drawing.Size(133, 21)
        Me.NtbTotalSubOF.TabIndex = 29
        '
        'LblTotalSubUd
        '
        Me.LblTotalSubUd.Location = New System.Drawing.Point(8, 37)
        Me.LblTotalSubUd.Name = "LblTotalSubUd"
        Me.LblTotalSubUd.Size = New System.Drawing.Size(63, 13)
        Me.LblTotalSubUd.TabIndex = 30
        Me.LblTotalSubUd.Text = "Total Ud.:"
        '
        'NtbTotalSubUd
        '
        Me.NtbTotalSubUd.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalSubUd.Location = New System.Drawing.Point(109, 37)
        Me.NtbTotalSubUd.Name = "NtbTotalSubUd"
        Me.NtbTotalSubUd.ReadOnly = True
        Me.NtbTotalSubUd.Size = New System.Drawing.Size(133, 21)
        Me.NtbTotalSubUd.TabIndex = 28
        '
        'TabPagepicAnalisis
        '
        Me.TabPagepicAnalisis.Controls.Add(Me.GridAnalisis)
        Me.TabPagepicAnalisis.Key = "Ana"
        Me.TabPagepicAnalisis.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicAnalisis.Name = "TabPagepicAnalisis"
        Me.TabPagepicAnalisis.Size = New System.Drawing.Size(686, 302)
        Me.TabPagepicAnalisis.TabStop = True
        Me.TabPagepicAnalisis.Text = "Análisis"
        '
        'GridAnalisis
        '
        Me.GridAnalisis.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAnalisis.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAnalisis.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridAnalisis_DesignTimeLayout.LayoutString = resources.GetString("GridAnalisis_DesignTimeLayout.LayoutString")
        Me.GridAnalisis.DesignTimeLayout = GridAnalisis_DesignTimeLayout
        Me.GridAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAnalisis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAnalisis.EntityName = Nothing
        Me.GridAnalisis.Location = New System.Drawing.Point(0, 0)
        Me.GridAnalisis.Name = "GridAnalisis"
        Me.GridAnalisis.PrimaryDataFields = Nothing
        Me.GridAnalisis.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridAnalisis.SecondaryDataFields = Nothing
        Me.GridAnalisis.Size = New System.Drawing.Size(686, 302)
        Me.GridAnalisis.TabIndex = 4
        Me.GridAnalisis.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridAnalisis.ViewName = Nothing
        '
        'picCabecera
        '
        Me.picCabecera.Controls.Add(Me.ntbCosteTotal)
        Me.picCabecera.Controls.Add(Me.ntbCosteUd)
        Me.picCabecera.Controls.Add(Me.lblCosteUd)
        Me.picCabecera.Controls.Add(Me.Label2)
        Me.picCabecera.Controls.Add(Me.UlblDescArticulo)
        Me.picCabecera.Controls.Add(Me.LblNOrden)
        Me.picCabecera.Controls.Add(Me.TxtNOrden)
        Me.picCabecera.Controls.Add(Me.LblIDArticulo)
        Me.picCabecera.Controls.Add(Me.TxtIDArticulo)
        Me.picCabecera.Controls.Add(Me.LblFechaCreacion)
        Me.picCabecera.Controls.Add(Me.TxtFechaCreacion)
        Me.picCabecera.Controls.Add(Me.LblQFabricar)
        Me.picCabecera.Controls.Add(Me.TxtQFabricar)
        Me.picCabecera.Controls.Add(Me.LblQRechazada)
        Me.picCabecera.Controls.Add(Me.TxtQRechazada)
        Me.picCabecera.Controls.Add(Me.LblQFabricada)
        Me.picCabecera.Controls.Add(Me.TxtQFabricada)
        Me.picCabecera.Controls.Add(Me.LblIdRuta)
        Me.picCabecera.Controls.Add(Me.TxtIdRuta)
        Me.picCabecera.Controls.Add(Me.LblIdEstructura)
        Me.picCabecera.Controls.Add(Me.TxtIdEstructura)
        Me.picCabecera.Controls.Add(Me.LblTipoEstructura)
        Me.picCabecera.Controls.Add(Me.TxtTipoEstructura)
        Me.picCabecera.Controls.Add(Me.LblTipoRuta)
        Me.picCabecera.Controls.Add(Me.TxtTipoRuta)
        Me.picCabecera.Controls.Add(Me.Line2)
        Me.picCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.picCabecera.Location = New System.Drawing.Point(0, 0)
        Me.picCabecera.Name = "picCabecera"
        Me.picCabecera.Size = New System.Drawing.Size(688, 144)
        Me.picCabecera.TabIndex = 0
        '
        'ntbCosteTotal
        '
        Me.TryDataBinding(Me.ntbCosteTotal, New System.Windows.Forms.Binding("Value", Me, "CosteTotal", True))
        Me.ntbCosteTotal.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteTotal.Location = New System.Drawing.Point(608, 80)
        Me.ntbCosteTotal.Name = "ntbCosteTotal"
        Me.ntbCosteTotal.Size = New System.Drawing.Size(74, 21)
        Me.ntbCosteTotal.TabIndex = 52
        '
        'ntbCosteUd
        '
        Me.TryDataBinding(Me.ntbCosteUd, New System.Windows.Forms.Binding("Value", Me, "CosteUd", True))
        Me.ntbCosteUd.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteUd.Location = New System.Drawing.Point(607, 48)
        Me.ntbCosteUd.Name = "ntbCosteUd"
        Me.ntbCosteUd.Size = New System.Drawing.Size(74, 21)
        Me.ntbCosteUd.TabIndex = 51
        '
        'lblCosteUd
        '
        Me.lblCosteUd.Location = New System.Drawing.Point(537, 52)
        Me.lblCosteUd.Name = "lblCosteUd"
        Me.lblCosteUd.Size = New System.Drawing.Size(63, 13)
        Me.lblCosteUd.TabIndex = 49
        Me.lblCosteUd.Text = "Coste Ud."
        Me.lblCosteUd.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(537, 84)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 50
        Me.Label2.Text = "Coste Total"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UlblDescArticulo
        '
        Me.TryDataBinding(Me.UlblDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticulo", True))
        Me.UlblDescArticulo.Location = New System.Drawing.Point(392, 8)
        Me.UlblDescArticulo.Name = "UlblDescArticulo"
        Me.UlblDescArticulo.Size = New System.Drawing.Size(288, 23)
        Me.UlblDescArticulo.TabIndex = 48
        '
        'LblNOrden
        '
        Me.LblNOrden.Location = New System.Drawing.Point(8, 8)
        Me.LblNOrden.Name = "LblNOrden"
        Me.LblNOrden.Size = New System.Drawing.Size(76, 13)
        Me.LblNOrden.TabIndex = 28
        Me.LblNOrden.Text = "Num. Orden"
        Me.LblNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNOrden
        '
        Me.TryDataBinding(Me.TxtNOrden, New System.Windows.Forms.Binding("Text", Me, "NOrden", True))
        Me.TxtNOrden.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNOrden.Location = New System.Drawing.Point(96, 8)
        Me.TxtNOrden.Name = "TxtNOrden"
        Me.TxtNOrden.ReadOnly = True
        Me.TxtNOrden.Size = New System.Drawing.Size(100, 21)
        Me.TxtNOrden.TabIndex = 1
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(240, 8)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblIDArticulo.TabIndex = 39
        Me.LblIDArticulo.Text = "Artículo"
        Me.LblIDArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIDArticulo
        '
        Me.TryDataBinding(Me.TxtIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.TxtIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIDArticulo.Location = New System.Drawing.Point(296, 8)
        Me.TxtIDArticulo.Name = "TxtIDArticulo"
        Me.TxtIDArticulo.ReadOnly = True
        Me.TxtIDArticulo.Size = New System.Drawing.Size(87, 21)
        Me.TxtIDArticulo.TabIndex = 2
        '
        'LblFechaCreacion
        '
        Me.LblFechaCreacion.Location = New System.Drawing.Point(8, 52)
        Me.LblFechaCreacion.Name = "LblFechaCreacion"
        Me.LblFechaCreacion.Size = New System.Drawing.Size(95, 13)
        Me.LblFechaCreacion.TabIndex = 40
        Me.LblFechaCreacion.Text = "Fecha Creación"
        Me.LblFechaCreacion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtFechaCreacion
        '
        Me.TryDataBinding(Me.TxtFechaCreacion, New System.Windows.Forms.Binding("Text", Me, "FechaCreacion", True))
        Me.TxtFechaCreacion.DisabledBackColor = System.Drawing.Color.White
        Me.TxtFechaCreacion.Location = New System.Drawing.Point(103, 48)
        Me.TxtFechaCreacion.Name = "TxtFechaCreacion"
        Me.TxtFechaCreacion.ReadOnly = True
        Me.TxtFechaCreacion.Size = New System.Drawing.Size(80, 21)
        Me.TxtFechaCreacion.TabIndex = 3
        '
        'LblQFabricar
        '
        Me.LblQFabricar.Location = New System.Drawing.Point(377, 52)
        Me.LblQFabricar.Name = "LblQFabricar"
        Me.LblQFabricar.Size = New System.Drawing.Size(65, 13)
        Me.LblQFabricar.TabIndex = 41
        Me.LblQFabricar.Text = "A Fabricar"
        Me.LblQFabricar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtQFabricar
        '
        Me.TryDataBinding(Me.TxtQFabricar, New System.Windows.Forms.Binding("Value", Me, "QFabricar", True))
        Me.TxtQFabricar.DisabledBackColor = System.Drawing.Color.White
        Me.TxtQFabricar.Location = New System.Drawing.Point(449, 48)
        Me.TxtQFabricar.Name = "TxtQFabricar"
        Me.TxtQFabricar.ReadOnly = True
        Me.TxtQFabricar.Size = New System.Drawing.Size(74, 21)
        Me.TxtQFabricar.TabIndex = 8
        '
        'LblQRechazada
        '
        Me.LblQRechazada.Location = New System.Drawing.Point(377, 116)
        Me.LblQRechazada.Name = "LblQRechazada"
        Me.LblQRechazada.Size = New System.Drawing.Size(69, 13)
        Me.LblQRechazada.TabIndex = 42
        Me.LblQRechazada.Text = "Rechazada"
        Me.LblQRechazada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtQRechazada
        '
        Me.TryDataBinding(Me.TxtQRechazada, New System.Windows.Forms.Binding("Value", Me, "QRechazada", True))
        Me.TxtQRechazada.DisabledBackColor = System.Drawing.Color.White
        Me.TxtQRechazada.Location = New System.Drawing.Point(449, 112)
        Me.TxtQRechazada.Name = "TxtQRechazada"
        Me.TxtQRechazada.ReadOnly = True
        Me.TxtQRechazada.Size = New System.Drawing.Size(74, 21)
        Me.TxtQRechazada.TabIndex = 10
        '
        'LblQFabricada
        '
        Me.LblQFabricada.Location = New System.Drawing.Point(377, 84)
        Me.LblQFabricada.Name = "LblQFabricada"
        Me.LblQFabricada.Size = New System.Drawing.Size(62, 13)
        Me.LblQFabricada.TabIndex = 43
        Me.LblQFabricada.Text = "Fabricada"
        Me.LblQFabricada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtQFabricada
        '
        Me.TryDataBinding(Me.TxtQFabricada, New System.Windows.Forms.Binding("Value", Me, "QFabricada", True))
        Me.TxtQFabricada.DisabledBackColor = System.Drawing.Color.White
        Me.TxtQFabricada.Location = New System.Drawing.Point(449, 80)
        Me.TxtQFabricada.Name = "TxtQFabricada"
        Me.TxtQFabricada.ReadOnly = True
        Me.TxtQFabricada.Size = New System.Drawing.Size(74, 21)
        Me.TxtQFabricada.TabIndex = 9
        '
        'LblIdRuta
        '
        Me.LblIdRuta.Location = New System.Drawing.Point(8, 84)
        Me.LblIdRuta.Name = "LblIdRuta"
        Me.LblIdRuta.Size = New System.Drawing.Size(33, 13)
        Me.LblIdRuta.TabIndex = 44
        Me.LblIdRuta.Text = "Ruta"
        Me.LblIdRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIdRuta
        '
        Me.TryDataBinding(Me.TxtIdRuta, New System.Windows.Forms.Binding("Text", Me, "IDRuta", True))
        Me.TxtIdRuta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIdRuta.Location = New System.Drawing.Point(103, 80)
        Me.TxtIdRuta.Name = "TxtIdRuta"
        Me.TxtIdRuta.ReadOnly = True
        Me.TxtIdRuta.Size = New System.Drawing.Size(80, 21)
        Me.TxtIdRuta.TabIndex = 4
        '
        'LblIdEstructura
        '
        Me.LblIdEstructura.Location = New System.Drawing.Point(8, 116)
        Me.LblIdEstructura.Name = "LblIdEstructura"
        Me.LblIdEstructura.Size = New System.Drawing.Size(65, 13)
        Me.LblIdEstructura.TabIndex = 45
        Me.LblIdEstructura.Text = "Estructura"
        Me.LblIdEstructura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtIdEstructura
        '
        Me.TryDataBinding(Me.TxtIdEstructura, New System.Windows.Forms.Binding("Text", Me, "IDEstructura", True))
        Me.TxtIdEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.TxtIdEstructura.Location = New System.Drawing.Point(103, 112)
        Me.TxtIdEstructura.Name = "TxtIdEstructura"
        Me.TxtIdEstructura.ReadOnly = True
        Me.TxtIdEstructura.Size = New System.Drawing.Size(80, 21)
        Me.TxtIdEstructura.TabIndex = 6
        '
        'LblTipoEstructura
        '
        Me.LblTipoEstructura.Location = New System.Drawing.Point(194, 116)
        Me.LblTipoEstructura.Name = "LblTipoEstructura"
        Me.LblTipoEstructura.Size = New System.Drawing.Size(93, 13)
        Me.LblTipoEstructura.TabIndex = 46
        Me.LblTipoEstructura.Text = "Tipo Estructura"
        Me.LblTipoEstructura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTipoEstructura
        '
        Me.TryDataBinding(Me.TxtTipoEstructura, New System.Windows.Forms.Binding("Text", Me, "IDTipoEstructura", True))
        Me.TxtTipoEstructura.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTipoEstructura.Location = New System.Drawing.Point(290, 112)
        Me.TxtTipoEstructura.Name = "TxtTipoEstructura"
        Me.TxtTipoEstructura.ReadOnly = True
        Me.TxtTipoEstructura.Size = New System.Drawing.Size(80, 21)
        Me.TxtTipoEstructura.TabIndex = 7
        '
        'LblTipoRuta
        '
        Me.LblTipoRuta.Location = New System.Drawing.Point(194, 84)
        Me.LblTipoRuta.Name = "LblTipoRuta"
        Me.LblTipoRuta.Size = New System.Drawing.Size(61, 13)
        Me.LblTipoRuta.TabIndex = 47
        Me.LblTipoRuta.Text = "Tipo Ruta"
        Me.LblTipoRuta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTipoRuta
        '
        Me.TryDataBinding(Me.TxtTipoRuta, New System.Windows.Forms.Binding("Text", Me, "IDTipoRuta", True))
        Me.TxtTipoRuta.DisabledBackColor = System.Drawing.Color.White
        Me.TxtTipoRuta.Location = New System.Drawing.Point(290, 80)
        Me.TxtTipoRuta.Name = "TxtTipoRuta"
        Me.TxtTipoRuta.ReadOnly = True
        Me.TxtTipoRuta.Size = New System.Drawing.Size(80, 21)
        Me.TxtTipoRuta.TabIndex = 5
        '
        'Line2
        '
        Me.Line2.Location = New System.Drawing.Point(-8, 32)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(696, 8)
        Me.Line2.TabIndex = 0
        '
        'MntoCosteRealOF
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 541)
        Me.EntityName = "OrdenFabricacion"
        Me.Name = "MntoCosteRealOF"
        Me.NavigationFields = "NOrden"
        Me.ViewName = "frmMntoCosteRealOF"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabCoste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCoste.ResumeLayout(False)
        Me.TabPagepicMat.ResumeLayout(False)
        CType(Me.GridMat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameMat.ResumeLayout(False)
        Me.FrameMat.PerformLayout()
        Me.TabPagepicOpe.ResumeLayout(False)
        CType(Me.GridOper, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameOper.ResumeLayout(False)
        Me.FrameOper.PerformLayout()
        Me.TabPagepicSub.ResumeLayout(False)
        CType(Me.GridSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameSub.ResumeLayout(False)
        Me.FrameSub.PerformLayout()
        Me.TabPagepicAnalisis.ResumeLayout(False)
        CType(Me.GridAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.picCabecera.ResumeLayout(False)
        Me.picCabecera.PerformLayout()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
