Option Explicit On 

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class MntoModificaMat
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Descartar reemplazos del formulario para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer


    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblQFabricar As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQFabricar As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblQFabricada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbQFabricada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblIDArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNOrden As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FrameSalMat As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridSalidaMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FrameMatTeoricos As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridListaMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents SplMateriales As System.Windows.Forms.Splitter

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoModificaMat))
        Dim GridSalidaMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridSalidaMateriales_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column0.ButtonImage")
        Dim GridListaMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridListaMateriales_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblQFabricar = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQFabricar = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblQFabricada = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbQFabricada = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.UlblIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.TxtNOrden = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNOrden = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrameSalMat = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridSalidaMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrameMatTeoricos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridListaMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplMateriales = New System.Windows.Forms.Splitter
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.FrameSalMat.SuspendLayout()
        CType(Me.GridSalidaMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameMatTeoricos.SuspendLayout()
        CType(Me.GridListaMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Duplicate.Icon = CType(resources.GetObject("Duplicate.Icon"), System.Drawing.Icon)
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ToolBar
        '
        Me.ToolBar.ShowAddRemoveButton = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ToolBar.Size = New System.Drawing.Size(669, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.GoFirst.Icon = CType(resources.GetObject("GoFirst.Icon"), System.Drawing.Icon)
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.GoPrevious.Icon = CType(resources.GetObject("GoPrevious.Icon"), System.Drawing.Icon)
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.GoNext.Icon = CType(resources.GetObject("GoNext.Icon"), System.Drawing.Icon)
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Delete.Icon = CType(resources.GetObject("Delete.Icon"), System.Drawing.Icon)
        Me.Delete.Text = ""
        Me.Delete.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Ok.Icon = CType(resources.GetObject("Ok.Icon"), System.Drawing.Icon)
        Me.Ok.Text = ""
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.Cancel.Icon = CType(resources.GetObject("Cancel.Icon"), System.Drawing.Icon)
        Me.Cancel.Text = ""
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Print.Icon = CType(resources.GetObject("Print.Icon"), System.Drawing.Icon)
        Me.Print.Text = ""
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Search.Icon = CType(resources.GetObject("Search.Icon"), System.Drawing.Icon)
        Me.Search.Text = ""
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.GoLast.Icon = CType(resources.GetObject("GoLast.Icon"), System.Drawing.Icon)
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Find.Icon = CType(resources.GetObject("Find.Icon"), System.Drawing.Icon)
        Me.Find.Text = ""
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.NewRow.Icon = CType(resources.GetObject("NewRow.Icon"), System.Drawing.Icon)
        Me.NewRow.Text = ""
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Requery.Icon = CType(resources.GetObject("Requery.Icon"), System.Drawing.Icon)
        Me.Requery.Text = ""
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ExecuteActions.Icon = CType(resources.GetObject("ExecuteActions.Icon"), System.Drawing.Icon)
        Me.ExecuteActions.Text = ""
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.SplMateriales)
        Me.MainPanel.Controls.Add(Me.FrameMatTeoricos)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Controls.Add(Me.FrameSalMat)
        Me.MainPanel.Size = New System.Drawing.Size(728, 436)
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.AdvIDArticulo)
        Me.PnlCabecera.Controls.Add(Me.LblQFabricar)
        Me.PnlCabecera.Controls.Add(Me.NtbQFabricar)
        Me.PnlCabecera.Controls.Add(Me.LblQFabricada)
        Me.PnlCabecera.Controls.Add(Me.NtbQFabricada)
        Me.PnlCabecera.Controls.Add(Me.LblFechaFin)
        Me.PnlCabecera.Controls.Add(Me.ClbFechaFin)
        Me.PnlCabecera.Controls.Add(Me.LblFechaInicio)
        Me.PnlCabecera.Controls.Add(Me.UlblIDArticulo)
        Me.PnlCabecera.Controls.Add(Me.ClbFechaInicio)
        Me.PnlCabecera.Controls.Add(Me.LblIDArticulo)
        Me.PnlCabecera.Controls.Add(Me.TxtNOrden)
        Me.PnlCabecera.Controls.Add(Me.LblNOrden)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(728, 80)
        Me.PnlCabecera.TabIndex = 22
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescArticulo", Me.UlblIDArticulo)})
        Me.TryDataBinding(Me.AdvIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.DisplayField = "IDArticulo"
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(264, 8)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDArticulo.TabIndex = 17
        Me.AdvIDArticulo.ViewName = "tbMaestroArticulo"
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(184, 8)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblIDArticulo.TabIndex = 11
        Me.LblIDArticulo.Text = "Artículo"
        Me.LblIDArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblQFabricar
        '
        Me.LblQFabricar.Location = New System.Drawing.Point(8, 32)
        Me.LblQFabricar.Name = "LblQFabricar"
        Me.LblQFabricar.Size = New System.Drawing.Size(64, 13)
        Me.LblQFabricar.TabIndex = 13
        Me.LblQFabricar.Text = "A Fabricar"
        Me.LblQFabricar.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQFabricar
        '
        Me.TryDataBinding(Me.NtbQFabricar, New System.Windows.Forms.Binding("Value", Me, "QFabricar", True))
        Me.NtbQFabricar.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQFabricar.Location = New System.Drawing.Point(80, 32)
        Me.NtbQFabricar.Name = "NtbQFabricar"
        Me.NtbQFabricar.Size = New System.Drawing.Size(74, 21)
        Me.NtbQFabricar.TabIndex = 8
        '
        'LblQFabricada
        '
        Me.LblQFabricada.Location = New System.Drawing.Point(8, 56)
        Me.LblQFabricada.Name = "LblQFabricada"
        Me.LblQFabricada.Size = New System.Drawing.Size(61, 13)
        Me.LblQFabricada.TabIndex = 14
        Me.LblQFabricada.Text = "Fabricada"
        Me.LblQFabricada.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbQFabricada
        '
        Me.TryDataBinding(Me.NtbQFabricada, New System.Windows.Forms.Binding("Value", Me, "QFabricada", True))
        Me.NtbQFabricada.DisabledBackColor = System.Drawing.Color.White
        Me.NtbQFabricada.Enabled = False
        Me.NtbQFabricada.Location = New System.Drawing.Point(80, 56)
        Me.NtbQFabricada.Name = "NtbQFabricada"
        Me.NtbQFabricada.Size = New System.Drawing.Size(74, 21)
        Me.NtbQFabricada.TabIndex = 7
        '
        'LblFechaFin
        '
        Me.LblFechaFin.Location = New System.Drawing.Point(400, 48)
        Me.LblFechaFin.Name = "LblFechaFin"
        Me.LblFechaFin.Size = New System.Drawing.Size(60, 13)
        Me.LblFechaFin.TabIndex = 15
        Me.LblFechaFin.Text = "Fecha Fin"
        Me.LblFechaFin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFin
        '
        Me.TryDataBinding(Me.ClbFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaFin", True))
        Me.ClbFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFin.Location = New System.Drawing.Point(464, 48)
        Me.ClbFechaFin.Name = "ClbFechaFin"
        Me.ClbFechaFin.Size = New System.Drawing.Size(81, 21)
        Me.ClbFechaFin.TabIndex = 1
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(184, 48)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.LblFechaInicio.TabIndex = 16
        Me.LblFechaInicio.Text = "Fecha Inicio"
        Me.LblFechaInicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UlblIDArticulo
        '
        Me.UlblIDArticulo.Location = New System.Drawing.Point(352, 8)
        Me.UlblIDArticulo.Name = "UlblIDArticulo"
        Me.UlblIDArticulo.Size = New System.Drawing.Size(360, 21)
        Me.UlblIDArticulo.TabIndex = 12
        Me.UlblIDArticulo.UseMnemonic = False
        '
        'ClbFechaInicio
        '
        Me.TryDataBinding(Me.ClbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicio", True))
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(264, 48)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(81, 21)
        Me.ClbFechaInicio.TabIndex = 0
        '
        'TxtNOrden
        '
        Me.TryDataBinding(Me.TxtNOrden, New System.Windows.Forms.Binding("Text", Me, "NOrden", True))
        Me.TxtNOrden.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNOrden.Enabled = False
        Me.TxtNOrden.Location = New System.Drawing.Point(88, 8)
        Me.TxtNOrden.Name = "TxtNOrden"
        Me.TxtNOrden.Size = New System.Drawing.Size(67, 21)
        Me.TxtNOrden.TabIndex = 10
        '
        'LblNOrden
        '
        Me.LblNOrden.Location = New System.Drawing.Point(8, 8)
        Me.LblNOrden.Name = "LblNOrden"
        Me.LblNOrden.Size = New System.Drawing.Size(76, 13)
        Me.LblNOrden.TabIndex = 6
        Me.LblNOrden.Text = "Num. Orden"
        Me.LblNOrden.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrameSalMat
        '
        Me.FrameSalMat.Controls.Add(Me.GridSalidaMateriales)
        Me.FrameSalMat.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrameSalMat.Location = New System.Drawing.Point(0, 252)
        Me.FrameSalMat.Name = "FrameSalMat"
        Me.FrameSalMat.Size = New System.Drawing.Size(728, 184)
        Me.FrameSalMat.TabIndex = 21
        Me.FrameSalMat.TabStop = False
        Me.FrameSalMat.Text = "Salidas de Material"
        '
        'GridSalidaMateriales
        '
        Me.GridSalidaMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdArticulo", "Articulo", "IdArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo")})
        Me.GridSalidaMateriales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridSalidaMateriales.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridSalidaMateriales.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridSalidaMateriales_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridSalidaMateriales_DesignTimeLayout_Reference_0.Instance"), Object)
        GridSalidaMateriales_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridSalidaMateriales_DesignTimeLayout_Reference_0})
        GridSalidaMateriales_DesignTimeLayout.LayoutString = resources.GetString("GridSalidaMateriales_DesignTimeLayout.LayoutString")
        Me.GridSalidaMateriales.DesignTimeLayout = GridSalidaMateriales_DesignTimeLayout
        Me.GridSalidaMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSalidaMateriales.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridSalidaMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridSalidaMateriales.EntityName = "OrdenEstructura"
        Me.GridSalidaMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridSalidaMateriales.Location = New System.Drawing.Point(3, 17)
        Me.GridSalidaMateriales.Name = "GridSalidaMateriales"
        Me.GridSalidaMateriales.PrimaryDataFields = "IDArticulo"
        Me.GridSalidaMateriales.RequeryManually = True
        Me.GridSalidaMateriales.SecondaryDataFields = "IDArticulo"
        Me.GridSalidaMateriales.Size = New System.Drawing.Size(722, 164)
        Me.GridSalidaMateriales.TabIndex = 3
        Me.GridSalidaMateriales.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridSalidaMateriales.ViewName = "vMntoModificaOfSalidasMat"
        '
        'FrameMatTeoricos
        '
        Me.FrameMatTeoricos.Controls.Add(Me.GridListaMateriales)
        Me.FrameMatTeoricos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrameMatTeoricos.Location = New System.Drawing.Point(0, 80)
        Me.FrameMatTeoricos.Name = "FrameMatTeoricos"
        Me.FrameMatTeoricos.Size = New System.Drawing.Size(728, 172)
        Me.FrameMatTeoricos.TabIndex = 23
        Me.FrameMatTeoricos.TabStop = False
        Me.FrameMatTeoricos.Text = "Materiales Teóricos"
        '
        'GridListaMateriales
        '
        Me.GridListaMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDComponente", "Articulo", "IdArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo")})
        Me.GridListaMateriales.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridListaMateriales_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridListaMateriales_DesignTimeLayout_Reference_0.Instance"), Object)
        GridListaMateriales_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridListaMateriales_DesignTimeLayout_Reference_0})
        GridListaMateriales_DesignTimeLayout.LayoutString = resources.GetString("GridListaMateriales_DesignTimeLayout.LayoutString")
        Me.GridListaMateriales.DesignTimeLayout = GridListaMateriales_DesignTimeLayout
        Me.GridListaMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridListaMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridListaMateriales.EntityName = "OrdenEstructura"
        Me.GridListaMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridListaMateriales.FrozenColumns = 3
        Me.GridListaMateriales.ImageList = Me.ImageList1
        Me.GridListaMateriales.Location = New System.Drawing.Point(3, 17)
        Me.GridListaMateriales.Name = "GridListaMateriales"
        Me.GridListaMateriales.PrimaryDataFields = "IDOrden"
        Me.GridListaMateriales.SecondaryDataFields = "IDOrden"
        Me.GridListaMateriales.Size = New System.Drawing.Size(722, 152)
        Me.GridListaMateriales.TabIndex = 2
        Me.GridListaMateriales.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridListaMateriales.ViewName = "vFrmOrdenFabricacionListaMateriales"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Lock.ico")
        '
        'SplMateriales
        '
        Me.SplMateriales.Cursor = System.Windows.Forms.Cursors.HSplit
        Me.SplMateriales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SplMateriales.Location = New System.Drawing.Point(0, 247)
        Me.SplMateriales.Name = "SplMateriales"
        Me.SplMateriales.Size = New System.Drawing.Size(728, 5)
        Me.SplMateriales.TabIndex = 24
        Me.SplMateriales.TabStop = False
        '
        'MntoModificaMat
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(736, 509)
        Me.EntityName = "OrdenFabricacion"
        Me.Name = "MntoModificaMat"
        Me.NavigationFields = "IDOrden"
        Me.ViewName = "frmMntoModificaMat"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.FrameSalMat.ResumeLayout(False)
        CType(Me.GridSalidaMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameMatTeoricos.ResumeLayout(False)
        CType(Me.GridListaMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
