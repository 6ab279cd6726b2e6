Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports System.ComponentModel

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.OrdenFabricacion.My.Resources
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.Tareas
Imports Cyrinex.Expertis.Application.ERP.OrdenFabricacion.OF

Partial Public Class MntoExplosionOrdenes
  Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoExplosionOrdenes))
    Dim cboEstadoNodo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Dim cboEstadoPadre_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
    Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
    Me.txtIDOF = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.LblOF = New Cyrinex.Expertis.Engine.UI.Label
    Me.pnlArboles = New Cyrinex.Expertis.Engine.UI.Panel
    Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
    Me.UiTbExplosion = New Janus.Windows.UI.Tab.UITabPage
    Me.TvOrdenes = New System.Windows.Forms.TreeView
    Me.MenuOrdenes = New System.Windows.Forms.ContextMenu
    Me.mnuAbrirOrdenExp = New System.Windows.Forms.MenuItem
    Me.mnuAbrirOrdenImp = New System.Windows.Forms.MenuItem
    Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
    Me.UiTbImplosion = New Janus.Windows.UI.Tab.UITabPage
    Me.TvImplosion = New System.Windows.Forms.TreeView
    Me.PanelOrdenImplosion = New Cyrinex.Expertis.Engine.UI.Panel
    Me.AdvOFOrigenImplosion = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblOrigenImplosion = New Cyrinex.Expertis.Engine.UI.Label
    Me.Splitter1 = New System.Windows.Forms.Splitter
    Me.TabOF = New Cyrinex.Expertis.Engine.UI.Tab
    Me.UiTabPageDetalles = New Janus.Windows.UI.Tab.UITabPage
    Me.FrmDatosOFNodo = New Cyrinex.Expertis.Engine.UI.Frame
    Me.TxtArticuloNodo = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.TxtOrdenNodo = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.LblOrdenNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.fraCantidadesNodo = New Cyrinex.Expertis.Engine.UI.Frame
    Me.LblDudosasNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbDudosasNodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblQFabricarNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbQFabricarNodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblQRechazadaNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbQRechazadaNodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblQFabricadaNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbQFabricadaNodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblQIniciadaNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbQIniciadaNodo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.fraFechasNodo = New Cyrinex.Expertis.Engine.UI.Frame
    Me.TxtFechaFinProgNodo = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.TxtFechaInicioProgNodo = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaFinProgNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblFechaInicioProgNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.Line2Nodo = New Janus.Windows.EditControls.UIGroupBox
    Me.LblFechaCreacionNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaCreacionNodo = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaFinNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaFinNodo = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaInicioNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaInicioNodo = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaFinRealNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblFechaInicioRealNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.ChkVerRealNodo = New Cyrinex.Expertis.Engine.UI.CheckBox
    Me.TxtFechaInicioRealNodo = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.TxtFechaFinRealNodo = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblIDArticuloNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.UlblDescArticuloNodo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblEstadoNodo = New Cyrinex.Expertis.Engine.UI.Label
    Me.cboEstadoNodo = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.FrmDatosOFPadre = New Cyrinex.Expertis.Engine.UI.Frame
    Me.TxtArticuloPadre = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.TxtOrdenPadre = New Cyrinex.Expertis.Engine.UI.TextBox
    Me.LblOrdenPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.fraCantidadesPadre = New Cyrinex.Expertis.Engine.UI.Frame
    Me.LblDudosasPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbDudosasPadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblQFabricarPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbQFabricarPadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblQRechazadaPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbQRechazadaPadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblQFabricadaPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbQFabricadaPadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.LblQIniciadaPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.NtbQIniciadaPadre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
    Me.fraFechasPadre = New Cyrinex.Expertis.Engine.UI.Frame
    Me.TxtFechaFinProgPadre = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.TxtFechaInicioProgPadre = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaFinProgPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblFechaInicioProgPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.Line2Padre = New Janus.Windows.EditControls.UIGroupBox
    Me.LblFechaCreacionPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaCreacionPadre = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaFinPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaFinPadre = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaInicioPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.ClbFechaInicioPadre = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblFechaFinRealPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.LblFechaInicioRealPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.ChkVerRealPadre = New Cyrinex.Expertis.Engine.UI.CheckBox
    Me.TxtFechaInicioRealPadre = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.TxtFechaFinRealPadre = New Cyrinex.Expertis.Engine.UI.CalendarBox
    Me.LblIDArticuloPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.UlblDescArticuloPadre = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Me.LblEstadoPadre = New Cyrinex.Expertis.Engine.UI.Label
    Me.cboEstadoPadre = New Cyrinex.Expertis.Engine.UI.ComboBox
    Me.lblArticuloOrigenEstructura = New Cyrinex.Expertis.Engine.UI.Label
    Me.AdvArticuloOrigenEstructura = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.AdvArticuloOrigenRuta = New Cyrinex.Expertis.Engine.UI.AdvSearch
    Me.lblArticuloOrigenRuta = New Cyrinex.Expertis.Engine.UI.Label
    CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MainPanel.SuspendLayout()
    Me.pnlCabecera.SuspendLayout()
    Me.pnlArboles.SuspendLayout()
    CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Tab1.SuspendLayout()
    Me.UiTbExplosion.SuspendLayout()
    Me.UiTbImplosion.SuspendLayout()
    Me.PanelOrdenImplosion.SuspendLayout()
    CType(Me.TabOF, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabOF.SuspendLayout()
    Me.UiTabPageDetalles.SuspendLayout()
    Me.FrmDatosOFNodo.SuspendLayout()
    Me.fraCantidadesNodo.SuspendLayout()
    Me.fraFechasNodo.SuspendLayout()
    CType(Me.Line2Nodo, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboEstadoNodo, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.FrmDatosOFPadre.SuspendLayout()
    Me.fraCantidadesPadre.SuspendLayout()
    Me.fraFechasPadre.SuspendLayout()
    CType(Me.Line2Padre, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.cboEstadoPadre, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Duplicate
    '
    Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'ToolBar
    '
    Me.ToolBar.Size = New System.Drawing.Size(669, 39)
    '
    'MenuBar
    '
    Me.MenuBar.Location = New System.Drawing.Point(0, 39)
    Me.MenuBar.Size = New System.Drawing.Size(504, 26)
    '
    'GoFirst
    '
    Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
    '
    'GoPrevious
    '
    Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
    '
    'GoNext
    '
    Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
    '
    'Delete
    '
    Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
    Me.Delete.Text = ""
    Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'Ok
    '
    Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
    Me.Ok.Text = ""
    Me.Ok.Visible = Janus.Windows.UI.InheritableBoolean.[True]
    '
    'Cancel
    '
    Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
    Me.Cancel.Text = ""
    Me.Cancel.Visible = Janus.Windows.UI.InheritableBoolean.[True]
    '
    'Print
    '
    Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
    Me.Print.Text = ""
    '
    'Search
    '
    Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
    Me.Search.Text = ""
    '
    'GoLast
    '
    Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
    '
    'Find
    '
    Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
    Me.Find.Text = ""
    '
    'NewRow
    '
    Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
    Me.NewRow.Text = ""
    Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
    '
    'Requery
    '
    Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
    Me.Requery.Text = ""
    '
    'ExecuteActions
    '
    Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
    Me.ExecuteActions.Text = ""
    '
    'MainPanel
    '
    Me.MainPanel.Controls.Add(Me.TabOF)
    Me.MainPanel.Controls.Add(Me.Splitter1)
    Me.MainPanel.Controls.Add(Me.pnlArboles)
    Me.MainPanel.Size = New System.Drawing.Size(848, 532)
    '
    'pnlCabecera
    '
    Me.pnlCabecera.Controls.Add(Me.txtIDOF)
    Me.pnlCabecera.Controls.Add(Me.LblOF)
    Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
    Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
    Me.pnlCabecera.Name = "pnlCabecera"
    Me.pnlCabecera.Size = New System.Drawing.Size(287, 32)
    Me.pnlCabecera.TabIndex = 0
    '
    'txtIDOF
    '
    Me.TryDataBinding(Me.txtIDOF, New System.Windows.Forms.Binding("Text", Me, "NOrden", True))
    Me.txtIDOF.DisabledBackColor = System.Drawing.Color.White
    Me.txtIDOF.Enabled = False
    Me.txtIDOF.Location = New System.Drawing.Point(120, 8)
    Me.txtIDOF.Name = "txtIDOF"
    Me.txtIDOF.Size = New System.Drawing.Size(160, 21)
    Me.txtIDOF.TabIndex = 23
    '
    'LblOF
    '
    Me.LblOF.Location = New System.Drawing.Point(8, 8)
    Me.LblOF.Name = "LblOF"
    Me.LblOF.Size = New System.Drawing.Size(100, 13)
    Me.LblOF.TabIndex = 25
    Me.LblOF.Tag = ""
    Me.LblOF.Text = "Orden Explosión"
    Me.LblOF.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'pnlArboles
    '
    Me.pnlArboles.Controls.Add(Me.Tab1)
    Me.pnlArboles.Dock = System.Windows.Forms.DockStyle.Left
    Me.pnlArboles.Location = New System.Drawing.Point(0, 0)
    Me.pnlArboles.Name = "pnlArboles"
    Me.pnlArboles.Size = New System.Drawing.Size(289, 532)
    Me.pnlArboles.TabIndex = 1
    '
    'Tab1
    '
    Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
    Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Tab1.Location = New System.Drawing.Point(0, 0)
    Me.Tab1.Name = "Tab1"
    Me.Tab1.Size = New System.Drawing.Size(289, 532)
    Me.Tab1.TabIndex = 48
    Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTbExplosion, Me.UiTbImplosion})
    Me.Tab1.UseThemes = True
    '
    'UiTbExplosion
    '
    Me.UiTbExplosion.AccessibleName = "TbExplosion"
    Me.UiTbExplosion.Controls.Add(Me.TvOrdenes)
    Me.UiTbExplosion.Controls.Add(Me.pnlCabecera)
    Me.UiTbExplosion.Key = "tbExplosion"
    Me.UiTbExplosion.Location = New System.Drawing.Point(1, 21)
    Me.UiTbExplosion.Name = "UiTbExplosion"
    Me.UiTbExplosion.Size = New System.Drawing.Size(287, 510)
    Me.UiTbExplosion.TabStop = True
    Me.UiTbExplosion.Text = "Explosión Ordenes"
    '
    'TvOrdenes
    '
    Me.TvOrdenes.AllowDrop = True
    Me.TvOrdenes.ContextMenu = Me.MenuOrdenes
    Me.TvOrdenes.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TvOrdenes.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.TvOrdenes.ImageIndex = 0
    Me.TvOrdenes.ImageList = Me.ImageList1
    Me.TvOrdenes.Location = New System.Drawing.Point(0, 32)
    Me.TvOrdenes.Name = "TvOrdenes"
    Me.TvOrdenes.SelectedImageIndex = 0
    Me.TvOrdenes.Size = New System.Drawing.Size(287, 478)
    Me.TvOrdenes.TabIndex = 47
    '
    'MenuOrdenes
    '
    Me.MenuOrdenes.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuAbrirOrdenExp, Me.mnuAbrirOrdenImp})
    '
    'mnuAbrirOrdenExp
    '
    Me.mnuAbrirOrdenExp.Index = 0
    Me.mnuAbrirOrdenExp.Text = "Abrir Orden Fabricación"
    '
    'mnuAbrirOrdenImp
    '
    Me.mnuAbrirOrdenImp.Index = 1
    Me.mnuAbrirOrdenImp.Text = "Abrir Orden Fabricación"
    '
    'ImageList1
    '
    Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
    Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
    Me.ImageList1.Images.SetKeyName(0, "")
    Me.ImageList1.Images.SetKeyName(1, "")
    Me.ImageList1.Images.SetKeyName(2, "")
    Me.ImageList1.Images.SetKeyName(3, "")
    Me.ImageList1.Images.SetKeyName(4, "")
    Me.ImageList1.Images.SetKeyName(5, "")
    Me.ImageList1.Images.SetKeyName(6, "")
    Me.ImageList1.Images.SetKeyName(7, "")
    Me.ImageList1.Images.SetKeyName(8, "")
    Me.ImageList1.Images.SetKeyName(9, "")
    '
    'UiTbImplosion
    '
    Me.UiTbImplosion.AccessibleName = "tbImplosion"
    Me.UiTbImplosion.Controls.Add(Me.TvImplosion)
    Me.UiTbImplosion.Controls.Add(Me.PanelOrdenImplosion)
    Me.UiTbImplosion.Key = "tbImplosion"
    Me.UiTbImplosion.Location = New System.Drawing.Point(1, 22)
    Me.UiTbImplosion.Name = "UiTbImplosion"
    Me.UiTbImplosion.Size = New System.Drawing.Size(287, 365)
    Me.UiTbImplosion.TabStop = True
    Me.UiTbImplosion.Text = "Implosión Ordenes"
    '
    'TvImplosion
    '
    Me.TvImplosion.AllowDrop = True
    Me.TvImplosion.BorderStyle = System.Windows.Forms.BorderStyle.None
    Me.TvImplosion.ContextMenu = Me.MenuOrdenes
    Me.TvImplosion.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TvImplosion.ImageIndex = 0
    Me.TvImplosion.ImageList = Me.ImageList1
    Me.TvImplosion.Location = New System.Drawing.Point(0, 32)
    Me.TvImplosion.Name = "TvImplosion"
    Me.TvImplosion.SelectedImageIndex = 0
    Me.TvImplosion.Size = New System.Drawing.Size(287, 333)
    Me.TvImplosion.TabIndex = 1
    '
    'PanelOrdenImplosion
    '
    Me.PanelOrdenImplosion.Controls.Add(Me.AdvOFOrigenImplosion)
    Me.PanelOrdenImplosion.Controls.Add(Me.lblOrigenImplosion)
    Me.PanelOrdenImplosion.Dock = System.Windows.Forms.DockStyle.Top
    Me.PanelOrdenImplosion.Location = New System.Drawing.Point(0, 0)
    Me.PanelOrdenImplosion.Name = "PanelOrdenImplosion"
    Me.PanelOrdenImplosion.Size = New System.Drawing.Size(287, 32)
    Me.PanelOrdenImplosion.TabIndex = 0
    '
    'AdvOFOrigenImplosion
    '
    Me.AdvOFOrigenImplosion.DisabledBackColor = System.Drawing.Color.White
    Me.AdvOFOrigenImplosion.DisplayField = "NOrden"
    Me.AdvOFOrigenImplosion.EntityName = "OrdenFabricacion"
    Me.AdvOFOrigenImplosion.Location = New System.Drawing.Point(152, 6)
    Me.AdvOFOrigenImplosion.Name = "AdvOFOrigenImplosion"
    Me.AdvOFOrigenImplosion.SecondaryDataFields = "IDOrden"
    Me.AdvOFOrigenImplosion.Size = New System.Drawing.Size(128, 23)
    Me.AdvOFOrigenImplosion.TabIndex = 1
    Me.AdvOFOrigenImplosion.ViewName = "tbordenfabricacion"
    '
    'lblOrigenImplosion
    '
    Me.lblOrigenImplosion.Location = New System.Drawing.Point(8, 8)
    Me.lblOrigenImplosion.Name = "lblOrigenImplosion"
    Me.lblOrigenImplosion.Size = New System.Drawing.Size(102, 13)
    Me.lblOrigenImplosion.TabIndex = 0
    Me.lblOrigenImplosion.Text = "Orden Implosión"
    Me.lblOrigenImplosion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'Splitter1
    '
    Me.Splitter1.Location = New System.Drawing.Point(289, 0)
    Me.Splitter1.Name = "Splitter1"
    Me.Splitter1.Size = New System.Drawing.Size(5, 532)
    Me.Splitter1.TabIndex = 47
    Me.Splitter1.TabStop = False
    '
    'TabOF
    '
    Me.TabOF.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
    Me.TabOF.Dock = System.Windows.Forms.DockStyle.Fill
    Me.TabOF.Location = New System.Drawing.Point(294, 0)
    Me.TabOF.Name = "TabOF"
    Me.TabOF.Size = New System.Drawing.Size(554, 532)
    Me.TabOF.TabIndex = 48
    Me.TabOF.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageDetalles})
    Me.TabOF.UseThemes = True
    '
    'UiTabPageDetalles
    '
    Me.UiTabPageDetalles.Controls.Add(Me.FrmDatosOFNodo)
    Me.UiTabPageDetalles.Controls.Add(Me.FrmDatosOFPadre)
    Me.UiTabPageDetalles.Key = "Detalles"
    Me.UiTabPageDetalles.Location = New System.Drawing.Point(1, 21)
    Me.UiTabPageDetalles.Name = "UiTabPageDetalles"
    Me.UiTabPageDetalles.Size = New System.Drawing.Size(552, 510)
    Me.UiTabPageDetalles.TabStop = True
    Me.UiTabPageDetalles.Text = "Datos Ordenes Fabricación"
    '
    'FrmDatosOFNodo
    '
    Me.FrmDatosOFNodo.Controls.Add(Me.TxtArticuloNodo)
    Me.FrmDatosOFNodo.Controls.Add(Me.TxtOrdenNodo)
    Me.FrmDatosOFNodo.Controls.Add(Me.LblOrdenNodo)
    Me.FrmDatosOFNodo.Controls.Add(Me.fraCantidadesNodo)
    Me.FrmDatosOFNodo.Controls.Add(Me.fraFechasNodo)
    Me.FrmDatosOFNodo.Controls.Add(Me.LblIDArticuloNodo)
    Me.FrmDatosOFNodo.Controls.Add(Me.UlblDescArticuloNodo)
    Me.FrmDatosOFNodo.Controls.Add(Me.LblEstadoNodo)
    Me.FrmDatosOFNodo.Controls.Add(Me.cboEstadoNodo)
    Me.FrmDatosOFNodo.Dock = System.Windows.Forms.DockStyle.Fill
    Me.FrmDatosOFNodo.Location = New System.Drawing.Point(0, 240)
    Me.FrmDatosOFNodo.Name = "FrmDatosOFNodo"
    Me.FrmDatosOFNodo.Size = New System.Drawing.Size(552, 270)
    Me.FrmDatosOFNodo.TabIndex = 1
    Me.FrmDatosOFNodo.TabStop = False
    Me.FrmDatosOFNodo.Text = "Datos OF Hijo"
    '
    'TxtArticuloNodo
    '
    Me.TxtArticuloNodo.DisabledBackColor = System.Drawing.Color.White
    Me.TxtArticuloNodo.Location = New System.Drawing.Point(104, 56)
    Me.TxtArticuloNodo.Name = "TxtArticuloNodo"
    Me.TxtArticuloNodo.Size = New System.Drawing.Size(120, 21)
    Me.TxtArticuloNodo.TabIndex = 73
    '
    'TxtOrdenNodo
    '
    Me.TxtOrdenNodo.DisabledBackColor = System.Drawing.Color.White
    Me.TxtOrdenNodo.Location = New System.Drawing.Point(104, 24)
    Me.TxtOrdenNodo.Name = "TxtOrdenNodo"
    Me.TxtOrdenNodo.Size = New System.Drawing.Size(120, 21)
    Me.TxtOrdenNodo.TabIndex = 72
    '
    'LblOrdenNodo
    '
    Me.LblOrdenNodo.Location = New System.Drawing.Point(8, 24)
    Me.LblOrdenNodo.Name = "LblOrdenNodo"
    Me.LblOrdenNodo.Size = New System.Drawing.Size(42, 13)
    Me.LblOrdenNodo.TabIndex = 71
    Me.LblOrdenNodo.Text = "Orden"
    Me.LblOrdenNodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'fraCantidadesNodo
    '
    Me.fraCantidadesNodo.Controls.Add(Me.LblDudosasNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.NtbDudosasNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.LblQFabricarNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.NtbQFabricarNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.LblQRechazadaNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.NtbQRechazadaNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.LblQFabricadaNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.NtbQFabricadaNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.LblQIniciadaNodo)
    Me.fraCantidadesNodo.Controls.Add(Me.NtbQIniciadaNodo)
    Me.fraCantidadesNodo.Enabled = False
    Me.fraCantidadesNodo.Location = New System.Drawing.Point(8, 80)
    Me.fraCantidadesNodo.Name = "fraCantidadesNodo"
    Me.fraCantidadesNodo.Size = New System.Drawing.Size(256, 144)
    Me.fraCantidadesNodo.TabIndex = 66
    Me.fraCantidadesNodo.TabStop = False
    Me.fraCantidadesNodo.Text = "Cantidades"
    '
    'LblDudosasNodo
    '
    Me.LblDudosasNodo.Location = New System.Drawing.Point(9, 112)
    Me.LblDudosasNodo.Name = "LblDudosasNodo"
    Me.LblDudosasNodo.Size = New System.Drawing.Size(56, 13)
    Me.LblDudosasNodo.TabIndex = 0
    Me.LblDudosasNodo.Tag = ""
    Me.LblDudosasNodo.Text = "Dudosas"
    Me.LblDudosasNodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbDudosasNodo
    '
    Me.NtbDudosasNodo.DisabledBackColor = System.Drawing.Color.White
    Me.NtbDudosasNodo.Location = New System.Drawing.Point(128, 112)
    Me.NtbDudosasNodo.Name = "NtbDudosasNodo"
    Me.NtbDudosasNodo.ReadOnly = True
    Me.NtbDudosasNodo.Size = New System.Drawing.Size(112, 21)
    Me.NtbDudosasNodo.TabIndex = 39
    Me.NtbDudosasNodo.TabStop = False
    '
    'LblQFabricarNodo
    '
    Me.LblQFabricarNodo.Location = New System.Drawing.Point(8, 16)
    Me.LblQFabricarNodo.Name = "LblQFabricarNodo"
    Me.LblQFabricarNodo.Size = New System.Drawing.Size(65, 13)
    Me.LblQFabricarNodo.TabIndex = 40
    Me.LblQFabricarNodo.Text = "A Fabricar"
    Me.LblQFabricarNodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbQFabricarNodo
    '
    Me.NtbQFabricarNodo.DisabledBackColor = System.Drawing.Color.White
    Me.NtbQFabricarNodo.Location = New System.Drawing.Point(128, 16)
    Me.NtbQFabricarNodo.Name = "NtbQFabricarNodo"
    Me.NtbQFabricarNodo.Size = New System.Drawing.Size(112, 21)
    Me.NtbQFabricarNodo.TabIndex = 12
    '
    'LblQRechazadaNodo
    '
    Me.LblQRechazadaNodo.Location = New System.Drawing.Point(8, 88)
    Me.LblQRechazadaNodo.Name = "LblQRechazadaNodo"
    Me.LblQRechazadaNodo.Size = New System.Drawing.Size(75, 13)
    Me.LblQRechazadaNodo.TabIndex = 41
    Me.LblQRechazadaNodo.Text = "Rechazadas"
    Me.LblQRechazadaNodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbQRechazadaNodo
    '
    Me.NtbQRechazadaNodo.DisabledBackColor = System.Drawing.Color.White
    Me.NtbQRechazadaNodo.Location = New System.Drawing.Point(128, 88)
    Me.NtbQRechazadaNodo.Name = "NtbQRechazadaNodo"
    Me.NtbQRechazadaNodo.ReadOnly = True
    Me.NtbQRechazadaNodo.Size = New System.Drawing.Size(112, 21)
    Me.NtbQRechazadaNodo.TabIndex = 34
    Me.NtbQRechazadaNodo.TabStop = False
    '
    'LblQFabricadaNodo
    '
    Me.LblQFabricadaNodo.Location = New System.Drawing.Point(8, 64)
    Me.LblQFabricadaNodo.Name = "LblQFabricadaNodo"
    Me.LblQFabricadaNodo.Size = New System.Drawing.Size(62, 13)
    Me.LblQFabricadaNodo.TabIndex = 42
    Me.LblQFabricadaNodo.Text = "Fabricada"
    Me.LblQFabricadaNodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbQFabricadaNodo
    '
    Me.NtbQFabricadaNodo.DisabledBackColor = System.Drawing.Color.White
    Me.NtbQFabricadaNodo.Location = New System.Drawing.Point(128, 64)
    Me.NtbQFabricadaNodo.Name = "NtbQFabricadaNodo"
    Me.NtbQFabricadaNodo.ReadOnly = True
    Me.NtbQFabricadaNodo.Size = New System.Drawing.Size(112, 21)
    Me.NtbQFabricadaNodo.TabIndex = 33
    Me.NtbQFabricadaNodo.TabStop = False
    '
    'LblQIniciadaNodo
    '
    Me.LblQIniciadaNodo.Location = New System.Drawing.Point(8, 40)
    Me.LblQIniciadaNodo.Name = "LblQIniciadaNodo"
    Me.LblQIniciadaNodo.Size = New System.Drawing.Size(52, 13)
    Me.LblQIniciadaNodo.TabIndex = 43
    Me.LblQIniciadaNodo.Text = "Iniciada"
    Me.LblQIniciadaNodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbQIniciadaNodo
    '
    Me.NtbQIniciadaNodo.DisabledBackColor = System.Drawing.Color.White
    Me.NtbQIniciadaNodo.Location = New System.Drawing.Point(128, 40)
    Me.NtbQIniciadaNodo.Name = "NtbQIniciadaNodo"
    Me.NtbQIniciadaNodo.ReadOnly = True
    Me.NtbQIniciadaNodo.Size = New System.Drawing.Size(112, 21)
    Me.NtbQIniciadaNodo.TabIndex = 32
    Me.NtbQIniciadaNodo.TabStop = False
    '
    'fraFechasNodo
    '
    Me.fraFechasNodo.Controls.Add(Me.TxtFechaFinProgNodo)
    Me.fraFechasNodo.Controls.Add(Me.TxtFechaInicioProgNodo)
    Me.fraFechasNodo.Controls.Add(Me.LblFechaFinProgNodo)
    Me.fraFechasNodo.Controls.Add(Me.LblFechaInicioProgNodo)
    Me.fraFechasNodo.Controls.Add(Me.Line2Nodo)
    Me.fraFechasNodo.Controls.Add(Me.LblFechaCreacionNodo)
    Me.fraFechasNodo.Controls.Add(Me.ClbFechaCreacionNodo)
    Me.fraFechasNodo.Controls.Add(Me.LblFechaFinNodo)
    Me.fraFechasNodo.Controls.Add(Me.ClbFechaFinNodo)
    Me.fraFechasNodo.Controls.Add(Me.LblFechaInicioNodo)
    Me.fraFechasNodo.Controls.Add(Me.ClbFechaInicioNodo)
    Me.fraFechasNodo.Controls.Add(Me.LblFechaFinRealNodo)
    Me.fraFechasNodo.Controls.Add(Me.LblFechaInicioRealNodo)
    Me.fraFechasNodo.Controls.Add(Me.ChkVerRealNodo)
    Me.fraFechasNodo.Controls.Add(Me.TxtFechaInicioRealNodo)
    Me.fraFechasNodo.Controls.Add(Me.TxtFechaFinRealNodo)
    Me.fraFechasNodo.Location = New System.Drawing.Point(296, 80)
    Me.fraFechasNodo.Name = "fraFechasNodo"
    Me.fraFechasNodo.Size = New System.Drawing.Size(248, 152)
    Me.fraFechasNodo.TabIndex = 67
    Me.fraFechasNodo.TabStop = False
    Me.fraFechasNodo.Text = "Fechas"
    '
    'TxtFechaFinProgNodo
    '
    Me.TxtFechaFinProgNodo.DisabledBackColor = System.Drawing.Color.White
    Me.TxtFechaFinProgNodo.Enabled = False
    Me.TxtFechaFinProgNodo.Location = New System.Drawing.Point(120, 120)
    Me.TxtFechaFinProgNodo.Name = "TxtFechaFinProgNodo"
    Me.TxtFechaFinProgNodo.ShowDropDown = False
    Me.TxtFechaFinProgNodo.Size = New System.Drawing.Size(80, 21)
    Me.TxtFechaFinProgNodo.TabIndex = 53
    '
    'TxtFechaInicioProgNodo
    '
    Me.TxtFechaInicioProgNodo.DisabledBackColor = System.Drawing.Color.White
    Me.TxtFechaInicioProgNodo.Enabled = False
    Me.TxtFechaInicioProgNodo.Location = New System.Drawing.Point(120, 96)
    Me.TxtFechaInicioProgNodo.Name = "TxtFechaInicioProgNodo"
    Me.TxtFechaInicioProgNodo.ShowDropDown = False
    Me.TxtFechaInicioProgNodo.Size = New System.Drawing.Size(80, 21)
    Me.TxtFechaInicioProgNodo.TabIndex = 50
    '
    'LblFechaFinProgNodo
    '
    Me.LblFechaFinProgNodo.Location = New System.Drawing.Point(8, 120)
    Me.LblFechaFinProgNodo.Name = "LblFechaFinProgNodo"
    Me.LblFechaFinProgNodo.Size = New System.Drawing.Size(90, 13)
    Me.LblFechaFinProgNodo.TabIndex = 0
    Me.LblFechaFinProgNodo.Text = "Fecha Fin Prog"
    '
    'LblFechaInicioProgNodo
    '
    Me.LblFechaInicioProgNodo.Location = New System.Drawing.Point(8, 96)
    Me.LblFechaInicioProgNodo.Name = "LblFechaInicioProgNodo"
    Me.LblFechaInicioProgNodo.Size = New System.Drawing.Size(105, 13)
    Me.LblFechaInicioProgNodo.TabIndex = 43
    Me.LblFechaInicioProgNodo.Text = "Fecha Inicio Prog"
    '
    'Line2Nodo
    '
    Me.Line2Nodo.Location = New System.Drawing.Point(0, 87)
    Me.Line2Nodo.Name = "Line2Nodo"
    Me.Line2Nodo.Size = New System.Drawing.Size(248, 3)
    Me.Line2Nodo.TabIndex = 44
    '
    'LblFechaCreacionNodo
    '
    Me.LblFechaCreacionNodo.Location = New System.Drawing.Point(9, 16)
    Me.LblFechaCreacionNodo.Name = "LblFechaCreacionNodo"
    Me.LblFechaCreacionNodo.Size = New System.Drawing.Size(95, 13)
    Me.LblFechaCreacionNodo.TabIndex = 45
    Me.LblFechaCreacionNodo.Text = "Fecha Creación"
    '
    'ClbFechaCreacionNodo
    '
    Me.ClbFechaCreacionNodo.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaCreacionNodo.Enabled = False
    Me.ClbFechaCreacionNodo.Location = New System.Drawing.Point(120, 16)
    Me.ClbFechaCreacionNodo.Name = "ClbFechaCreacionNodo"
    Me.ClbFechaCreacionNodo.ShowDropDown = False
    Me.ClbFechaCreacionNodo.Size = New System.Drawing.Size(120, 21)
    Me.ClbFechaCreacionNodo.TabIndex = 13
    '
    'LblFechaFinNodo
    '
    Me.LblFechaFinNodo.Location = New System.Drawing.Point(9, 62)
    Me.LblFechaFinNodo.Name = "LblFechaFinNodo"
    Me.LblFechaFinNodo.Size = New System.Drawing.Size(60, 13)
    Me.LblFechaFinNodo.TabIndex = 46
    Me.LblFechaFinNodo.Text = "Fecha Fin"
    '
    'ClbFechaFinNodo
    '
    Me.ClbFechaFinNodo.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaFinNodo.Enabled = False
    Me.ClbFechaFinNodo.Location = New System.Drawing.Point(120, 64)
    Me.ClbFechaFinNodo.Name = "ClbFechaFinNodo"
    Me.ClbFechaFinNodo.ShowDropDown = False
    Me.ClbFechaFinNodo.Size = New System.Drawing.Size(120, 21)
    Me.ClbFechaFinNodo.TabIndex = 15
    '
    'LblFechaInicioNodo
    '
    Me.LblFechaInicioNodo.Location = New System.Drawing.Point(9, 39)
    Me.LblFechaInicioNodo.Name = "LblFechaInicioNodo"
    Me.LblFechaInicioNodo.Size = New System.Drawing.Size(75, 13)
    Me.LblFechaInicioNodo.TabIndex = 47
    Me.LblFechaInicioNodo.Text = "Fecha Inicio"
    '
    'ClbFechaInicioNodo
    '
    Me.ClbFechaInicioNodo.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaInicioNodo.Enabled = False
    Me.ClbFechaInicioNodo.Location = New System.Drawing.Point(120, 39)
    Me.ClbFechaInicioNodo.Name = "ClbFechaInicioNodo"
    Me.ClbFechaInicioNodo.ShowDropDown = False
    Me.ClbFechaInicioNodo.Size = New System.Drawing.Size(120, 21)
    Me.ClbFechaInicioNodo.TabIndex = 14
    '
    'LblFechaFinRealNodo
    '
    Me.LblFechaFinRealNodo.Location = New System.Drawing.Point(8, 120)
    Me.LblFechaFinRealNodo.Name = "LblFechaFinRealNodo"
    Me.LblFechaFinRealNodo.Size = New System.Drawing.Size(89, 13)
    Me.LblFechaFinRealNodo.TabIndex = 48
    Me.LblFechaFinRealNodo.Text = "Fecha Fin Real"
    Me.LblFechaFinRealNodo.Visible = False
    '
    'LblFechaInicioRealNodo
    '
    Me.LblFechaInicioRealNodo.Location = New System.Drawing.Point(8, 96)
    Me.LblFechaInicioRealNodo.Name = "LblFechaInicioRealNodo"
    Me.LblFechaInicioRealNodo.Size = New System.Drawing.Size(104, 13)
    Me.LblFechaInicioRealNodo.TabIndex = 49
    Me.LblFechaInicioRealNodo.Text = "Fecha Inicio Real"
    Me.LblFechaInicioRealNodo.Visible = False
    '
    'ChkVerRealNodo
    '
    Me.ChkVerRealNodo.Location = New System.Drawing.Point(209, 111)
    Me.ChkVerRealNodo.Name = "ChkVerRealNodo"
    Me.ChkVerRealNodo.Size = New System.Drawing.Size(32, 16)
    Me.ChkVerRealNodo.TabIndex = 16
    Me.ChkVerRealNodo.Text = "R"
    '
    'TxtFechaInicioRealNodo
    '
    Me.TxtFechaInicioRealNodo.DisabledBackColor = System.Drawing.Color.White
    Me.TxtFechaInicioRealNodo.Enabled = False
    Me.TxtFechaInicioRealNodo.Location = New System.Drawing.Point(120, 96)
    Me.TxtFechaInicioRealNodo.Name = "TxtFechaInicioRealNodo"
    Me.TxtFechaInicioRealNodo.ShowDropDown = False
    Me.TxtFechaInicioRealNodo.Size = New System.Drawing.Size(80, 21)
    Me.TxtFechaInicioRealNodo.TabIndex = 51
    '
    'TxtFechaFinRealNodo
    '
    Me.TxtFechaFinRealNodo.DisabledBackColor = System.Drawing.Color.White
    Me.TxtFechaFinRealNodo.Enabled = False
    Me.TxtFechaFinRealNodo.Location = New System.Drawing.Point(120, 120)
    Me.TxtFechaFinRealNodo.Name = "TxtFechaFinRealNodo"
    Me.TxtFechaFinRealNodo.ShowDropDown = False
    Me.TxtFechaFinRealNodo.Size = New System.Drawing.Size(80, 21)
    Me.TxtFechaFinRealNodo.TabIndex = 52
    '
    'LblIDArticuloNodo
    '
    Me.LblIDArticuloNodo.Location = New System.Drawing.Point(8, 56)
    Me.LblIDArticuloNodo.Name = "LblIDArticuloNodo"
    Me.LblIDArticuloNodo.Size = New System.Drawing.Size(50, 13)
    Me.LblIDArticuloNodo.TabIndex = 68
    Me.LblIDArticuloNodo.Text = "Artículo"
    Me.LblIDArticuloNodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'UlblDescArticuloNodo
    '
    Me.UlblDescArticuloNodo.Location = New System.Drawing.Point(240, 56)
    Me.UlblDescArticuloNodo.Name = "UlblDescArticuloNodo"
    Me.UlblDescArticuloNodo.Size = New System.Drawing.Size(304, 24)
    Me.UlblDescArticuloNodo.TabIndex = 69
    '
    'LblEstadoNodo
    '
    Me.LblEstadoNodo.Location = New System.Drawing.Point(368, 24)
    Me.LblEstadoNodo.Name = "LblEstadoNodo"
    Me.LblEstadoNodo.Size = New System.Drawing.Size(45, 13)
    Me.LblEstadoNodo.TabIndex = 70
    Me.LblEstadoNodo.Text = "Estado"
    Me.LblEstadoNodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cboEstadoNodo
    '
    cboEstadoNodo_DesignTimeLayout.LayoutString = resources.GetString("cboEstadoNodo_DesignTimeLayout.LayoutString")
    Me.cboEstadoNodo.DesignTimeLayout = cboEstadoNodo_DesignTimeLayout
    Me.cboEstadoNodo.DisabledBackColor = System.Drawing.Color.White
    Me.cboEstadoNodo.DisplayMember = "Text"
    Me.cboEstadoNodo.Enabled = False
    Me.cboEstadoNodo.Location = New System.Drawing.Point(432, 24)
    Me.cboEstadoNodo.Name = "cboEstadoNodo"
    Me.cboEstadoNodo.SelectedIndex = -1
    Me.cboEstadoNodo.SelectedItem = Nothing
    Me.cboEstadoNodo.Size = New System.Drawing.Size(112, 21)
    Me.cboEstadoNodo.TabIndex = 65
    Me.cboEstadoNodo.ValueMember = "Value"
    '
    'FrmDatosOFPadre
    '
    Me.FrmDatosOFPadre.Controls.Add(Me.TxtArticuloPadre)
    Me.FrmDatosOFPadre.Controls.Add(Me.TxtOrdenPadre)
    Me.FrmDatosOFPadre.Controls.Add(Me.LblOrdenPadre)
    Me.FrmDatosOFPadre.Controls.Add(Me.fraCantidadesPadre)
    Me.FrmDatosOFPadre.Controls.Add(Me.fraFechasPadre)
    Me.FrmDatosOFPadre.Controls.Add(Me.LblIDArticuloPadre)
    Me.FrmDatosOFPadre.Controls.Add(Me.UlblDescArticuloPadre)
    Me.FrmDatosOFPadre.Controls.Add(Me.LblEstadoPadre)
    Me.FrmDatosOFPadre.Controls.Add(Me.cboEstadoPadre)
    Me.FrmDatosOFPadre.Dock = System.Windows.Forms.DockStyle.Top
    Me.FrmDatosOFPadre.Location = New System.Drawing.Point(0, 0)
    Me.FrmDatosOFPadre.Name = "FrmDatosOFPadre"
    Me.FrmDatosOFPadre.Size = New System.Drawing.Size(552, 240)
    Me.FrmDatosOFPadre.TabIndex = 0
    Me.FrmDatosOFPadre.TabStop = False
    Me.FrmDatosOFPadre.Text = "Datos OF Padre"
    '
    'TxtArticuloPadre
    '
    Me.TxtArticuloPadre.DisabledBackColor = System.Drawing.Color.White
    Me.TxtArticuloPadre.Location = New System.Drawing.Point(104, 52)
    Me.TxtArticuloPadre.Name = "TxtArticuloPadre"
    Me.TxtArticuloPadre.Size = New System.Drawing.Size(120, 21)
    Me.TxtArticuloPadre.TabIndex = 73
    '
    'TxtOrdenPadre
    '
    Me.TxtOrdenPadre.DisabledBackColor = System.Drawing.Color.White
    Me.TxtOrdenPadre.Location = New System.Drawing.Point(104, 20)
    Me.TxtOrdenPadre.Name = "TxtOrdenPadre"
    Me.TxtOrdenPadre.Size = New System.Drawing.Size(120, 21)
    Me.TxtOrdenPadre.TabIndex = 72
    '
    'LblOrdenPadre
    '
    Me.LblOrdenPadre.Location = New System.Drawing.Point(8, 20)
    Me.LblOrdenPadre.Name = "LblOrdenPadre"
    Me.LblOrdenPadre.Size = New System.Drawing.Size(42, 13)
    Me.LblOrdenPadre.TabIndex = 71
    Me.LblOrdenPadre.Text = "Orden"
    Me.LblOrdenPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'fraCantidadesPadre
    '
    Me.fraCantidadesPadre.Controls.Add(Me.LblDudosasPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.NtbDudosasPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.LblQFabricarPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.NtbQFabricarPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.LblQRechazadaPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.NtbQRechazadaPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.LblQFabricadaPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.NtbQFabricadaPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.LblQIniciadaPadre)
    Me.fraCantidadesPadre.Controls.Add(Me.NtbQIniciadaPadre)
    Me.fraCantidadesPadre.Enabled = False
    Me.fraCantidadesPadre.Location = New System.Drawing.Point(8, 76)
    Me.fraCantidadesPadre.Name = "fraCantidadesPadre"
    Me.fraCantidadesPadre.Size = New System.Drawing.Size(256, 144)
    Me.fraCantidadesPadre.TabIndex = 66
    Me.fraCantidadesPadre.TabStop = False
    Me.fraCantidadesPadre.Text = "Cantidades"
    '
    'LblDudosasPadre
    '
    Me.LblDudosasPadre.Location = New System.Drawing.Point(9, 112)
    Me.LblDudosasPadre.Name = "LblDudosasPadre"
    Me.LblDudosasPadre.Size = New System.Drawing.Size(56, 13)
    Me.LblDudosasPadre.TabIndex = 0
    Me.LblDudosasPadre.Text = "Dudosas"
    Me.LblDudosasPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbDudosasPadre
    '
    Me.NtbDudosasPadre.DisabledBackColor = System.Drawing.Color.White
    Me.NtbDudosasPadre.Location = New System.Drawing.Point(128, 112)
    Me.NtbDudosasPadre.Name = "NtbDudosasPadre"
    Me.NtbDudosasPadre.ReadOnly = True
    Me.NtbDudosasPadre.Size = New System.Drawing.Size(112, 21)
    Me.NtbDudosasPadre.TabIndex = 39
    Me.NtbDudosasPadre.TabStop = False
    '
    'LblQFabricarPadre
    '
    Me.LblQFabricarPadre.Location = New System.Drawing.Point(8, 16)
    Me.LblQFabricarPadre.Name = "LblQFabricarPadre"
    Me.LblQFabricarPadre.Size = New System.Drawing.Size(65, 13)
    Me.LblQFabricarPadre.TabIndex = 40
    Me.LblQFabricarPadre.Text = "A Fabricar"
    Me.LblQFabricarPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbQFabricarPadre
    '
    Me.NtbQFabricarPadre.DisabledBackColor = System.Drawing.Color.White
    Me.NtbQFabricarPadre.Location = New System.Drawing.Point(128, 16)
    Me.NtbQFabricarPadre.Name = "NtbQFabricarPadre"
    Me.NtbQFabricarPadre.Size = New System.Drawing.Size(112, 21)
    Me.NtbQFabricarPadre.TabIndex = 12
    '
    'LblQRechazadaPadre
    '
    Me.LblQRechazadaPadre.Location = New System.Drawing.Point(8, 88)
    Me.LblQRechazadaPadre.Name = "LblQRechazadaPadre"
    Me.LblQRechazadaPadre.Size = New System.Drawing.Size(75, 13)
    Me.LblQRechazadaPadre.TabIndex = 41
    Me.LblQRechazadaPadre.Text = "Rechazadas"
    Me.LblQRechazadaPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbQRechazadaPadre
    '
    Me.NtbQRechazadaPadre.DisabledBackColor = System.Drawing.Color.White
    Me.NtbQRechazadaPadre.Location = New System.Drawing.Point(128, 88)
    Me.NtbQRechazadaPadre.Name = "NtbQRechazadaPadre"
    Me.NtbQRechazadaPadre.ReadOnly = True
    Me.NtbQRechazadaPadre.Size = New System.Drawing.Size(112, 21)
    Me.NtbQRechazadaPadre.TabIndex = 34
    Me.NtbQRechazadaPadre.TabStop = False
    '
    'LblQFabricadaPadre
    '
    Me.LblQFabricadaPadre.Location = New System.Drawing.Point(8, 64)
    Me.LblQFabricadaPadre.Name = "LblQFabricadaPadre"
    Me.LblQFabricadaPadre.Size = New System.Drawing.Size(62, 13)
    Me.LblQFabricadaPadre.TabIndex = 42
    Me.LblQFabricadaPadre.Text = "Fabricada"
    Me.LblQFabricadaPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbQFabricadaPadre
    '
    Me.NtbQFabricadaPadre.DisabledBackColor = System.Drawing.Color.White
    Me.NtbQFabricadaPadre.Location = New System.Drawing.Point(128, 64)
    Me.NtbQFabricadaPadre.Name = "NtbQFabricadaPadre"
    Me.NtbQFabricadaPadre.ReadOnly = True
    Me.NtbQFabricadaPadre.Size = New System.Drawing.Size(112, 21)
    Me.NtbQFabricadaPadre.TabIndex = 33
    Me.NtbQFabricadaPadre.TabStop = False
    '
    'LblQIniciadaPadre
    '
    Me.LblQIniciadaPadre.Location = New System.Drawing.Point(8, 40)
    Me.LblQIniciadaPadre.Name = "LblQIniciadaPadre"
    Me.LblQIniciadaPadre.Size = New System.Drawing.Size(52, 13)
    Me.LblQIniciadaPadre.TabIndex = 43
    Me.LblQIniciadaPadre.Text = "Iniciada"
    Me.LblQIniciadaPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'NtbQIniciadaPadre
    '
    Me.NtbQIniciadaPadre.DisabledBackColor = System.Drawing.Color.White
    Me.NtbQIniciadaPadre.Location = New System.Drawing.Point(128, 40)
    Me.NtbQIniciadaPadre.Name = "NtbQIniciadaPadre"
    Me.NtbQIniciadaPadre.ReadOnly = True
    Me.NtbQIniciadaPadre.Size = New System.Drawing.Size(112, 21)
    Me.NtbQIniciadaPadre.TabIndex = 32
    Me.NtbQIniciadaPadre.TabStop = False
    '
    'fraFechasPadre
    '
    Me.fraFechasPadre.Controls.Add(Me.TxtFechaFinProgPadre)
    Me.fraFechasPadre.Controls.Add(Me.TxtFechaInicioProgPadre)
    Me.fraFechasPadre.Controls.Add(Me.LblFechaFinProgPadre)
    Me.fraFechasPadre.Controls.Add(Me.LblFechaInicioProgPadre)
    Me.fraFechasPadre.Controls.Add(Me.Line2Padre)
    Me.fraFechasPadre.Controls.Add(Me.LblFechaCreacionPadre)
    Me.fraFechasPadre.Controls.Add(Me.ClbFechaCreacionPadre)
    Me.fraFechasPadre.Controls.Add(Me.LblFechaFinPadre)
    Me.fraFechasPadre.Controls.Add(Me.ClbFechaFinPadre)
    Me.fraFechasPadre.Controls.Add(Me.LblFechaInicioPadre)
    Me.fraFechasPadre.Controls.Add(Me.ClbFechaInicioPadre)
    Me.fraFechasPadre.Controls.Add(Me.LblFechaFinRealPadre)
    Me.fraFechasPadre.Controls.Add(Me.LblFechaInicioRealPadre)
    Me.fraFechasPadre.Controls.Add(Me.ChkVerRealPadre)
    Me.fraFechasPadre.Controls.Add(Me.TxtFechaInicioRealPadre)
    Me.fraFechasPadre.Controls.Add(Me.TxtFechaFinRealPadre)
    Me.fraFechasPadre.Location = New System.Drawing.Point(296, 76)
    Me.fraFechasPadre.Name = "fraFechasPadre"
    Me.fraFechasPadre.Size = New System.Drawing.Size(248, 152)
    Me.fraFechasPadre.TabIndex = 67
    Me.fraFechasPadre.TabStop = False
    Me.fraFechasPadre.Text = "Fechas"
    '
    'TxtFechaFinProgPadre
    '
    Me.TxtFechaFinProgPadre.DisabledBackColor = System.Drawing.Color.White
    Me.TxtFechaFinProgPadre.Enabled = False
    Me.TxtFechaFinProgPadre.Location = New System.Drawing.Point(120, 120)
    Me.TxtFechaFinProgPadre.Name = "TxtFechaFinProgPadre"
    Me.TxtFechaFinProgPadre.ShowDropDown = False
    Me.TxtFechaFinProgPadre.Size = New System.Drawing.Size(80, 21)
    Me.TxtFechaFinProgPadre.TabIndex = 53
    '
    'TxtFechaInicioProgPadre
    '
    Me.TxtFechaInicioProgPadre.DisabledBackColor = System.Drawing.Color.White
    Me.TxtFechaInicioProgPadre.Enabled = False
    Me.TxtFechaInicioProgPadre.Location = New System.Drawing.Point(120, 96)
    Me.TxtFechaInicioProgPadre.Name = "TxtFechaInicioProgPadre"
    Me.TxtFechaInicioProgPadre.ShowDropDown = False
    Me.TxtFechaInicioProgPadre.Size = New System.Drawing.Size(80, 21)
    Me.TxtFechaInicioProgPadre.TabIndex = 50
    '
    'LblFechaFinProgPadre
    '
    Me.LblFechaFinProgPadre.Location = New System.Drawing.Point(8, 120)
    Me.LblFechaFinProgPadre.Name = "LblFechaFinProgPadre"
    Me.LblFechaFinProgPadre.Size = New System.Drawing.Size(90, 13)
    Me.LblFechaFinProgPadre.TabIndex = 0
    Me.LblFechaFinProgPadre.Text = "Fecha Fin Prog"
    '
    'LblFechaInicioProgPadre
    '
    Me.LblFechaInicioProgPadre.Location = New System.Drawing.Point(8, 96)
    Me.LblFechaInicioProgPadre.Name = "LblFechaInicioProgPadre"
    Me.LblFechaInicioProgPadre.Size = New System.Drawing.Size(105, 13)
    Me.LblFechaInicioProgPadre.TabIndex = 43
    Me.LblFechaInicioProgPadre.Text = "Fecha Inicio Prog"
    '
    'Line2Padre
    '
    Me.Line2Padre.Location = New System.Drawing.Point(0, 87)
    Me.Line2Padre.Name = "Line2Padre"
    Me.Line2Padre.Size = New System.Drawing.Size(248, 3)
    Me.Line2Padre.TabIndex = 44
    '
    'LblFechaCreacionPadre
    '
    Me.LblFechaCreacionPadre.Location = New System.Drawing.Point(9, 16)
    Me.LblFechaCreacionPadre.Name = "LblFechaCreacionPadre"
    Me.LblFechaCreacionPadre.Size = New System.Drawing.Size(95, 13)
    Me.LblFechaCreacionPadre.TabIndex = 45
    Me.LblFechaCreacionPadre.Text = "Fecha Creación"
    '
    'ClbFechaCreacionPadre
    '
    Me.ClbFechaCreacionPadre.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaCreacionPadre.Enabled = False
    Me.ClbFechaCreacionPadre.Location = New System.Drawing.Point(120, 16)
    Me.ClbFechaCreacionPadre.Name = "ClbFechaCreacionPadre"
    Me.ClbFechaCreacionPadre.ShowDropDown = False
    Me.ClbFechaCreacionPadre.Size = New System.Drawing.Size(120, 21)
    Me.ClbFechaCreacionPadre.TabIndex = 13
    '
    'LblFechaFinPadre
    '
    Me.LblFechaFinPadre.Location = New System.Drawing.Point(9, 62)
    Me.LblFechaFinPadre.Name = "LblFechaFinPadre"
    Me.LblFechaFinPadre.Size = New System.Drawing.Size(60, 13)
    Me.LblFechaFinPadre.TabIndex = 46
    Me.LblFechaFinPadre.Text = "Fecha Fin"
    '
    'ClbFechaFinPadre
    '
    Me.ClbFechaFinPadre.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaFinPadre.Enabled = False
    Me.ClbFechaFinPadre.Location = New System.Drawing.Point(120, 64)
    Me.ClbFechaFinPadre.Name = "ClbFechaFinPadre"
    Me.ClbFechaFinPadre.ShowDropDown = False
    Me.ClbFechaFinPadre.Size = New System.Drawing.Size(120, 21)
    Me.ClbFechaFinPadre.TabIndex = 15
    '
    'LblFechaInicioPadre
    '
    Me.LblFechaInicioPadre.Location = New System.Drawing.Point(9, 39)
    Me.LblFechaInicioPadre.Name = "LblFechaInicioPadre"
    Me.LblFechaInicioPadre.Size = New System.Drawing.Size(75, 13)
    Me.LblFechaInicioPadre.TabIndex = 47
    Me.LblFechaInicioPadre.Text = "Fecha Inicio"
    '
    'ClbFechaInicioPadre
    '
    Me.ClbFechaInicioPadre.DisabledBackColor = System.Drawing.Color.White
    Me.ClbFechaInicioPadre.Enabled = False
    Me.ClbFechaInicioPadre.Location = New System.Drawing.Point(120, 39)
    Me.ClbFechaInicioPadre.Name = "ClbFechaInicioPadre"
    Me.ClbFechaInicioPadre.ShowDropDown = False
    Me.ClbFechaInicioPadre.Size = New System.Drawing.Size(120, 21)
    Me.ClbFechaInicioPadre.TabIndex = 14
    '
    'LblFechaFinRealPadre
    '
    Me.LblFechaFinRealPadre.Location = New System.Drawing.Point(8, 120)
    Me.LblFechaFinRealPadre.Name = "LblFechaFinRealPadre"
    Me.LblFechaFinRealPadre.Size = New System.Drawing.Size(89, 13)
    Me.LblFechaFinRealPadre.TabIndex = 48
    Me.LblFechaFinRealPadre.Text = "Fecha Fin Real"
    Me.LblFechaFinRealPadre.Visible = False
    '
    'LblFechaInicioRealPadre
    '
    Me.LblFechaInicioRealPadre.Location = New System.Drawing.Point(8, 96)
    Me.LblFechaInicioRealPadre.Name = "LblFechaInicioRealPadre"
    Me.LblFechaInicioRealPadre.Size = New System.Drawing.Size(104, 13)
    Me.LblFechaInicioRealPadre.TabIndex = 49
    Me.LblFechaInicioRealPadre.Text = "Fecha Inicio Real"
    Me.LblFechaInicioRealPadre.Visible = False
    '
    'ChkVerRealPadre
    '
    Me.ChkVerRealPadre.Location = New System.Drawing.Point(209, 111)
    Me.ChkVerRealPadre.Name = "ChkVerRealPadre"
    Me.ChkVerRealPadre.Size = New System.Drawing.Size(32, 16)
    Me.ChkVerRealPadre.TabIndex = 16
    Me.ChkVerRealPadre.Text = "R"
    '
    'TxtFechaInicioRealPadre
    '
    Me.TxtFechaInicioRealPadre.DisabledBackColor = System.Drawing.Color.White
    Me.TxtFechaInicioRealPadre.Enabled = False
    Me.TxtFechaInicioRealPadre.Location = New System.Drawing.Point(120, 96)
    Me.TxtFechaInicioRealPadre.Name = "TxtFechaInicioRealPadre"
    Me.TxtFechaInicioRealPadre.ShowDropDown = False
    Me.TxtFechaInicioRealPadre.Size = New System.Drawing.Size(80, 21)
    Me.TxtFechaInicioRealPadre.TabIndex = 51
    '
    'TxtFechaFinRealPadre
    '
    Me.TxtFechaFinRealPadre.DisabledBackColor = System.Drawing.Color.White
    Me.TxtFechaFinRealPadre.Enabled = False
    Me.TxtFechaFinRealPadre.Location = New System.Drawing.Point(120, 120)
    Me.TxtFechaFinRealPadre.Name = "TxtFechaFinRealPadre"
    Me.TxtFechaFinRealPadre.ShowDropDown = False
    Me.TxtFechaFinRealPadre.Size = New System.Drawing.Size(80, 21)
    Me.TxtFechaFinRealPadre.TabIndex = 52
    '
    'LblIDArticuloPadre
    '
    Me.LblIDArticuloPadre.Location = New System.Drawing.Point(8, 52)
    Me.LblIDArticuloPadre.Name = "LblIDArticuloPadre"
    Me.LblIDArticuloPadre.Size = New System.Drawing.Size(50, 13)
    Me.LblIDArticuloPadre.TabIndex = 68
    Me.LblIDArticuloPadre.Text = "Artículo"
    Me.LblIDArticuloPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'UlblDescArticuloPadre
    '
    Me.UlblDescArticuloPadre.Location = New System.Drawing.Point(240, 52)
    Me.UlblDescArticuloPadre.Name = "UlblDescArticuloPadre"
    Me.UlblDescArticuloPadre.Size = New System.Drawing.Size(304, 24)
    Me.UlblDescArticuloPadre.TabIndex = 69
    '
    'LblEstadoPadre
    '
    Me.LblEstadoPadre.Location = New System.Drawing.Point(368, 20)
    Me.LblEstadoPadre.Name = "LblEstadoPadre"
    Me.LblEstadoPadre.Size = New System.Drawing.Size(45, 13)
    Me.LblEstadoPadre.TabIndex = 70
    Me.LblEstadoPadre.Text = "Estado"
    Me.LblEstadoPadre.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cboEstadoPadre
    '
    cboEstadoPadre_DesignTimeLayout.LayoutString = resources.GetString("cboEstadoPadre_DesignTimeLayout.LayoutString")
    Me.cboEstadoPadre.DesignTimeLayout = cboEstadoPadre_DesignTimeLayout
    Me.cboEstadoPadre.DisabledBackColor = System.Drawing.Color.White
    Me.cboEstadoPadre.DisplayMember = "Text"
    Me.cboEstadoPadre.Enabled = False
    Me.cboEstadoPadre.Location = New System.Drawing.Point(432, 20)
    Me.cboEstadoPadre.Name = "cboEstadoPadre"
    Me.cboEstadoPadre.SelectedIndex = -1
    Me.cboEstadoPadre.SelectedItem = Nothing
    Me.cboEstadoPadre.Size = New System.Drawing.Size(112, 21)
    Me.cboEstadoPadre.TabIndex = 65
    Me.cboEstadoPadre.ValueMember = "Value"
    '
    'lblArticuloOrigenEstructura
    '
    Me.lblArticuloOrigenEstructura.Location = New System.Drawing.Point(7, 7)
    Me.lblArticuloOrigenEstructura.Name = "lblArticuloOrigenEstructura"
    Me.lblArticuloOrigenEstructura.Size = New System.Drawing.Size(87, 17)
    Me.lblArticuloOrigenEstructura.TabIndex = 1
    Me.lblArticuloOrigenEstructura.Text = "Artículo origen"
    '
    'AdvArticuloOrigenEstructura
    '
    Me.AdvArticuloOrigenEstructura.DisabledBackColor = System.Drawing.Color.White
    Me.AdvArticuloOrigenEstructura.EntityName = "Articulo"
    Me.AdvArticuloOrigenEstructura.Location = New System.Drawing.Point(100, 5)
    Me.AdvArticuloOrigenEstructura.Name = "AdvArticuloOrigenEstructura"
    Me.AdvArticuloOrigenEstructura.SecondaryDataFields = "IDArticulo"
    Me.AdvArticuloOrigenEstructura.Size = New System.Drawing.Size(106, 21)
    Me.AdvArticuloOrigenEstructura.TabIndex = 0
    Me.AdvArticuloOrigenEstructura.ViewName = "tbMaestroArticulo"
    '
    'AdvArticuloOrigenRuta
    '
    Me.AdvArticuloOrigenRuta.DisabledBackColor = System.Drawing.Color.White
    Me.AdvArticuloOrigenRuta.EntityName = "Articulo"
    Me.AdvArticuloOrigenRuta.Location = New System.Drawing.Point(100, 5)
    Me.AdvArticuloOrigenRuta.Name = "AdvArticuloOrigenRuta"
    Me.AdvArticuloOrigenRuta.SecondaryDataFields = "IDArticulo"
    Me.AdvArticuloOrigenRuta.Size = New System.Drawing.Size(106, 21)
    Me.AdvArticuloOrigenRuta.TabIndex = 1
    Me.AdvArticuloOrigenRuta.ViewName = "tbMaestroArticulo"
    '
    'lblArticuloOrigenRuta
    '
    Me.lblArticuloOrigenRuta.Location = New System.Drawing.Point(7, 7)
    Me.lblArticuloOrigenRuta.Name = "lblArticuloOrigenRuta"
    Me.lblArticuloOrigenRuta.Size = New System.Drawing.Size(87, 17)
    Me.lblArticuloOrigenRuta.TabIndex = 0
    Me.lblArticuloOrigenRuta.Text = "Artículo origen"
    '
    'MntoExplosionOrdenes
    '
    Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
    Me.ClientSize = New System.Drawing.Size(856, 605)
    Me.EntityName = "OrdenFabricacion"
    Me.Name = "MntoExplosionOrdenes"
    Me.NavigationFields = "NOrden"
    Me.Text = "Estructura de Artículos"
    Me.ViewName = "frmMntoOrdenFabricacion"
    CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MainPanel.ResumeLayout(False)
    Me.pnlCabecera.ResumeLayout(False)
    Me.pnlCabecera.PerformLayout()
    Me.pnlArboles.ResumeLayout(False)
    CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Tab1.ResumeLayout(False)
    Me.UiTbExplosion.ResumeLayout(False)
    Me.UiTbImplosion.ResumeLayout(False)
    Me.PanelOrdenImplosion.ResumeLayout(False)
    Me.PanelOrdenImplosion.PerformLayout()
    CType(Me.TabOF, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabOF.ResumeLayout(False)
    Me.UiTabPageDetalles.ResumeLayout(False)
    Me.FrmDatosOFNodo.ResumeLayout(False)
    Me.FrmDatosOFNodo.PerformLayout()
    Me.fraCantidadesNodo.ResumeLayout(False)
    Me.fraCantidadesNodo.PerformLayout()
    Me.fraFechasNodo.ResumeLayout(False)
    Me.fraFechasNodo.PerformLayout()
    CType(Me.Line2Nodo, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboEstadoNodo, System.ComponentModel.ISupportInitialize).EndInit()
    Me.FrmDatosOFPadre.ResumeLayout(False)
    Me.FrmDatosOFPadre.PerformLayout()
    Me.fraCantidadesPadre.ResumeLayout(False)
    Me.fraCantidadesPadre.PerformLayout()
    Me.fraFechasPadre.ResumeLayout(False)
    Me.fraFechasPadre.PerformLayout()
    CType(Me.Line2Padre, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.cboEstadoPadre, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

End Class
