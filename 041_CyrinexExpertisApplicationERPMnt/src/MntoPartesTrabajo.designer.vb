Partial Class MntoPartesTrabajo
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridMOD_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridMOD_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPartesTrabajo))
        Dim GridMOD_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim GridMOD_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column6.ButtonImage")
        Dim GridMOD_DesignTimeLayout_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim GridMOD_DesignTimeLayout_Reference_4 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridMateriales_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridMateriales_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim GridMateriales_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim GridMateriales_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column11.ButtonImage")
        Dim GridMateriales_DesignTimeLayout_Reference_3 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridGastos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridGastos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim GridGastos_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GrdModBodega_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.PnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cbxFechaControl = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.ChkExterno = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtProveedor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ulDescCategoria = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtCategoria = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblOficio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULbllDescOficio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtOficio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblFechaControl = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOperario = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblDescOperario = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.TxtOperario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabPartes = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageMOD = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMOD = New Cyrinex.Expertis.Engine.UI.Grid
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TabPageMateriales = New Janus.Windows.UI.Tab.UITabPage
        Me.GridMateriales = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageGastos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridGastos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageModBodega = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdModBodega = New Cyrinex.Expertis.Engine.UI.Grid
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.PnlCabecera.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.TabPartes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPartes.SuspendLayout()
        Me.TabPageMOD.SuspendLayout()
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageMateriales.SuspendLayout()
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageGastos.SuspendLayout()
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageModBodega.SuspendLayout()
        CType(Me.GrdModBodega, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.PnlCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(760, 356)
        '
        'PnlCabecera
        '
        Me.PnlCabecera.Controls.Add(Me.cbxFechaControl)
        Me.PnlCabecera.Controls.Add(Me.LblCategoria)
        Me.PnlCabecera.Controls.Add(Me.ChkExterno)
        Me.PnlCabecera.Controls.Add(Me.LblProveedor)
        Me.PnlCabecera.Controls.Add(Me.ULblDescProveedor)
        Me.PnlCabecera.Controls.Add(Me.TxtProveedor)
        Me.PnlCabecera.Controls.Add(Me.ulDescCategoria)
        Me.PnlCabecera.Controls.Add(Me.TxtCategoria)
        Me.PnlCabecera.Controls.Add(Me.LblOficio)
        Me.PnlCabecera.Controls.Add(Me.ULbllDescOficio)
        Me.PnlCabecera.Controls.Add(Me.TxtOficio)
        Me.PnlCabecera.Controls.Add(Me.LblFechaControl)
        Me.PnlCabecera.Controls.Add(Me.LblOperario)
        Me.PnlCabecera.Controls.Add(Me.ULblDescOperario)
        Me.PnlCabecera.Controls.Add(Me.TxtOperario)
        Me.PnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PnlCabecera.Name = "PnlCabecera"
        Me.PnlCabecera.Size = New System.Drawing.Size(760, 80)
        Me.PnlCabecera.TabIndex = 8
        '
        'cbxFechaControl
        '
        Me.cbxFechaControl.DateFormat = Janus.Windows.CalendarCombo.DateFormat.ShortDate
        Me.cbxFechaControl.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaControl.Location = New System.Drawing.Point(498, 8)
        Me.cbxFechaControl.Name = "cbxFechaControl"
        Me.cbxFechaControl.ShowUpDown = True
        Me.cbxFechaControl.Size = New System.Drawing.Size(254, 21)
        Me.cbxFechaControl.TabIndex = 20
        '
        'LblCategoria
        '
        Me.LblCategoria.Location = New System.Drawing.Point(7, 56)
        Me.LblCategoria.Name = "LblCategoria"
        Me.LblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.LblCategoria.TabIndex = 19
        Me.LblCategoria.Text = "Categoría"
        Me.LblCategoria.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkExterno
        '
        Me.TryDataBinding(Me.ChkExterno, New System.Windows.Forms.Binding("BindableValue", Me, "Externo", True))
        Me.ChkExterno.Enabled = False
        Me.ChkExterno.Location = New System.Drawing.Point(408, 30)
        Me.ChkExterno.Name = "ChkExterno"
        Me.ChkExterno.Size = New System.Drawing.Size(144, 21)
        Me.ChkExterno.TabIndex = 6
        Me.ChkExterno.Text = "Operario Externo"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(408, 56)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblProveedor.TabIndex = 10
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblProveedor.Visible = False
        '
        'ULblDescProveedor
        '
        Me.TryDataBinding(Me.ULblDescProveedor, New System.Windows.Forms.Binding("Text", Me, "DescProveedor", True))
        Me.ULblDescProveedor.Location = New System.Drawing.Point(574, 54)
        Me.ULblDescProveedor.Name = "ULblDescProveedor"
        Me.ULblDescProveedor.Size = New System.Drawing.Size(176, 21)
        Me.ULblDescProveedor.TabIndex = 11
        Me.ULblDescProveedor.UseMnemonic = False
        Me.ULblDescProveedor.Visible = False
        '
        'TxtProveedor
        '
        Me.TryDataBinding(Me.TxtProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedor", True))
        Me.TxtProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.TxtProveedor.Enabled = False
        Me.TxtProveedor.Location = New System.Drawing.Point(476, 54)
        Me.TxtProveedor.Name = "TxtProveedor"
        Me.TxtProveedor.Size = New System.Drawing.Size(96, 21)
        Me.TxtProveedor.TabIndex = 7
        Me.TxtProveedor.Visible = False
        '
        'ulDescCategoria
        '
        Me.TryDataBinding(Me.ulDescCategoria, New System.Windows.Forms.Binding("Text", Me, "DescCategoria", True))
        Me.ulDescCategoria.Location = New System.Drawing.Point(161, 54)
        Me.ulDescCategoria.Name = "ulDescCategoria"
        Me.ulDescCategoria.Size = New System.Drawing.Size(239, 21)
        Me.ulDescCategoria.TabIndex = 13
        Me.ulDescCategoria.UseMnemonic = False
        '
        'TxtCategoria
        '
        Me.TryDataBinding(Me.TxtCategoria, New System.Windows.Forms.Binding("Text", Me, "IDCategoria", True))
        Me.TxtCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.TxtCategoria.Enabled = False
        Me.TxtCategoria.Location = New System.Drawing.Point(72, 54)
        Me.TxtCategoria.Name = "TxtCategoria"
        Me.TxtCategoria.Size = New System.Drawing.Size(88, 21)
        Me.TxtCategoria.TabIndex = 2
        '
        'LblOficio
        '
        Me.LblOficio.Location = New System.Drawing.Point(7, 30)
        Me.LblOficio.Name = "LblOficio"
        Me.LblOficio.Size = New System.Drawing.Size(39, 13)
        Me.LblOficio.TabIndex = 14
        Me.LblOficio.Text = "Oficio"
        Me.LblOficio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULbllDescOficio
        '
        Me.TryDataBinding(Me.ULbllDescOficio, New System.Windows.Forms.Binding("Text", Me, "DescOficio", True))
        Me.ULbllDescOficio.Location = New System.Drawing.Point(161, 30)
        Me.ULbllDescOficio.Name = "ULbllDescOficio"
        Me.ULbllDescOficio.Size = New System.Drawing.Size(239, 21)
        Me.ULbllDescOficio.TabIndex = 15
        Me.ULbllDescOficio.UseMnemonic = False
        '
        'TxtOficio
        '
        Me.TryDataBinding(Me.TxtOficio, New System.Windows.Forms.Binding("Text", Me, "IDOficio", True))
        Me.TxtOficio.DisabledBackColor = System.Drawing.Color.White
        Me.TxtOficio.Enabled = False
        Me.TxtOficio.Location = New System.Drawing.Point(72, 30)
        Me.TxtOficio.Name = "TxtOficio"
        Me.TxtOficio.Size = New System.Drawing.Size(88, 21)
        Me.TxtOficio.TabIndex = 1
        '
        'LblFechaControl
        '
        Me.LblFechaControl.Location = New System.Drawing.Point(408, 9)
        Me.LblFechaControl.Name = "LblFechaControl"
        Me.LblFechaControl.Size = New System.Drawing.Size(86, 13)
        Me.LblFechaControl.TabIndex = 16
        Me.LblFechaControl.Text = "Fecha Control"
        Me.LblFechaControl.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblOperario
        '
        Me.LblOperario.Location = New System.Drawing.Point(7, 6)
        Me.LblOperario.Name = "LblOperario"
        Me.LblOperario.Size = New System.Drawing.Size(57, 13)
        Me.LblOperario.TabIndex = 17
        Me.LblOperario.Text = "Operario"
        Me.LblOperario.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblDescOperario
        '
        Me.TryDataBinding(Me.ULblDescOperario, New System.Windows.Forms.Binding("Text", Me, "DescOperario", True))
        Me.ULblDescOperario.Location = New System.Drawing.Point(161, 6)
        Me.ULblDescOperario.Name = "ULblDescOperario"
        Me.ULblDescOperario.Size = New System.Drawing.Size(239, 21)
        Me.ULblDescOperario.TabIndex = 18
        Me.ULblDescOperario.UseMnemonic = False
        '
        'TxtOperario
        '
        Me.TryDataBinding(Me.TxtOperario, New System.Windows.Forms.Binding("Text", Me, "IDOperario", True))
        Me.TxtOperario.DisabledBackColor = System.Drawing.Color.White
        Me.TxtOperario.Enabled = False
        Me.TxtOperario.Location = New System.Drawing.Point(72, 6)
        Me.TxtOperario.Name = "TxtOperario"
        Me.TxtOperario.Size = New System.Drawing.Size(88, 21)
        Me.TxtOperario.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TabPartes)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(760, 276)
        Me.Panel1.TabIndex = 9
        '
        'TabPartes
        '
        Me.TabPartes.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabPartes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPartes.Location = New System.Drawing.Point(0, 0)
        Me.TabPartes.Name = "TabPartes"
        Me.TabPartes.Size = New System.Drawing.Size(760, 276)
        Me.TabPartes.TabIndex = 0
        Me.TabPartes.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageMOD, Me.TabPageMateriales, Me.TabPageGastos, Me.TabPageModBodega})
        Me.TabPartes.UseThemes = True
        '
        'TabPageMOD
        '
        Me.TabPageMOD.Controls.Add(Me.GridMOD)
        Me.TabPageMOD.Key = "MOD"
        Me.TabPageMOD.Location = New System.Drawing.Point(1, 21)
        Me.TabPageMOD.Name = "TabPageMOD"
        Me.TabPageMOD.Size = New System.Drawing.Size(758, 254)
        Me.TabPageMOD.TabStop = True
        Me.TabPageMOD.Text = "M.O.D."
        '
        'GridMOD
        '
        Me.GridMOD.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOperario", "IDOperario"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCategoria", "IDCategoria"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOficio", "IDOficio")}), "tbMaestroOperario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCategoria", "IDCategoria"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCategoria", "DescCategoria")}), "tbMaestroCategoria"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOficio", "Oficio", "IDOficio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOficio", "IDOficio"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOficio", "DescOficio")}), "tbMaestroOficio"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDHora", "IDHora"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescHora", "DescHora")}), "tbMaestroHora"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NROT", "MntoOT", "NROT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOT", "IDOT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Facturable", "Facturable"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Cierre", "Cierre"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("FechaSolicitud", "FechaSolicitud")}))})
        GridMOD_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridMOD_DesignTimeLayout_Reference_0.Instance"), Object)
        GridMOD_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridMOD_DesignTimeLayout_Reference_1.Instance"), Object)
        GridMOD_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("GridMOD_DesignTimeLayout_Reference_2.Instance"), Object)
        GridMOD_DesignTimeLayout_Reference_3.Instance = CType(resources.GetObject("GridMOD_DesignTimeLayout_Reference_3.Instance"), Object)
        GridMOD_DesignTimeLayout_Reference_4.Instance = CType(resources.GetObject("GridMOD_DesignTimeLayout_Reference_4.Instance"), Object)
        GridMOD_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridMOD_DesignTimeLayout_Reference_0, GridMOD_DesignTimeLayout_Reference_1, GridMOD_DesignTimeLayout_Reference_2, GridMOD_DesignTimeLayout_Reference_3, GridMOD_DesignTimeLayout_Reference_4})
        GridMOD_DesignTimeLayout.LayoutString = resources.GetString("GridMOD_DesignTimeLayout.LayoutString")
        Me.GridMOD.DesignTimeLayout = GridMOD_DesignTimeLayout
        Me.GridMOD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMOD.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridMOD.EntityName = "MntoOTControlLinea"
        Me.GridMOD.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMOD.FrozenColumns = 4
        Me.GridMOD.ImageList = Me.ImageList1
        Me.GridMOD.Location = New System.Drawing.Point(0, 0)
        Me.GridMOD.Name = "GridMOD"
        Me.GridMOD.PrimaryDataFields = "IDOperario"
        Me.GridMOD.RequeryManually = True
        Me.GridMOD.SecondaryDataFields = "IDOperario"
        Me.GridMOD.Size = New System.Drawing.Size(758, 254)
        Me.GridMOD.TabIndex = 63
        Me.GridMOD.ViewName = "vFrmMntoOTPartesTrabajoMOD"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "folder_edit.ico")
        Me.ImageList1.Images.SetKeyName(1, "users3_preferences.ico")
        Me.ImageList1.Images.SetKeyName(2, "BarCode.ico")
        Me.ImageList1.Images.SetKeyName(3, "cubes_yellow.ico")
        '
        'TabPageMateriales
        '
        Me.TabPageMateriales.Controls.Add(Me.GridMateriales)
        Me.TabPageMateriales.Key = "Materiales"
        Me.TabPageMateriales.Location = New System.Drawing.Point(1, 21)
        Me.TabPageMateriales.Name = "TabPageMateriales"
        Me.TabPageMateriales.Size = New System.Drawing.Size(758, 254)
        Me.TabPageMateriales.TabStop = True
        Me.TabPageMateriales.Text = "Materiales"
        '
        'GridMateriales
        '
        Me.GridMateriales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("GestionStockPorLotes", "GestionStockPorLotes"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdInterna", "IdUDMedida"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarA", "PrecioMatA"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("PrecioEstandarB", "PrecioMatB"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("NSerieObligatorio", "NSerieObligatorio")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAlmacen", "Almacen", "IDAlmacen", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAlmacen", "IDAlmacen"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescAlmacen", "DescAlmacen")}), "tbMaestroAlmacen"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdUDMedida", "UdMedida", "IdUDMedida", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdMedida", "IdUDMedida")}), "tbMaestroUdMedida"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Lote", "ArticuloAlmacenLote", "Lote"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("Ubicacion", "AlmacenUbicacion", "IDUbicacion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NROT", "MntoOT", "NROT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOT", "IDOT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Facturable", "Facturable"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Cierre", "Cierre"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("FechaSolicitud", "FechaSolicitud")}))})
        GridMateriales_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridMateriales_DesignTimeLayout_Reference_0.Instance"), Object)
        GridMateriales_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridMateriales_DesignTimeLayout_Reference_1.Instance"), Object)
        GridMateriales_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("GridMateriales_DesignTimeLayout_Reference_2.Instance"), Object)
        GridMateriales_DesignTimeLayout_Reference_3.Instance = CType(resources.GetObject("GridMateriales_DesignTimeLayout_Reference_3.Instance"), Object)
        GridMateriales_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridMateriales_DesignTimeLayout_Reference_0, GridMateriales_DesignTimeLayout_Reference_1, GridMateriales_DesignTimeLayout_Reference_2, GridMateriales_DesignTimeLayout_Reference_3})
        GridMateriales_DesignTimeLayout.LayoutString = resources.GetString("GridMateriales_DesignTimeLayout.LayoutString")
        Me.GridMateriales.DesignTimeLayout = GridMateriales_DesignTimeLayout
        Me.GridMateriales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridMateriales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridMateriales.EntityName = "MntoOTControlLinea"
        Me.GridMateriales.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridMateriales.FrozenColumns = 4
        Me.GridMateriales.ImageList = Me.ImageList1
        Me.GridMateriales.Location = New System.Drawing.Point(0, 0)
        Me.GridMateriales.Name = "GridMateriales"
        Me.GridMateriales.PrimaryDataFields = "IDOperario"
        Me.GridMateriales.RequeryManually = True
        Me.GridMateriales.SecondaryDataFields = "IDOperario"
        Me.GridMateriales.Size = New System.Drawing.Size(758, 254)
        Me.GridMateriales.TabIndex = 52
        Me.GridMateriales.ViewName = "vFrmMntoOTPartesTrabajoMateriales"
        '
        'TabPageGastos
        '
        Me.TabPageGastos.Controls.Add(Me.GridGastos)
        Me.TabPageGastos.Key = "Gastos"
        Me.TabPageGastos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageGastos.Name = "TabPageGastos"
        Me.TabPageGastos.Size = New System.Drawing.Size(758, 254)
        Me.TabPageGastos.TabStop = True
        Me.TabPageGastos.Text = "Gastos"
        '
        'GridGastos
        '
        Me.GridGastos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDGasto", "Gasto", "IDGasto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescGasto", "DescGasto")}), "tbMaestroGasto"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NROT", "MntoOT", "NROT", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDOT", "IDOT"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Facturable", "Facturable"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Cierre", "Cierre"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("FechaSolicitud", "FechaSolicitud")}))})
        GridGastos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridGastos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridGastos_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridGastos_DesignTimeLayout_Reference_1.Instance"), Object)
        GridGastos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridGastos_DesignTimeLayout_Reference_0, GridGastos_DesignTimeLayout_Reference_1})
        GridGastos_DesignTimeLayout.LayoutString = resources.GetString("GridGastos_DesignTimeLayout.LayoutString")
        Me.GridGastos.DesignTimeLayout = GridGastos_DesignTimeLayout
        Me.GridGastos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridGastos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridGastos.EntityName = "MntoOTControlLinea"
        Me.GridGastos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridGastos.FrozenColumns = 4
        Me.GridGastos.ImageList = Me.ImageList1
        Me.GridGastos.Location = New System.Drawing.Point(0, 0)
        Me.GridGastos.Name = "GridGastos"
        Me.GridGastos.PrimaryDataFields = "IDOperario"
        Me.GridGastos.RequeryManually = True
        Me.GridGastos.SecondaryDataFields = "IDOperario"
        Me.GridGastos.Size = New System.Drawing.Size(758, 254)
        Me.GridGastos.TabIndex = 49
        Me.GridGastos.ViewName = "vFrmMntoOTPartesTrabajoGastos"
        '
        'TabPageModBodega
        '
        Me.TabPageModBodega.AccessibleName = ""
        Me.TabPageModBodega.Controls.Add(Me.GrdModBodega)
        Me.TabPageModBodega.Key = "MODBodega"
        Me.TabPageModBodega.Location = New System.Drawing.Point(1, 21)
        Me.TabPageModBodega.Name = "TabPageModBodega"
        Me.TabPageModBodega.Size = New System.Drawing.Size(758, 254)
        Me.TabPageModBodega.TabStop = True
        Me.TabPageModBodega.Text = "M.O.D. Bodega"
        '
        'GrdModBodega
        '
        Me.GrdModBodega.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NOperacion", "BdgOperacion", "NOperacion", ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDHora", "Hora", "IDHora"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCategoria", "Categoria", "IDCategoria")})
        GrdModBodega_DesignTimeLayout.LayoutString = resources.GetString("GrdModBodega_DesignTimeLayout.LayoutString")
        Me.GrdModBodega.DesignTimeLayout = GrdModBodega_DesignTimeLayout
        Me.GrdModBodega.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GrdModBodega.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GrdModBodega.EntityName = "BdgVinoMOD"
        Me.GrdModBodega.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GrdModBodega.Location = New System.Drawing.Point(0, 0)
        Me.GrdModBodega.Name = "GrdModBodega"
        Me.GrdModBodega.PrimaryDataFields = "IDOperario"
        Me.GrdModBodega.RequeryManually = True
        Me.GrdModBodega.SecondaryDataFields = "IDOperario"
        Me.GrdModBodega.Size = New System.Drawing.Size(758, 254)
        Me.GrdModBodega.TabIndex = 0
        Me.GrdModBodega.ViewName = "frmBdgOperacionMod"
        '
        'MntoPartesTrabajo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(768, 429)
        Me.EntityName = "Operario"
        Me.Name = "MntoPartesTrabajo"
        Me.NavigationFields = "IDOperario"
        Me.ViewName = "frmMntoPartesTrabajo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PnlCabecera.ResumeLayout(False)
        Me.PnlCabecera.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.TabPartes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPartes.ResumeLayout(False)
        Me.TabPageMOD.ResumeLayout(False)
        CType(Me.GridMOD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageMateriales.ResumeLayout(False)
        CType(Me.GridMateriales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageGastos.ResumeLayout(False)
        CType(Me.GridGastos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageModBodega.ResumeLayout(False)
        CType(Me.GrdModBodega, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulDescCategoria As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents PnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents LblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ChkExterno As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtProveedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TxtCategoria As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblOficio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULbllDescOficio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtOficio As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblFechaControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtOperario As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TabPartes As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageMateriales As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageMOD As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageGastos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridGastos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GridMOD As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents cbxFechaControl As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents TabPageModBodega As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GrdModBodega As Cyrinex.Expertis.Engine.UI.Grid
End Class
