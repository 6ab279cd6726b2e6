<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIIVACompraIntracom
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents fwiTotalBImp As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalBImp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDeclarado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiDeclarado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFactDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiFechaMenor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaMayor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFactHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFactHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNDecl As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiNDecl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAñoDecl As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiAñoDecl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiIdProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEjerCont As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiEjerCont As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiSeleccionado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiSeleccionado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblfwiFactDesde As Cyrinex.Expertis.Engine.UI.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim fwiDeclarado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiNDecl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiAñoDecl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiContador_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiEjerCont_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiSeleccionado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiContabilizado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIVACompraIntracom))
        Me.fwiTotalBImp = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiTotalBImp = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiTotal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiTotalIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiTotalIVA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiDeclarado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiDeclarado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFactDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.fwiFechaMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaMenor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaMayor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFactHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiFactHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiNDecl = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiNDecl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiAñoDecl = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiAñoDecl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiContador = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiEjerCont = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiEjerCont = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblfwiContabilizado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiSeleccionado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiSeleccionado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox()
        Me.lblfwiFactDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiDeclarado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiNDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAñoDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiContador, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiEjerCont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiSeleccionado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiContabilizado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblfwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotalBImp)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotal)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotalIVA)
        Me.FilterPanel.Controls.Add(Me.lblfwiDeclarado)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiNDecl)
        Me.FilterPanel.Controls.Add(Me.lblfwiAñoDecl)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiContador)
        Me.FilterPanel.Controls.Add(Me.lblfwiEjerCont)
        Me.FilterPanel.Controls.Add(Me.lblfwiContabilizado)
        Me.FilterPanel.Controls.Add(Me.lblfwiSeleccionado)
        Me.FilterPanel.Controls.Add(Me.Line1)
        Me.FilterPanel.Controls.Add(Me.fwiContabilizado)
        Me.FilterPanel.Controls.Add(Me.fwiTotalBImp)
        Me.FilterPanel.Controls.Add(Me.fwiTotal)
        Me.FilterPanel.Controls.Add(Me.fwiTotalIVA)
        Me.FilterPanel.Controls.Add(Me.fwiDeclarado)
        Me.FilterPanel.Controls.Add(Me.fwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.fwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.fwiNDecl)
        Me.FilterPanel.Controls.Add(Me.fwiAñoDecl)
        Me.FilterPanel.Controls.Add(Me.lblcfwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiContador)
        Me.FilterPanel.Controls.Add(Me.fwiEjerCont)
        Me.FilterPanel.Controls.Add(Me.fwiSeleccionado)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 269)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 152)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 269)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance"), Object)
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 4
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.Size = New System.Drawing.Size(688, 269)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = ""
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'fwiTotalBImp
        '
        Me.fwiTotalBImp.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalBImp.Enabled = False
        Me.fwiTotalBImp.Location = New System.Drawing.Point(600, 40)
        Me.fwiTotalBImp.Name = "fwiTotalBImp"
        Me.fwiTotalBImp.Size = New System.Drawing.Size(87, 21)
        Me.fwiTotalBImp.TabIndex = 14
        '
        'lblfwiTotalBImp
        '
        Me.lblfwiTotalBImp.Location = New System.Drawing.Point(520, 42)
        Me.lblfwiTotalBImp.Name = "lblfwiTotalBImp"
        Me.lblfwiTotalBImp.Size = New System.Drawing.Size(77, 13)
        Me.lblfwiTotalBImp.TabIndex = 0
        Me.lblfwiTotalBImp.Text = "Total B. Imp"
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(580, 112)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(107, 21)
        Me.fwiTotal.TabIndex = 16
        '
        'lblfwiTotal
        '
        Me.lblfwiTotal.Location = New System.Drawing.Point(520, 112)
        Me.lblfwiTotal.Name = "lblfwiTotal"
        Me.lblfwiTotal.Size = New System.Drawing.Size(43, 13)
        Me.lblfwiTotal.TabIndex = 21
        Me.lblfwiTotal.Text = "TOTAL"
        '
        'fwiTotalIVA
        '
        Me.fwiTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVA.Enabled = False
        Me.fwiTotalIVA.Location = New System.Drawing.Point(600, 64)
        Me.fwiTotalIVA.Name = "fwiTotalIVA"
        Me.fwiTotalIVA.Size = New System.Drawing.Size(87, 21)
        Me.fwiTotalIVA.TabIndex = 15
        '
        'lblfwiTotalIVA
        '
        Me.lblfwiTotalIVA.Location = New System.Drawing.Point(520, 72)
        Me.lblfwiTotalIVA.Name = "lblfwiTotalIVA"
        Me.lblfwiTotalIVA.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiTotalIVA.TabIndex = 22
        Me.lblfwiTotalIVA.Text = "Total IVA"
        '
        'fwiDeclarado
        '
        Me.fwiDeclarado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiDeclarado_DesignTimeLayout.LayoutString = resources.GetString("fwiDeclarado_DesignTimeLayout.LayoutString")
        Me.fwiDeclarado.DesignTimeLayout = fwiDeclarado_DesignTimeLayout
        Me.fwiDeclarado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDeclarado.DisplayMember = "Text"
        Me.fwiDeclarado.Location = New System.Drawing.Point(464, 96)
        Me.fwiDeclarado.Name = "fwiDeclarado"
        Me.fwiDeclarado.SelectedIndex = -1
        Me.fwiDeclarado.SelectedItem = Nothing
        Me.fwiDeclarado.Size = New System.Drawing.Size(50, 21)
        Me.fwiDeclarado.TabIndex = 12
        Me.fwiDeclarado.ValueMember = "Value"
        '
        'lblfwiDeclarado
        '
        Me.lblfwiDeclarado.Location = New System.Drawing.Point(376, 98)
        Me.lblfwiDeclarado.Name = "lblfwiDeclarado"
        Me.lblfwiDeclarado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiDeclarado.TabIndex = 23
        Me.lblfwiDeclarado.Text = "Declarado"
        '
        'fwiFactDesde
        '
        Me.fwiFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactDesde.Location = New System.Drawing.Point(80, 24)
        Me.fwiFactDesde.Name = "fwiFactDesde"
        Me.fwiFactDesde.Size = New System.Drawing.Size(63, 23)
        Me.fwiFactDesde.TabIndex = 0
        '
        'fwiFechaMenor
        '
        Me.fwiFechaMenor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMenor.Location = New System.Drawing.Point(296, 96)
        Me.fwiFechaMenor.Name = "fwiFechaMenor"
        Me.fwiFechaMenor.Size = New System.Drawing.Size(75, 21)
        Me.fwiFechaMenor.TabIndex = 8
        '
        'lblfwiFechaMenor
        '
        Me.lblfwiFechaMenor.Location = New System.Drawing.Point(232, 98)
        Me.lblfwiFechaMenor.Name = "lblfwiFechaMenor"
        Me.lblfwiFechaMenor.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiFechaMenor.TabIndex = 26
        Me.lblfwiFechaMenor.Text = "Fecha <="
        '
        'fwiFechaMayor
        '
        Me.fwiFechaMayor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMayor.Location = New System.Drawing.Point(296, 72)
        Me.fwiFechaMayor.Name = "fwiFechaMayor"
        Me.fwiFechaMayor.Size = New System.Drawing.Size(75, 21)
        Me.fwiFechaMayor.TabIndex = 7
        '
        'lblfwiFechaMayor
        '
        Me.lblfwiFechaMayor.Location = New System.Drawing.Point(232, 74)
        Me.lblfwiFechaMayor.Name = "lblfwiFechaMayor"
        Me.lblfwiFechaMayor.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiFechaMayor.TabIndex = 27
        Me.lblfwiFechaMayor.Text = "Fecha >="
        '
        'fwiFactHasta
        '
        Me.fwiFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactHasta.Location = New System.Drawing.Point(80, 48)
        Me.fwiFactHasta.Name = "fwiFactHasta"
        Me.fwiFactHasta.Size = New System.Drawing.Size(63, 23)
        Me.fwiFactHasta.TabIndex = 1
        '
        'lblfwiFactHasta
        '
        Me.lblfwiFactHasta.Location = New System.Drawing.Point(8, 50)
        Me.lblfwiFactHasta.Name = "lblfwiFactHasta"
        Me.lblfwiFactHasta.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiFactHasta.TabIndex = 32
        Me.lblfwiFactHasta.Text = "Fra.Hasta"
        '
        'fwiNDecl
        '
        fwiNDecl_DesignTimeLayout.LayoutString = resources.GetString("fwiNDecl_DesignTimeLayout.LayoutString")
        Me.fwiNDecl.DesignTimeLayout = fwiNDecl_DesignTimeLayout
        Me.fwiNDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNDecl.Location = New System.Drawing.Point(320, 48)
        Me.fwiNDecl.Name = "fwiNDecl"
        Me.fwiNDecl.SelectedIndex = -1
        Me.fwiNDecl.SelectedItem = Nothing
        Me.fwiNDecl.Size = New System.Drawing.Size(50, 21)
        Me.fwiNDecl.TabIndex = 6
        '
        'lblfwiNDecl
        '
        Me.lblfwiNDecl.Location = New System.Drawing.Point(176, 50)
        Me.lblfwiNDecl.Name = "lblfwiNDecl"
        Me.lblfwiNDecl.Size = New System.Drawing.Size(143, 13)
        Me.lblfwiNDecl.TabIndex = 34
        Me.lblfwiNDecl.Text = "Núm. Declaración I.V.A."
        '
        'fwiAñoDecl
        '
        fwiAñoDecl_DesignTimeLayout.LayoutString = resources.GetString("fwiAñoDecl_DesignTimeLayout.LayoutString")
        Me.fwiAñoDecl.DesignTimeLayout = fwiAñoDecl_DesignTimeLayout
        Me.fwiAñoDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAñoDecl.Location = New System.Drawing.Point(320, 24)
        Me.fwiAñoDecl.Name = "fwiAñoDecl"
        Me.fwiAñoDecl.SelectedIndex = -1
        Me.fwiAñoDecl.SelectedItem = Nothing
        Me.fwiAñoDecl.Size = New System.Drawing.Size(50, 21)
        Me.fwiAñoDecl.TabIndex = 5
        '
        'lblfwiAñoDecl
        '
        Me.lblfwiAñoDecl.Location = New System.Drawing.Point(176, 26)
        Me.lblfwiAñoDecl.Name = "lblfwiAñoDecl"
        Me.lblfwiAñoDecl.Size = New System.Drawing.Size(135, 13)
        Me.lblfwiAñoDecl.TabIndex = 36
        Me.lblfwiAñoDecl.Text = "Año Declaración I.V.A."
        '
        'fwiIdProveedor
        '
        Me.fwiIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdProveedor.Location = New System.Drawing.Point(80, 72)
        Me.fwiIdProveedor.Name = "fwiIdProveedor"
        Me.fwiIdProveedor.Size = New System.Drawing.Size(63, 23)
        Me.fwiIdProveedor.TabIndex = 2
        '
        'lblfwiIdProveedor
        '
        Me.lblfwiIdProveedor.Location = New System.Drawing.Point(8, 74)
        Me.lblfwiIdProveedor.Name = "lblfwiIdProveedor"
        Me.lblfwiIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiIdProveedor.TabIndex = 38
        Me.lblfwiIdProveedor.Text = "Proveedor"
        '
        'lblcfwiIdProveedor
        '
        Me.lblcfwiIdProveedor.Location = New System.Drawing.Point(144, 72)
        Me.lblcfwiIdProveedor.Name = "lblcfwiIdProveedor"
        Me.lblcfwiIdProveedor.Size = New System.Drawing.Size(80, 21)
        Me.lblcfwiIdProveedor.TabIndex = 39
        Me.lblcfwiIdProveedor.UseMnemonic = False
        '
        'fwiContador
        '
        fwiContador_DesignTimeLayout.LayoutString = resources.GetString("fwiContador_DesignTimeLayout.LayoutString")
        Me.fwiContador.DesignTimeLayout = fwiContador_DesignTimeLayout
        Me.fwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContador.DisplayMember = "IDContador"
        Me.fwiContador.Location = New System.Drawing.Point(464, 48)
        Me.fwiContador.Name = "fwiContador"
        Me.fwiContador.SelectedIndex = -1
        Me.fwiContador.SelectedItem = Nothing
        Me.fwiContador.Size = New System.Drawing.Size(51, 21)
        Me.fwiContador.TabIndex = 10
        Me.fwiContador.ValueMember = "IDContador"
        '
        'lblfwiContador
        '
        Me.lblfwiContador.Location = New System.Drawing.Point(376, 50)
        Me.lblfwiContador.Name = "lblfwiContador"
        Me.lblfwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiContador.TabIndex = 41
        Me.lblfwiContador.Text = "Contador"
        '
        'fwiEjerCont
        '
        fwiEjerCont_DesignTimeLayout.LayoutString = resources.GetString("fwiEjerCont_DesignTimeLayout.LayoutString")
        Me.fwiEjerCont.DesignTimeLayout = fwiEjerCont_DesignTimeLayout
        Me.fwiEjerCont.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEjerCont.DisplayMember = "IDEjercicio"
        Me.fwiEjerCont.EntityName = "EjercicioContable"
        Me.fwiEjerCont.Location = New System.Drawing.Point(464, 24)
        Me.fwiEjerCont.Name = "fwiEjerCont"
        Me.fwiEjerCont.PrimaryDataFields = "IDEjercicio"
        Me.fwiEjerCont.SecondaryDataFields = "IDEjercicio"
        Me.fwiEjerCont.SelectedIndex = -1
        Me.fwiEjerCont.SelectedItem = Nothing
        Me.fwiEjerCont.Size = New System.Drawing.Size(50, 21)
        Me.fwiEjerCont.TabIndex = 9
        Me.fwiEjerCont.ValueMember = "IDEjercicio"
        Me.fwiEjerCont.ViewName = "tbMaestroEjercicio"
        '
        'lblfwiEjerCont
        '
        Me.lblfwiEjerCont.Location = New System.Drawing.Point(376, 26)
        Me.lblfwiEjerCont.Name = "lblfwiEjerCont"
        Me.lblfwiEjerCont.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiEjerCont.TabIndex = 43
        Me.lblfwiEjerCont.Text = "Ejercicio"
        '
        'lblfwiContabilizado
        '
        Me.lblfwiContabilizado.Location = New System.Drawing.Point(376, 74)
        Me.lblfwiContabilizado.Name = "lblfwiContabilizado"
        Me.lblfwiContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiContabilizado.TabIndex = 45
        Me.lblfwiContabilizado.Text = "Contabilizado"
        '
        'fwiSeleccionado
        '
        Me.fwiSeleccionado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiSeleccionado_DesignTimeLayout.LayoutString = resources.GetString("fwiSeleccionado_DesignTimeLayout.LayoutString")
        Me.fwiSeleccionado.DesignTimeLayout = fwiSeleccionado_DesignTimeLayout
        Me.fwiSeleccionado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSeleccionado.DisplayMember = "Text"
        Me.fwiSeleccionado.Location = New System.Drawing.Point(464, 120)
        Me.fwiSeleccionado.Name = "fwiSeleccionado"
        Me.fwiSeleccionado.SelectedIndex = -1
        Me.fwiSeleccionado.SelectedItem = Nothing
        Me.fwiSeleccionado.Size = New System.Drawing.Size(50, 21)
        Me.fwiSeleccionado.TabIndex = 13
        Me.fwiSeleccionado.ValueMember = "Value"
        '
        'lblfwiSeleccionado
        '
        Me.lblfwiSeleccionado.Location = New System.Drawing.Point(376, 122)
        Me.lblfwiSeleccionado.Name = "lblfwiSeleccionado"
        Me.lblfwiSeleccionado.Size = New System.Drawing.Size(82, 13)
        Me.lblfwiSeleccionado.TabIndex = 46
        Me.lblfwiSeleccionado.Text = "Seleccionado"
        '
        'fwiContabilizado
        '
        Me.fwiContabilizado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiContabilizado_DesignTimeLayout.LayoutString = resources.GetString("fwiContabilizado_DesignTimeLayout.LayoutString")
        Me.fwiContabilizado.DesignTimeLayout = fwiContabilizado_DesignTimeLayout
        Me.fwiContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContabilizado.DisplayMember = "Text"
        Me.fwiContabilizado.Location = New System.Drawing.Point(464, 72)
        Me.fwiContabilizado.Name = "fwiContabilizado"
        Me.fwiContabilizado.SelectedIndex = -1
        Me.fwiContabilizado.SelectedItem = Nothing
        Me.fwiContabilizado.Size = New System.Drawing.Size(50, 21)
        Me.fwiContabilizado.TabIndex = 11
        Me.fwiContabilizado.ValueMember = "Value"
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(568, 96)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(121, 2)
        Me.Line1.TabIndex = 48
        '
        'lblfwiFactDesde
        '
        Me.lblfwiFactDesde.Location = New System.Drawing.Point(8, 24)
        Me.lblfwiFactDesde.Name = "lblfwiFactDesde"
        Me.lblfwiFactDesde.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiFactDesde.TabIndex = 49
        Me.lblfwiFactDesde.Text = "Fra.Desde"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add2.ico")
        Me.ImageList1.Images.SetKeyName(1, "delete2.ico")
        '
        'CIIVACompraIntracom
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = ""
        Me.KeyField = ""
        Me.Name = "CIIVACompraIntracom"
        Me.UseCheck = True
        Me.ViewName = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiDeclarado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiNDecl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAñoDecl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiContador, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiEjerCont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiSeleccionado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiContabilizado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
