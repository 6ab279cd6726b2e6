<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Maintainability", "CA1506")> _
Partial Class CIIVACompraLineaIntracom
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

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
    Friend WithEvents lblfwiFactDesde As Cyrinex.Expertis.Engine.UI.Label

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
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
    Friend WithEvents fwiContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIdTipoIva As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiIdTipoIva As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiDeclarado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiDeclarado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiGasto As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiGasto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Line2 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents fwiTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotalBImp As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalBImp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents fwiFactDesde As Cyrinex.Expertis.Engine.UI.AdvSearch

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim fwiNDecl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIVACompraLineaIntracom))
        Dim fwiAñoDecl_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiContador_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiEjerCont_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiContabilizado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiIdTipoIva_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiDeclarado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiGasto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblfwiFactDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaMenor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFactHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFactHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNDecl = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiNDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAñoDecl = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAñoDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIdProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEjerCont = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiEjerCont = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdTipoIva = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiIdTipoIva = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDeclarado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiDeclarado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiGasto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiGasto = New Cyrinex.Expertis.Engine.UI.Label
        Me.Line2 = New Janus.Windows.EditControls.UIGroupBox
        Me.fwiTotalIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalBImp = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalBImp = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiFactDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiNDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAñoDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiContador, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiEjerCont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiContabilizado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIdTipoIva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiDeclarado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiGasto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.fwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.fwiTotal)
        Me.FilterPanel.Controls.Add(Me.lblfwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiNDecl)
        Me.FilterPanel.Controls.Add(Me.lblfwiAñoDecl)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiContador)
        Me.FilterPanel.Controls.Add(Me.lblfwiEjerCont)
        Me.FilterPanel.Controls.Add(Me.lblfwiContabilizado)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdTipoIva)
        Me.FilterPanel.Controls.Add(Me.lblfwiDeclarado)
        Me.FilterPanel.Controls.Add(Me.lblfwiGasto)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotalIVA)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotal)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotalBImp)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.fwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.fwiNDecl)
        Me.FilterPanel.Controls.Add(Me.fwiAñoDecl)
        Me.FilterPanel.Controls.Add(Me.lblcfwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiContador)
        Me.FilterPanel.Controls.Add(Me.fwiEjerCont)
        Me.FilterPanel.Controls.Add(Me.fwiContabilizado)
        Me.FilterPanel.Controls.Add(Me.fwiIdTipoIva)
        Me.FilterPanel.Controls.Add(Me.fwiDeclarado)
        Me.FilterPanel.Controls.Add(Me.fwiGasto)
        Me.FilterPanel.Controls.Add(Me.Line2)
        Me.FilterPanel.Controls.Add(Me.fwiTotalIVA)
        Me.FilterPanel.Controls.Add(Me.fwiTotalBImp)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 269)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 152)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 269)
        '
        'Grid
        '
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "FacturaCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.FrozenColumns = 4
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDLineaFactura"
        Me.Grid.Size = New System.Drawing.Size(688, 269)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "vCtlCIIvaCompraLineas"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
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
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'lblfwiFactDesde
        '
        Me.lblfwiFactDesde.Location = New System.Drawing.Point(8, 26)
        Me.lblfwiFactDesde.Name = "lblfwiFactDesde"
        Me.lblfwiFactDesde.Size = New System.Drawing.Size(69, 13)
        Me.lblfwiFactDesde.TabIndex = 0
        Me.lblfwiFactDesde.Text = "Fra. Desde"
        '
        'fwiFechaMenor
        '
        Me.fwiFechaMenor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMenor.Location = New System.Drawing.Point(80, 120)
        Me.fwiFechaMenor.Name = "fwiFechaMenor"
        Me.fwiFechaMenor.Size = New System.Drawing.Size(73, 21)
        Me.fwiFechaMenor.TabIndex = 4
        '
        'lblfwiFechaMenor
        '
        Me.lblfwiFechaMenor.Location = New System.Drawing.Point(8, 122)
        Me.lblfwiFechaMenor.Name = "lblfwiFechaMenor"
        Me.lblfwiFechaMenor.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiFechaMenor.TabIndex = 2
        Me.lblfwiFechaMenor.Text = "Fecha <="
        '
        'fwiFechaMayor
        '
        Me.fwiFechaMayor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMayor.Location = New System.Drawing.Point(80, 96)
        Me.fwiFechaMayor.Name = "fwiFechaMayor"
        Me.fwiFechaMayor.Size = New System.Drawing.Size(73, 21)
        Me.fwiFechaMayor.TabIndex = 3
        '
        'lblfwiFechaMayor
        '
        Me.lblfwiFechaMayor.Location = New System.Drawing.Point(8, 98)
        Me.lblfwiFechaMayor.Name = "lblfwiFechaMayor"
        Me.lblfwiFechaMayor.Size = New System.Drawing.Size(62, 13)
        Me.lblfwiFechaMayor.TabIndex = 5
        Me.lblfwiFechaMayor.Text = "Fecha >="
        '
        'fwiFactHasta
        '
        Me.fwiFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactHasta.EntityName = "FacturaCompraCabecera"
        Me.fwiFactHasta.Location = New System.Drawing.Point(80, 48)
        Me.fwiFactHasta.Name = "fwiFactHasta"
        Me.fwiFactHasta.PrimaryDataFields = "NFactura"
        Me.fwiFactHasta.SecondaryDataFields = "NFactura"
        Me.fwiFactHasta.Size = New System.Drawing.Size(73, 23)
        Me.fwiFactHasta.TabIndex = 1
        Me.fwiFactHasta.ViewName = "tbFacturaCompraCabecera"
        '
        'lblfwiFactHasta
        '
        Me.lblfwiFactHasta.Location = New System.Drawing.Point(8, 50)
        Me.lblfwiFactHasta.Name = "lblfwiFactHasta"
        Me.lblfwiFactHasta.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiFactHasta.TabIndex = 11
        Me.lblfwiFactHasta.Text = "Fra.Hasta"
        '
        'fwiNDecl
        '
        fwiNDecl_DesignTimeLayout.LayoutString = resources.GetString("fwiNDecl_DesignTimeLayout.LayoutString")
        Me.fwiNDecl.DesignTimeLayout = fwiNDecl_DesignTimeLayout
        Me.fwiNDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNDecl.Location = New System.Drawing.Point(312, 48)
        Me.fwiNDecl.Name = "fwiNDecl"
        Me.fwiNDecl.SelectedIndex = -1
        Me.fwiNDecl.SelectedItem = Nothing
        Me.fwiNDecl.Size = New System.Drawing.Size(51, 21)
        Me.fwiNDecl.TabIndex = 6
        '
        'lblfwiNDecl
        '
        Me.lblfwiNDecl.Location = New System.Drawing.Point(168, 50)
        Me.lblfwiNDecl.Name = "lblfwiNDecl"
        Me.lblfwiNDecl.Size = New System.Drawing.Size(143, 13)
        Me.lblfwiNDecl.TabIndex = 13
        Me.lblfwiNDecl.Text = "Núm. Declaración I.V.A."
        '
        'fwiAñoDecl
        '
        fwiAñoDecl_DesignTimeLayout.LayoutString = resources.GetString("fwiAñoDecl_DesignTimeLayout.LayoutString")
        Me.fwiAñoDecl.DesignTimeLayout = fwiAñoDecl_DesignTimeLayout
        Me.fwiAñoDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAñoDecl.Location = New System.Drawing.Point(312, 24)
        Me.fwiAñoDecl.Name = "fwiAñoDecl"
        Me.fwiAñoDecl.SelectedIndex = -1
        Me.fwiAñoDecl.SelectedItem = Nothing
        Me.fwiAñoDecl.Size = New System.Drawing.Size(51, 21)
        Me.fwiAñoDecl.TabIndex = 5
        '
        'lblfwiAñoDecl
        '
        Me.lblfwiAñoDecl.Location = New System.Drawing.Point(168, 26)
        Me.lblfwiAñoDecl.Name = "lblfwiAñoDecl"
        Me.lblfwiAñoDecl.Size = New System.Drawing.Size(135, 13)
        Me.lblfwiAñoDecl.TabIndex = 15
        Me.lblfwiAñoDecl.Text = "Año Declaración I.V.A."
        '
        'fwiIdProveedor
        '
        Me.fwiIdProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.lblcfwiIdProveedor)})
        Me.fwiIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdProveedor.EntityName = "Proveedor"
        Me.fwiIdProveedor.Location = New System.Drawing.Point(80, 72)
        Me.fwiIdProveedor.Name = "fwiIdProveedor"
        Me.fwiIdProveedor.PrimaryDataFields = "IDProveedor"
        Me.fwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiIdProveedor.Size = New System.Drawing.Size(73, 23)
        Me.fwiIdProveedor.TabIndex = 2
        Me.fwiIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblcfwiIdProveedor
        '
        Me.lblcfwiIdProveedor.Location = New System.Drawing.Point(160, 72)
        Me.lblcfwiIdProveedor.Name = "lblcfwiIdProveedor"
        Me.lblcfwiIdProveedor.Size = New System.Drawing.Size(48, 21)
        Me.lblcfwiIdProveedor.TabIndex = 18
        Me.lblcfwiIdProveedor.UseMnemonic = False
        '
        'lblfwiIdProveedor
        '
        Me.lblfwiIdProveedor.Location = New System.Drawing.Point(8, 74)
        Me.lblfwiIdProveedor.Name = "lblfwiIdProveedor"
        Me.lblfwiIdProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiIdProveedor.TabIndex = 17
        Me.lblfwiIdProveedor.Text = "Proveedor"
        '
        'fwiContador
        '
        fwiContador_DesignTimeLayout.LayoutString = resources.GetString("fwiContador_DesignTimeLayout.LayoutString")
        Me.fwiContador.DesignTimeLayout = fwiContador_DesignTimeLayout
        Me.fwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContador.DisplayMember = "IDContador"
        Me.fwiContador.Location = New System.Drawing.Point(456, 24)
        Me.fwiContador.Name = "fwiContador"
        Me.fwiContador.SelectedIndex = -1
        Me.fwiContador.SelectedItem = Nothing
        Me.fwiContador.Size = New System.Drawing.Size(60, 21)
        Me.fwiContador.TabIndex = 10
        Me.fwiContador.ValueMember = "IDContador"
        '
        'lblfwiContador
        '
        Me.lblfwiContador.Location = New System.Drawing.Point(368, 26)
        Me.lblfwiContador.Name = "lblfwiContador"
        Me.lblfwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiContador.TabIndex = 19
        Me.lblfwiContador.Text = "Contador"
        '
        'fwiEjerCont
        '
        fwiEjerCont_DesignTimeLayout.LayoutString = resources.GetString("fwiEjerCont_DesignTimeLayout.LayoutString")
        Me.fwiEjerCont.DesignTimeLayout = fwiEjerCont_DesignTimeLayout
        Me.fwiEjerCont.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEjerCont.DisplayMember = "IDEjercicio"
        Me.fwiEjerCont.EntityName = "EjercicioContable"
        Me.fwiEjerCont.Location = New System.Drawing.Point(456, 48)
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
        Me.lblfwiEjerCont.Location = New System.Drawing.Point(368, 50)
        Me.lblfwiEjerCont.Name = "lblfwiEjerCont"
        Me.lblfwiEjerCont.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiEjerCont.TabIndex = 21
        Me.lblfwiEjerCont.Text = "Ejercicio"
        '
        'fwiContabilizado
        '
        Me.fwiContabilizado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiContabilizado_DesignTimeLayout.LayoutString = resources.GetString("fwiContabilizado_DesignTimeLayout.LayoutString")
        Me.fwiContabilizado.DesignTimeLayout = fwiContabilizado_DesignTimeLayout
        Me.fwiContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContabilizado.DisplayMember = "Text"
        Me.fwiContabilizado.Location = New System.Drawing.Point(456, 96)
        Me.fwiContabilizado.Name = "fwiContabilizado"
        Me.fwiContabilizado.SelectedIndex = -1
        Me.fwiContabilizado.SelectedItem = Nothing
        Me.fwiContabilizado.Size = New System.Drawing.Size(59, 21)
        Me.fwiContabilizado.TabIndex = 13
        Me.fwiContabilizado.ValueMember = "Value"
        '
        'lblfwiContabilizado
        '
        Me.lblfwiContabilizado.Location = New System.Drawing.Point(368, 98)
        Me.lblfwiContabilizado.Name = "lblfwiContabilizado"
        Me.lblfwiContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiContabilizado.TabIndex = 22
        Me.lblfwiContabilizado.Text = "Contabilizado"
        '
        'fwiIdTipoIva
        '
        fwiIdTipoIva_DesignTimeLayout.LayoutString = resources.GetString("fwiIdTipoIva_DesignTimeLayout.LayoutString")
        Me.fwiIdTipoIva.DesignTimeLayout = fwiIdTipoIva_DesignTimeLayout
        Me.fwiIdTipoIva.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdTipoIva.DisplayMember = "IDTipoIVA"
        Me.fwiIdTipoIva.EntityName = "TipoIva"
        Me.fwiIdTipoIva.Location = New System.Drawing.Point(285, 72)
        Me.fwiIdTipoIva.Name = "fwiIdTipoIva"
        Me.fwiIdTipoIva.PrimaryDataFields = "IDTipoIva"
        Me.fwiIdTipoIva.SecondaryDataFields = "IDTipoIva"
        Me.fwiIdTipoIva.SelectedIndex = -1
        Me.fwiIdTipoIva.SelectedItem = Nothing
        Me.fwiIdTipoIva.Size = New System.Drawing.Size(78, 21)
        Me.fwiIdTipoIva.TabIndex = 9
        Me.fwiIdTipoIva.ValueMember = "IDTipoIVA"
        Me.fwiIdTipoIva.ViewName = "tbMaestroTipoIva"
        '
        'lblfwiIdTipoIva
        '
        Me.lblfwiIdTipoIva.Location = New System.Drawing.Point(216, 74)
        Me.lblfwiIdTipoIva.Name = "lblfwiIdTipoIva"
        Me.lblfwiIdTipoIva.Size = New System.Drawing.Size(56, 13)
        Me.lblfwiIdTipoIva.TabIndex = 23
        Me.lblfwiIdTipoIva.Text = "Tipo IVA"
        '
        'fwiDeclarado
        '
        Me.fwiDeclarado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiDeclarado_DesignTimeLayout.LayoutString = resources.GetString("fwiDeclarado_DesignTimeLayout.LayoutString")
        Me.fwiDeclarado.DesignTimeLayout = fwiDeclarado_DesignTimeLayout
        Me.fwiDeclarado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDeclarado.DisplayMember = "Text"
        Me.fwiDeclarado.Location = New System.Drawing.Point(456, 120)
        Me.fwiDeclarado.Name = "fwiDeclarado"
        Me.fwiDeclarado.SelectedIndex = -1
        Me.fwiDeclarado.SelectedItem = Nothing
        Me.fwiDeclarado.Size = New System.Drawing.Size(59, 21)
        Me.fwiDeclarado.TabIndex = 14
        Me.fwiDeclarado.ValueMember = "Value"
        '
        'lblfwiDeclarado
        '
        Me.lblfwiDeclarado.Location = New System.Drawing.Point(368, 122)
        Me.lblfwiDeclarado.Name = "lblfwiDeclarado"
        Me.lblfwiDeclarado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiDeclarado.TabIndex = 24
        Me.lblfwiDeclarado.Text = "Declarado"
        '
        'fwiGasto
        '
        Me.fwiGasto.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiGasto_DesignTimeLayout.LayoutString = resources.GetString("fwiGasto_DesignTimeLayout.LayoutString")
        Me.fwiGasto.DesignTimeLayout = fwiGasto_DesignTimeLayout
        Me.fwiGasto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGasto.DisplayMember = "Text"
        Me.fwiGasto.Location = New System.Drawing.Point(456, 72)
        Me.fwiGasto.Name = "fwiGasto"
        Me.fwiGasto.SelectedIndex = -1
        Me.fwiGasto.SelectedItem = Nothing
        Me.fwiGasto.Size = New System.Drawing.Size(59, 21)
        Me.fwiGasto.TabIndex = 12
        Me.fwiGasto.ValueMember = "Value"
        '
        'lblfwiGasto
        '
        Me.lblfwiGasto.Location = New System.Drawing.Point(368, 74)
        Me.lblfwiGasto.Name = "lblfwiGasto"
        Me.lblfwiGasto.Size = New System.Drawing.Size(40, 13)
        Me.lblfwiGasto.TabIndex = 26
        Me.lblfwiGasto.Text = "Gasto"
        '
        'Line2
        '
        Me.Line2.Location = New System.Drawing.Point(592, 96)
        Me.Line2.Name = "Line2"
        Me.Line2.Size = New System.Drawing.Size(121, 2)
        Me.Line2.TabIndex = 27
        '
        'fwiTotalIVA
        '
        Me.fwiTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVA.Enabled = False
        Me.fwiTotalIVA.Location = New System.Drawing.Point(600, 72)
        Me.fwiTotalIVA.Name = "fwiTotalIVA"
        Me.fwiTotalIVA.Size = New System.Drawing.Size(87, 21)
        Me.fwiTotalIVA.TabIndex = 16
        '
        'lblfwiTotalIVA
        '
        Me.lblfwiTotalIVA.Location = New System.Drawing.Point(520, 74)
        Me.lblfwiTotalIVA.Name = "lblfwiTotalIVA"
        Me.lblfwiTotalIVA.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiTotalIVA.TabIndex = 28
        Me.lblfwiTotalIVA.Text = "Total IVA"
        '
        'lblfwiTotal
        '
        Me.lblfwiTotal.Location = New System.Drawing.Point(520, 106)
        Me.lblfwiTotal.Name = "lblfwiTotal"
        Me.lblfwiTotal.Size = New System.Drawing.Size(43, 13)
        Me.lblfwiTotal.TabIndex = 29
        Me.lblfwiTotal.Text = "TOTAL"
        '
        'fwiTotalBImp
        '
        Me.fwiTotalBImp.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalBImp.Enabled = False
        Me.fwiTotalBImp.Location = New System.Drawing.Point(600, 48)
        Me.fwiTotalBImp.Name = "fwiTotalBImp"
        Me.fwiTotalBImp.Size = New System.Drawing.Size(87, 21)
        Me.fwiTotalBImp.TabIndex = 15
        '
        'lblfwiTotalBImp
        '
        Me.lblfwiTotalBImp.Location = New System.Drawing.Point(520, 50)
        Me.lblfwiTotalBImp.Name = "lblfwiTotalBImp"
        Me.lblfwiTotalBImp.Size = New System.Drawing.Size(77, 13)
        Me.lblfwiTotalBImp.TabIndex = 30
        Me.lblfwiTotalBImp.Text = "Total B. Imp"
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(600, 104)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(87, 21)
        Me.fwiTotal.TabIndex = 17
        '
        'fwiFactDesde
        '
        Me.fwiFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactDesde.EntityName = "FacturaCompraCabecera"
        Me.fwiFactDesde.Location = New System.Drawing.Point(80, 24)
        Me.fwiFactDesde.Name = "fwiFactDesde"
        Me.fwiFactDesde.PrimaryDataFields = "NFactura"
        Me.fwiFactDesde.SecondaryDataFields = "NFactura"
        Me.fwiFactDesde.Size = New System.Drawing.Size(73, 23)
        Me.fwiFactDesde.TabIndex = 0
        Me.fwiFactDesde.ViewName = "tbFacturaCompraCabecera"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add2.ico")
        Me.ImageList1.Images.SetKeyName(1, "delete2.ico")
        '
        'CIIVACompraLineaIntracom
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "FacturaCompraLinea"
        Me.KeyField = "IDLineaFactura"
        Me.Name = "CIIVACompraLineaIntracom"
        Me.ViewName = "vCtlCIIvaCompraLineas"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiNDecl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAñoDecl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiContador, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiEjerCont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiContabilizado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiIdTipoIva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiDeclarado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiGasto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
