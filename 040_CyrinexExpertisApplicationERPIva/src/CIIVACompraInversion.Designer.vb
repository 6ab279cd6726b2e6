Partial Class CIIVACompraInversion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents fwiDeclarado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiDeclarado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiGasto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdTipoIva As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiIdTipoIva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEjerCont As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiEjerCont As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiAñoDecl As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiAñoDecl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiNDecl As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiNDecl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFactHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFactHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiFechaMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaMenor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFactDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFactDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaMayor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiGasto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTotalIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalIVAIntrastat As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiTotalIVAISP As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents fwiTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim JanusLayoutReference1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout8 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIVACompraInversion))
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout7 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout12 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout18 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1c As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout1e As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.fwiDeclarado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiDeclarado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiGasto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiGasto = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdTipoIva = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiIdTipoIva = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEjerCont = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiEjerCont = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAñoDecl = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAñoDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNDecl = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiNDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFactHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFactHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFechaMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaMenor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFactDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFactDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTotalIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalIVAIntrastat = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTotalIVAISP = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTotalIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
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
        CType(Me.fwiGasto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIdTipoIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiContabilizado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiEjerCont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiContador, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAñoDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiNDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotalIVA)
        Me.FilterPanel.Controls.Add(Me.lblfwiDeclarado)
        Me.FilterPanel.Controls.Add(Me.lblfwiGasto)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdTipoIva)
        Me.FilterPanel.Controls.Add(Me.lblfwiContabilizado)
        Me.FilterPanel.Controls.Add(Me.lblfwiEjerCont)
        Me.FilterPanel.Controls.Add(Me.lblfwiContador)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiAñoDecl)
        Me.FilterPanel.Controls.Add(Me.lblfwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.fwiTotalIVAIntrastat)
        Me.FilterPanel.Controls.Add(Me.fwiTotalIVAISP)
        Me.FilterPanel.Controls.Add(Me.fwiTotalIVA)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.fwiDeclarado)
        Me.FilterPanel.Controls.Add(Me.fwiGasto)
        Me.FilterPanel.Controls.Add(Me.fwiIdTipoIva)
        Me.FilterPanel.Controls.Add(Me.fwiContabilizado)
        Me.FilterPanel.Controls.Add(Me.fwiEjerCont)
        Me.FilterPanel.Controls.Add(Me.fwiContador)
        Me.FilterPanel.Controls.Add(Me.fwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiAñoDecl)
        Me.FilterPanel.Controls.Add(Me.fwiNDecl)
        Me.FilterPanel.Controls.Add(Me.fwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.fwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiNDecl)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 269)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 152)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 269)
        '
        'Grid
        '
        JanusLayoutReference1.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        GridEXLayout1.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {JanusLayoutReference1})
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "FacturaCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 4
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDLineaFactura"
        Me.Grid.Size = New System.Drawing.Size(688, 269)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIIvaCompraInversion"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(222, 28)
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
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[True]
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'fwiDeclarado
        '
        Me.fwiDeclarado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout8.LayoutString = resources.GetString("fwiDeclarado_DesignTimeLayout.LayoutString")
        Me.fwiDeclarado.DesignTimeLayout = GridEXLayout8
        Me.fwiDeclarado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDeclarado.DisplayMember = "Text"
        Me.fwiDeclarado.Location = New System.Drawing.Point(610, 48)
        Me.fwiDeclarado.Name = "fwiDeclarado"
        Me.fwiDeclarado.SelectedIndex = -1
        Me.fwiDeclarado.SelectedItem = Nothing
        Me.fwiDeclarado.Size = New System.Drawing.Size(60, 21)
        Me.fwiDeclarado.TabIndex = 14
        Me.fwiDeclarado.ValueMember = "Value"
        '
        'lblfwiDeclarado
        '
        Me.lblfwiDeclarado.Location = New System.Drawing.Point(522, 48)
        Me.lblfwiDeclarado.Name = "lblfwiDeclarado"
        Me.lblfwiDeclarado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiDeclarado.TabIndex = 23
        Me.lblfwiDeclarado.Text = "Declarado"
        '
        'fwiGasto
        '
        Me.fwiGasto.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout6.LayoutString = resources.GetString("fwiGasto_DesignTimeLayout.LayoutString")
        Me.fwiGasto.DesignTimeLayout = GridEXLayout6
        Me.fwiGasto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGasto.DisplayMember = "Text"
        Me.fwiGasto.Location = New System.Drawing.Point(306, 96)
        Me.fwiGasto.Name = "fwiGasto"
        Me.fwiGasto.SelectedIndex = -1
        Me.fwiGasto.SelectedItem = Nothing
        Me.fwiGasto.Size = New System.Drawing.Size(60, 21)
        Me.fwiGasto.TabIndex = 12
        Me.fwiGasto.ValueMember = "Value"
        '
        'lblfwiGasto
        '
        Me.lblfwiGasto.Location = New System.Drawing.Point(226, 94)
        Me.lblfwiGasto.Name = "lblfwiGasto"
        Me.lblfwiGasto.Size = New System.Drawing.Size(40, 13)
        Me.lblfwiGasto.TabIndex = 24
        Me.lblfwiGasto.Text = "Gasto"
        '
        'fwiIdTipoIva
        '
        GridEXLayout7.LayoutString = resources.GetString("fwiIdTipoIva_DesignTimeLayout.LayoutString")
        Me.fwiIdTipoIva.DesignTimeLayout = GridEXLayout7
        Me.fwiIdTipoIva.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdTipoIva.DisplayMember = "IDTipoIva"
        Me.fwiIdTipoIva.EntityName = "TipoIva"
        Me.fwiIdTipoIva.Location = New System.Drawing.Point(288, 72)
        Me.fwiIdTipoIva.Name = "fwiIdTipoIva"
        Me.fwiIdTipoIva.PrimaryDataFields = "IDTipoIva"
        Me.fwiIdTipoIva.SecondaryDataFields = "IDTipoIva"
        Me.fwiIdTipoIva.SelectedIndex = -1
        Me.fwiIdTipoIva.SelectedItem = Nothing
        Me.fwiIdTipoIva.Size = New System.Drawing.Size(78, 21)
        Me.fwiIdTipoIva.TabIndex = 9
        Me.fwiIdTipoIva.ValueMember = "IDTipoIva"
        Me.fwiIdTipoIva.ViewName = "tbMaestroTipoIva"
        '
        'lblfwiIdTipoIva
        '
        Me.lblfwiIdTipoIva.Location = New System.Drawing.Point(226, 76)
        Me.lblfwiIdTipoIva.Name = "lblfwiIdTipoIva"
        Me.lblfwiIdTipoIva.Size = New System.Drawing.Size(56, 13)
        Me.lblfwiIdTipoIva.TabIndex = 25
        Me.lblfwiIdTipoIva.Text = "Tipo IVA"
        '
        'fwiContabilizado
        '
        Me.fwiContabilizado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout3.LayoutString = resources.GetString("fwiContabilizado_DesignTimeLayout.LayoutString")
        Me.fwiContabilizado.DesignTimeLayout = GridEXLayout3
        Me.fwiContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContabilizado.DisplayMember = "Text"
        Me.fwiContabilizado.Location = New System.Drawing.Point(610, 24)
        Me.fwiContabilizado.Name = "fwiContabilizado"
        Me.fwiContabilizado.SelectedIndex = -1
        Me.fwiContabilizado.SelectedItem = Nothing
        Me.fwiContabilizado.Size = New System.Drawing.Size(60, 21)
        Me.fwiContabilizado.TabIndex = 13
        Me.fwiContabilizado.ValueMember = "Value"
        '
        'lblfwiContabilizado
        '
        Me.lblfwiContabilizado.Location = New System.Drawing.Point(522, 24)
        Me.lblfwiContabilizado.Name = "lblfwiContabilizado"
        Me.lblfwiContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiContabilizado.TabIndex = 26
        Me.lblfwiContabilizado.Text = "Contabilizado"
        '
        'fwiEjerCont
        '
        GridEXLayout12.LayoutString = resources.GetString("fwiEjerCont_DesignTimeLayout.LayoutString")
        Me.fwiEjerCont.DesignTimeLayout = GridEXLayout12
        Me.fwiEjerCont.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEjerCont.DisplayMember = "IDEjercicio"
        Me.fwiEjerCont.EntityName = "EjercicioContable"
        Me.fwiEjerCont.Location = New System.Drawing.Point(458, 46)
        Me.fwiEjerCont.Name = "fwiEjerCont"
        Me.fwiEjerCont.PrimaryDataFields = "IDEjercicio"
        Me.fwiEjerCont.SecondaryDataFields = "IDEjercicio"
        Me.fwiEjerCont.SelectedIndex = -1
        Me.fwiEjerCont.SelectedItem = Nothing
        Me.fwiEjerCont.Size = New System.Drawing.Size(60, 21)
        Me.fwiEjerCont.TabIndex = 11
        Me.fwiEjerCont.ValueMember = "IDEjercicio"
        Me.fwiEjerCont.ViewName = "tbMaestroEjercicio"
        '
        'lblfwiEjerCont
        '
        Me.lblfwiEjerCont.Location = New System.Drawing.Point(370, 48)
        Me.lblfwiEjerCont.Name = "lblfwiEjerCont"
        Me.lblfwiEjerCont.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiEjerCont.TabIndex = 27
        Me.lblfwiEjerCont.Text = "Ejercicio"
        '
        'fwiContador
        '
        GridEXLayout18.LayoutString = resources.GetString("fwiContador_DesignTimeLayout.LayoutString")
        Me.fwiContador.DesignTimeLayout = GridEXLayout18
        Me.fwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContador.DisplayMember = "IDContador"
        Me.fwiContador.Location = New System.Drawing.Point(458, 22)
        Me.fwiContador.Name = "fwiContador"
        Me.fwiContador.SelectedIndex = -1
        Me.fwiContador.SelectedItem = Nothing
        Me.fwiContador.Size = New System.Drawing.Size(60, 21)
        Me.fwiContador.TabIndex = 10
        '
        'lblfwiContador
        '
        Me.lblfwiContador.Location = New System.Drawing.Point(370, 24)
        Me.lblfwiContador.Name = "lblfwiContador"
        Me.lblfwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiContador.TabIndex = 28
        Me.lblfwiContador.Text = "Contador"
        '
        'fwiIdProveedor
        '
        Me.fwiIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdProveedor.EntityName = "Proveedor"
        Me.fwiIdProveedor.Location = New System.Drawing.Point(92, 72)
        Me.fwiIdProveedor.Name = "fwiIdProveedor"
        Me.fwiIdProveedor.PrimaryDataFields = "IDProveedor"
        Me.fwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiIdProveedor.Size = New System.Drawing.Size(72, 23)
        Me.fwiIdProveedor.TabIndex = 2
        Me.fwiIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblfwiIdProveedor
        '
        Me.lblfwiIdProveedor.Location = New System.Drawing.Point(3, 74)
        Me.lblfwiIdProveedor.Name = "lblfwiIdProveedor"
        Me.lblfwiIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiIdProveedor.TabIndex = 31
        Me.lblfwiIdProveedor.Text = "Proveedor"
        '
        'fwiAñoDecl
        '
        GridEXLayout1c.LayoutString = resources.GetString("fwiAñoDecl_DesignTimeLayout.LayoutString")
        Me.fwiAñoDecl.DesignTimeLayout = GridEXLayout1c
        Me.fwiAñoDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAñoDecl.Location = New System.Drawing.Point(314, 22)
        Me.fwiAñoDecl.Name = "fwiAñoDecl"
        Me.fwiAñoDecl.SelectedIndex = -1
        Me.fwiAñoDecl.SelectedItem = Nothing
        Me.fwiAñoDecl.Size = New System.Drawing.Size(52, 21)
        Me.fwiAñoDecl.TabIndex = 5
        '
        'lblfwiAñoDecl
        '
        Me.lblfwiAñoDecl.Location = New System.Drawing.Point(170, 24)
        Me.lblfwiAñoDecl.Name = "lblfwiAñoDecl"
        Me.lblfwiAñoDecl.Size = New System.Drawing.Size(135, 13)
        Me.lblfwiAñoDecl.TabIndex = 33
        Me.lblfwiAñoDecl.Text = "Año Declaración I.V.A."
        '
        'fwiNDecl
        '
        GridEXLayout1e.LayoutString = resources.GetString("fwiNDecl_DesignTimeLayout.LayoutString")
        Me.fwiNDecl.DesignTimeLayout = GridEXLayout1e
        Me.fwiNDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNDecl.Location = New System.Drawing.Point(314, 46)
        Me.fwiNDecl.Name = "fwiNDecl"
        Me.fwiNDecl.SelectedIndex = -1
        Me.fwiNDecl.SelectedItem = Nothing
        Me.fwiNDecl.Size = New System.Drawing.Size(52, 21)
        Me.fwiNDecl.TabIndex = 6
        '
        'lblfwiNDecl
        '
        Me.lblfwiNDecl.Location = New System.Drawing.Point(170, 48)
        Me.lblfwiNDecl.Name = "lblfwiNDecl"
        Me.lblfwiNDecl.Size = New System.Drawing.Size(143, 13)
        Me.lblfwiNDecl.TabIndex = 35
        Me.lblfwiNDecl.Text = "Núm. Declaración I.V.A."
        '
        'fwiFactHasta
        '
        Me.fwiFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactHasta.EntityName = "FacturaCompraCabecera"
        Me.fwiFactHasta.Location = New System.Drawing.Point(92, 48)
        Me.fwiFactHasta.Name = "fwiFactHasta"
        Me.fwiFactHasta.PrimaryDataFields = "NFactura"
        Me.fwiFactHasta.SecondaryDataFields = "NFactura"
        Me.fwiFactHasta.Size = New System.Drawing.Size(72, 23)
        Me.fwiFactHasta.TabIndex = 1
        Me.fwiFactHasta.ViewName = "tbFacturaCompraCabecera"
        '
        'lblfwiFactHasta
        '
        Me.lblfwiFactHasta.Location = New System.Drawing.Point(3, 50)
        Me.lblfwiFactHasta.Name = "lblfwiFactHasta"
        Me.lblfwiFactHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblfwiFactHasta.TabIndex = 37
        Me.lblfwiFactHasta.Text = "Nº Fra. Hasta"
        '
        'lblfwiFechaMayor
        '
        Me.lblfwiFechaMayor.Location = New System.Drawing.Point(3, 98)
        Me.lblfwiFechaMayor.Name = "lblfwiFechaMayor"
        Me.lblfwiFechaMayor.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaMayor.TabIndex = 43
        Me.lblfwiFechaMayor.Text = "Fecha Desde"
        '
        'fwiFechaMenor
        '
        Me.fwiFechaMenor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMenor.Location = New System.Drawing.Point(92, 120)
        Me.fwiFechaMenor.Name = "fwiFechaMenor"
        Me.fwiFechaMenor.Size = New System.Drawing.Size(72, 21)
        Me.fwiFechaMenor.TabIndex = 4
        '
        'lblfwiFechaMenor
        '
        Me.lblfwiFechaMenor.Location = New System.Drawing.Point(3, 122)
        Me.lblfwiFechaMenor.Name = "lblfwiFechaMenor"
        Me.lblfwiFechaMenor.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaMenor.TabIndex = 44
        Me.lblfwiFechaMenor.Text = "Fecha Hasta"
        '
        'fwiFactDesde
        '
        Me.fwiFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactDesde.EntityName = "FacturaCompraCabecera"
        Me.fwiFactDesde.Location = New System.Drawing.Point(92, 24)
        Me.fwiFactDesde.Name = "fwiFactDesde"
        Me.fwiFactDesde.PrimaryDataFields = "NFactura"
        Me.fwiFactDesde.SecondaryDataFields = "NFactura"
        Me.fwiFactDesde.Size = New System.Drawing.Size(72, 23)
        Me.fwiFactDesde.TabIndex = 0
        Me.fwiFactDesde.ViewName = "tbFacturaCompraCabecera"
        '
        'lblfwiFactDesde
        '
        Me.lblfwiFactDesde.Location = New System.Drawing.Point(3, 26)
        Me.lblfwiFactDesde.Name = "lblfwiFactDesde"
        Me.lblfwiFactDesde.Size = New System.Drawing.Size(91, 13)
        Me.lblfwiFactDesde.TabIndex = 45
        Me.lblfwiFactDesde.Text = "Nº Ftra. Desde"
        '
        'fwiFechaMayor
        '
        Me.fwiFechaMayor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMayor.Location = New System.Drawing.Point(92, 96)
        Me.fwiFechaMayor.Name = "fwiFechaMayor"
        Me.fwiFechaMayor.Size = New System.Drawing.Size(72, 21)
        Me.fwiFechaMayor.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(432, 128)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 13)
        Me.Label2.TabIndex = 54
        Me.Label2.Text = "Total Intracomunitario"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(432, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 13)
        Me.Label3.TabIndex = 52
        Me.Label3.Text = "Total Inv.Sujeto Pasivo"
        '
        'lblfwiTotalIVA
        '
        Me.lblfwiTotalIVA.Location = New System.Drawing.Point(432, 72)
        Me.lblfwiTotalIVA.Name = "lblfwiTotalIVA"
        Me.lblfwiTotalIVA.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiTotalIVA.TabIndex = 50
        Me.lblfwiTotalIVA.Text = "Total IVA"
        '
        'fwiTotalIVAIntrastat
        '
        Me.fwiTotalIVAIntrastat.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVAIntrastat.Enabled = False
        Me.fwiTotalIVAIntrastat.Location = New System.Drawing.Point(576, 120)
        Me.fwiTotalIVAIntrastat.Name = "fwiTotalIVAIntrastat"
        Me.fwiTotalIVAIntrastat.Size = New System.Drawing.Size(94, 21)
        Me.fwiTotalIVAIntrastat.TabIndex = 53
        '
        'fwiTotalIVAISP
        '
        Me.fwiTotalIVAISP.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVAISP.Enabled = False
        Me.fwiTotalIVAISP.Location = New System.Drawing.Point(576, 96)
        Me.fwiTotalIVAISP.Name = "fwiTotalIVAISP"
        Me.fwiTotalIVAISP.Size = New System.Drawing.Size(94, 21)
        Me.fwiTotalIVAISP.TabIndex = 51
        '
        'fwiTotalIVA
        '
        Me.fwiTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVA.Enabled = False
        Me.fwiTotalIVA.Location = New System.Drawing.Point(576, 72)
        Me.fwiTotalIVA.Name = "fwiTotalIVA"
        Me.fwiTotalIVA.Size = New System.Drawing.Size(94, 21)
        Me.fwiTotalIVA.TabIndex = 49
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add2.ico")
        Me.ImageList1.Images.SetKeyName(1, "delete2.ico")
        '
        'CIIVACompraInversion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "FacturaCompraLinea"
        Me.KeyField = "IDLineaFactura"
        Me.Name = "CIIVACompraInversion"
        Me.ViewName = "vCtlCIIvaCompraInversion"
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
        CType(Me.fwiGasto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIdTipoIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiContabilizado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiEjerCont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiContador, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAñoDecl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiNDecl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
