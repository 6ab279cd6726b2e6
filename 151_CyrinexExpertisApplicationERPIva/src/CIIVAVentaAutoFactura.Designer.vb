Partial Class CIIVAVentaAutoFactura
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fwiTotalIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalIVA As Cyrinex.Expertis.Engine.UI.Label


    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotal As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiTotalBImp As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiTotalBImp As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents lblfwiContabilizado As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiFechaMenor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaMenor As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiFactDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFactDesde As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiEjerCont As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiEjerCont As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiContador As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiContador As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiIdCliente As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiAñoDecl As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiAñoDecl As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiNDecl As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiNDecl As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiFactHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFactHasta As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents lblfwiFechaMayor As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiSeleccionado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiSeleccionado As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiDeclarado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiDeclarado As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox

    Friend WithEvents fwiFechaMayor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label

    Friend WithEvents fwiContabilizado As Cyrinex.Expertis.Engine.UI.ComboBox

    Friend WithEvents fwiTotalRE As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents lblfwiTotalRE As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Grid_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim Grid_DesignTimeLayout_Reference_0 As New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.ImageList.ImageStream")
        Dim GridEXLayout6 As New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout7 As New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout8 As New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIIVAVentaAutoFactura))
        Dim fwiDeclarado_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim fwiContabilizado_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Me.fwiTotalIVA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalBImp = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiTotalBImp = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiFactDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFactDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEjerCont = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiEjerCont = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiContador = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiAñoDecl = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiAñoDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiNDecl = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiNDecl = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFactHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFactHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiFechaMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiSeleccionado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiSeleccionado = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiDeclarado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiDeclarado = New Cyrinex.Expertis.Engine.UI.Label
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox
        Me.fwiFechaMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiContabilizado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiTotalRE = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTotalRE = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiEjerCont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiContador, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiAñoDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiNDecl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiSeleccionado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiDeclarado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiContabilizado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.fwiSeleccionado)
        Me.FilterPanel.Controls.Add(Me.fwiTotalBImp)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotalRE)
        Me.FilterPanel.Controls.Add(Me.fwiTotalRE)
        Me.FilterPanel.Controls.Add(Me.fwiContabilizado)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotalIVA)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotal)
        Me.FilterPanel.Controls.Add(Me.lblfwiTotalBImp)
        Me.FilterPanel.Controls.Add(Me.lblfwiContabilizado)
        Me.FilterPanel.Controls.Add(Me.lblfwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiEjerCont)
        Me.FilterPanel.Controls.Add(Me.lblfwiContador)
        Me.FilterPanel.Controls.Add(Me.lblfwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiAñoDecl)
        Me.FilterPanel.Controls.Add(Me.lblfwiNDecl)
        Me.FilterPanel.Controls.Add(Me.lblfwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.lblfwiSeleccionado)
        Me.FilterPanel.Controls.Add(Me.lblfwiDeclarado)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMayor)
        Me.FilterPanel.Controls.Add(Me.Line1)
        Me.FilterPanel.Controls.Add(Me.fwiTotalIVA)
        Me.FilterPanel.Controls.Add(Me.fwiTotal)
        Me.FilterPanel.Controls.Add(Me.fwiFechaMenor)
        Me.FilterPanel.Controls.Add(Me.fwiFactDesde)
        Me.FilterPanel.Controls.Add(Me.fwiEjerCont)
        Me.FilterPanel.Controls.Add(Me.fwiContador)
        Me.FilterPanel.Controls.Add(Me.fwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.fwiAñoDecl)
        Me.FilterPanel.Controls.Add(Me.fwiNDecl)
        Me.FilterPanel.Controls.Add(Me.fwiFactHasta)
        Me.FilterPanel.Controls.Add(Me.fwiDeclarado)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 293)
        Me.FilterPanel.Size = New System.Drawing.Size(704, 128)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(704, 293)
        '
        'Grid
        '
        Me.Grid.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Grid_DesignTimeLayout_Reference_0.Instance = resources.GetObject("Grid_DesignTimeLayout_Reference_0.Instance")
        Grid_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {Grid_DesignTimeLayout_Reference_0})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "FacturaVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.ImageList = Me.ImageList1
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.Size = New System.Drawing.Size(704, 293)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCtlCIIVAVentaAutofactura"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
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
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(704, 421)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(704, 421)
        '
        'fwiTotalIVA
        '
        Me.fwiTotalIVA.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalIVA.Enabled = False
        Me.fwiTotalIVA.Location = New System.Drawing.Point(600, 38)
        Me.fwiTotalIVA.Name = "fwiTotalIVA"
        Me.fwiTotalIVA.Size = New System.Drawing.Size(94, 21)
        Me.fwiTotalIVA.TabIndex = 18
        '
        'lblfwiTotalIVA
        '
        Me.lblfwiTotalIVA.Location = New System.Drawing.Point(528, 40)
        Me.lblfwiTotalIVA.Name = "lblfwiTotalIVA"
        Me.lblfwiTotalIVA.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiTotalIVA.TabIndex = 0
        Me.lblfwiTotalIVA.Text = "Total IVA"
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(576, 97)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(118, 21)
        Me.fwiTotal.TabIndex = 17
        '
        'lblfwiTotal
        '
        Me.lblfwiTotal.Location = New System.Drawing.Point(528, 99)
        Me.lblfwiTotal.Name = "lblfwiTotal"
        Me.lblfwiTotal.Size = New System.Drawing.Size(43, 13)
        Me.lblfwiTotal.TabIndex = 19
        Me.lblfwiTotal.Text = "TOTAL"
        '
        'fwiTotalBImp
        '
        Me.fwiTotalBImp.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalBImp.Enabled = False
        Me.fwiTotalBImp.Location = New System.Drawing.Point(600, 14)
        Me.fwiTotalBImp.Name = "fwiTotalBImp"
        Me.fwiTotalBImp.Size = New System.Drawing.Size(94, 21)
        Me.fwiTotalBImp.TabIndex = 16
        '
        'lblfwiTotalBImp
        '
        Me.lblfwiTotalBImp.Location = New System.Drawing.Point(528, 16)
        Me.lblfwiTotalBImp.Name = "lblfwiTotalBImp"
        Me.lblfwiTotalBImp.Size = New System.Drawing.Size(73, 13)
        Me.lblfwiTotalBImp.TabIndex = 20
        Me.lblfwiTotalBImp.Text = "Total B.Imp"
        '
        'lblfwiContabilizado
        '
        Me.lblfwiContabilizado.Location = New System.Drawing.Point(392, 53)
        Me.lblfwiContabilizado.Name = "lblfwiContabilizado"
        Me.lblfwiContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.lblfwiContabilizado.TabIndex = 22
        Me.lblfwiContabilizado.Text = "Contabilizado"
        '
        'fwiFechaMenor
        '
        Me.fwiFechaMenor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMenor.Location = New System.Drawing.Point(304, 96)
        Me.fwiFechaMenor.Name = "fwiFechaMenor"
        Me.fwiFechaMenor.Size = New System.Drawing.Size(80, 21)
        Me.fwiFechaMenor.TabIndex = 7
        '
        'fwiFactDesde
        '
        Me.fwiFactDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactDesde.EntityName = "FacturaVentaCabecera"
        Me.fwiFactDesde.Location = New System.Drawing.Point(110, 24)
        Me.fwiFactDesde.Name = "fwiFactDesde"
        Me.fwiFactDesde.PrimaryDataFields = "NFactura"
        Me.fwiFactDesde.SecondaryDataFields = "NFactura"
        Me.fwiFactDesde.Size = New System.Drawing.Size(60, 23)
        Me.fwiFactDesde.TabIndex = 0
        Me.fwiFactDesde.ViewName = "tbFacturaVentaCabecera"
        '
        'lblfwiFactDesde
        '
        Me.lblfwiFactDesde.Location = New System.Drawing.Point(8, 29)
        Me.lblfwiFactDesde.Name = "lblfwiFactDesde"
        Me.lblfwiFactDesde.Size = New System.Drawing.Size(86, 13)
        Me.lblfwiFactDesde.TabIndex = 24
        Me.lblfwiFactDesde.Text = "Factura desde"
        '
        'fwiEjerCont
        '
        GridEXLayout6.LayoutString = resources.GetString("fwiEjerCont_DesignTimeLayout.LayoutString")
        Me.fwiEjerCont.DesignTimeLayout = GridEXLayout6
        Me.fwiEjerCont.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEjerCont.DisplayMember = "IDEjercicio"
        Me.fwiEjerCont.EntityName = "EjercicioContable"
        Me.fwiEjerCont.Location = New System.Drawing.Point(110, 97)
        Me.fwiEjerCont.Name = "fwiEjerCont"
        Me.fwiEjerCont.PrimaryDataFields = "IDEjercicio"
        Me.fwiEjerCont.SecondaryDataFields = "IDEjercicio"
        Me.fwiEjerCont.SelectedIndex = -1
        Me.fwiEjerCont.SelectedItem = Nothing
        Me.fwiEjerCont.Size = New System.Drawing.Size(60, 21)
        Me.fwiEjerCont.TabIndex = 3
        Me.fwiEjerCont.ValueMember = "IDEjercicio"
        Me.fwiEjerCont.ViewName = "tbMaestroEjercicio"
        '
        'lblfwiEjerCont
        '
        Me.lblfwiEjerCont.Location = New System.Drawing.Point(8, 101)
        Me.lblfwiEjerCont.Name = "lblfwiEjerCont"
        Me.lblfwiEjerCont.Size = New System.Drawing.Size(55, 13)
        Me.lblfwiEjerCont.TabIndex = 26
        Me.lblfwiEjerCont.Text = "Ejercicio"
        '
        'fwiContador
        '
        GridEXLayout5.LayoutString = resources.GetString("fwiContador_DesignTimeLayout.LayoutString")
        Me.fwiContador.DesignTimeLayout = GridEXLayout5
        Me.fwiContador.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContador.DisplayMember = "IDContador"
        Me.fwiContador.Location = New System.Drawing.Point(472, 24)
        Me.fwiContador.Name = "fwiContador"
        Me.fwiContador.SelectedIndex = -1
        Me.fwiContador.SelectedItem = Nothing
        Me.fwiContador.Size = New System.Drawing.Size(53, 21)
        Me.fwiContador.TabIndex = 8
        Me.fwiContador.ValueMember = "IDContador"
        '
        'lblfwiContador
        '
        Me.lblfwiContador.Location = New System.Drawing.Point(392, 29)
        Me.lblfwiContador.Name = "lblfwiContador"
        Me.lblfwiContador.Size = New System.Drawing.Size(60, 13)
        Me.lblfwiContador.TabIndex = 28
        Me.lblfwiContador.Text = "Contador"
        '
        'fwiIdCliente
        '
        Me.fwiIdCliente.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdCliente.EntityName = "Cliente"
        Me.fwiIdCliente.Location = New System.Drawing.Point(110, 72)
        Me.fwiIdCliente.Name = "fwiIdCliente"
        Me.fwiIdCliente.PrimaryDataFields = "IDCliente"
        Me.fwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.fwiIdCliente.Size = New System.Drawing.Size(60, 23)
        Me.fwiIdCliente.TabIndex = 2
        Me.fwiIdCliente.ViewName = "tbMaestroCliente"
        '
        'lblfwiIdCliente
        '
        Me.lblfwiIdCliente.Location = New System.Drawing.Point(8, 77)
        Me.lblfwiIdCliente.Name = "lblfwiIdCliente"
        Me.lblfwiIdCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiIdCliente.TabIndex = 30
        Me.lblfwiIdCliente.Text = "Cliente"
        '
        'fwiAñoDecl
        '
        GridEXLayout2.LayoutString = resources.GetString("fwiAñoDecl_DesignTimeLayout.LayoutString")
        Me.fwiAñoDecl.DesignTimeLayout = GridEXLayout2
        Me.fwiAñoDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAñoDecl.Location = New System.Drawing.Point(324, 25)
        Me.fwiAñoDecl.Name = "fwiAñoDecl"
        Me.fwiAñoDecl.SelectedIndex = -1
        Me.fwiAñoDecl.SelectedItem = Nothing
        Me.fwiAñoDecl.Size = New System.Drawing.Size(60, 21)
        Me.fwiAñoDecl.TabIndex = 4
        '
        'lblfwiAñoDecl
        '
        Me.lblfwiAñoDecl.Location = New System.Drawing.Point(179, 29)
        Me.lblfwiAñoDecl.Name = "lblfwiAñoDecl"
        Me.lblfwiAñoDecl.Size = New System.Drawing.Size(135, 13)
        Me.lblfwiAñoDecl.TabIndex = 32
        Me.lblfwiAñoDecl.Text = "Año Declaración I.V.A."
        '
        'fwiNDecl
        '
        GridEXLayout7.LayoutString = resources.GetString("fwiNDecl_DesignTimeLayout.LayoutString")
        Me.fwiNDecl.DesignTimeLayout = GridEXLayout7
        Me.fwiNDecl.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNDecl.Location = New System.Drawing.Point(324, 49)
        Me.fwiNDecl.Name = "fwiNDecl"
        Me.fwiNDecl.SelectedIndex = -1
        Me.fwiNDecl.SelectedItem = Nothing
        Me.fwiNDecl.Size = New System.Drawing.Size(60, 21)
        Me.fwiNDecl.TabIndex = 5
        '
        'lblfwiNDecl
        '
        Me.lblfwiNDecl.Location = New System.Drawing.Point(179, 53)
        Me.lblfwiNDecl.Name = "lblfwiNDecl"
        Me.lblfwiNDecl.Size = New System.Drawing.Size(143, 13)
        Me.lblfwiNDecl.TabIndex = 34
        Me.lblfwiNDecl.Text = "Núm. Declaración I.V.A."
        '
        'fwiFactHasta
        '
        Me.fwiFactHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFactHasta.EntityName = "FacturaVentaCabecera"
        Me.fwiFactHasta.Location = New System.Drawing.Point(110, 48)
        Me.fwiFactHasta.Name = "fwiFactHasta"
        Me.fwiFactHasta.PrimaryDataFields = "NFactura"
        Me.fwiFactHasta.SecondaryDataFields = "NFactura"
        Me.fwiFactHasta.Size = New System.Drawing.Size(60, 23)
        Me.fwiFactHasta.TabIndex = 1
        Me.fwiFactHasta.ViewName = "tbFacturaVentaCabecera"
        '
        'lblfwiFactHasta
        '
        Me.lblfwiFactHasta.Location = New System.Drawing.Point(8, 53)
        Me.lblfwiFactHasta.Name = "lblfwiFactHasta"
        Me.lblfwiFactHasta.Size = New System.Drawing.Size(83, 13)
        Me.lblfwiFactHasta.TabIndex = 36
        Me.lblfwiFactHasta.Text = "Factura hasta"
        '
        'lblfwiFechaMayor
        '
        Me.lblfwiFechaMayor.Location = New System.Drawing.Point(179, 77)
        Me.lblfwiFechaMayor.Name = "lblfwiFechaMayor"
        Me.lblfwiFechaMayor.Size = New System.Drawing.Size(78, 13)
        Me.lblfwiFechaMayor.TabIndex = 38
        Me.lblfwiFechaMayor.Text = "Fecha desde"
        '
        'fwiSeleccionado
        '
        Me.fwiSeleccionado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout8.LayoutString = resources.GetString("fwiSeleccionado_DesignTimeLayout.LayoutString")
        Me.fwiSeleccionado.DesignTimeLayout = GridEXLayout8
        Me.fwiSeleccionado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSeleccionado.DisplayMember = "Text"
        Me.fwiSeleccionado.Location = New System.Drawing.Point(472, 96)
        Me.fwiSeleccionado.Name = "fwiSeleccionado"
        Me.fwiSeleccionado.SelectedIndex = -1
        Me.fwiSeleccionado.SelectedItem = Nothing
        Me.fwiSeleccionado.Size = New System.Drawing.Size(53, 21)
        Me.fwiSeleccionado.TabIndex = 11
        Me.fwiSeleccionado.ValueMember = "Value"
        '
        'lblfwiSeleccionado
        '
        Me.lblfwiSeleccionado.Location = New System.Drawing.Point(392, 101)
        Me.lblfwiSeleccionado.Name = "lblfwiSeleccionado"
        Me.lblfwiSeleccionado.Size = New System.Drawing.Size(82, 13)
        Me.lblfwiSeleccionado.TabIndex = 39
        Me.lblfwiSeleccionado.Text = "Seleccionado"
        '
        'fwiDeclarado
        '
        Me.fwiDeclarado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiDeclarado_DesignTimeLayout.LayoutString = resources.GetString("fwiDeclarado_DesignTimeLayout.LayoutString")
        Me.fwiDeclarado.DesignTimeLayout = fwiDeclarado_DesignTimeLayout
        Me.fwiDeclarado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDeclarado.DisplayMember = "Text"
        Me.fwiDeclarado.Location = New System.Drawing.Point(472, 72)
        Me.fwiDeclarado.Name = "fwiDeclarado"
        Me.fwiDeclarado.SelectedIndex = -1
        Me.fwiDeclarado.SelectedItem = Nothing
        Me.fwiDeclarado.Size = New System.Drawing.Size(53, 21)
        Me.fwiDeclarado.TabIndex = 10
        Me.fwiDeclarado.ValueMember = "Value"
        '
        'lblfwiDeclarado
        '
        Me.lblfwiDeclarado.Location = New System.Drawing.Point(392, 77)
        Me.lblfwiDeclarado.Name = "lblfwiDeclarado"
        Me.lblfwiDeclarado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiDeclarado.TabIndex = 40
        Me.lblfwiDeclarado.Text = "Declarado"
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(568, 89)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(120, 2)
        Me.Line1.TabIndex = 41
        '
        'fwiFechaMayor
        '
        Me.fwiFechaMayor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaMayor.Location = New System.Drawing.Point(304, 72)
        Me.fwiFechaMayor.Name = "fwiFechaMayor"
        Me.fwiFechaMayor.Size = New System.Drawing.Size(80, 21)
        Me.fwiFechaMayor.TabIndex = 42
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(179, 101)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Fecha hasta"
        '
        'fwiContabilizado
        '
        Me.fwiContabilizado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        fwiContabilizado_DesignTimeLayout.LayoutString = resources.GetString("fwiContabilizado_DesignTimeLayout.LayoutString")
        Me.fwiContabilizado.DesignTimeLayout = fwiContabilizado_DesignTimeLayout
        Me.fwiContabilizado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiContabilizado.DisplayMember = "Text"
        Me.fwiContabilizado.Location = New System.Drawing.Point(472, 48)
        Me.fwiContabilizado.Name = "fwiContabilizado"
        Me.fwiContabilizado.SelectedIndex = -1
        Me.fwiContabilizado.SelectedItem = Nothing
        Me.fwiContabilizado.Size = New System.Drawing.Size(53, 21)
        Me.fwiContabilizado.TabIndex = 44
        Me.fwiContabilizado.ValueMember = "Value"
        '
        'lblfwiTotalRE
        '
        Me.lblfwiTotalRE.Location = New System.Drawing.Point(528, 66)
        Me.lblfwiTotalRE.Name = "lblfwiTotalRE"
        Me.lblfwiTotalRE.Size = New System.Drawing.Size(53, 13)
        Me.lblfwiTotalRE.TabIndex = 45
        Me.lblfwiTotalRE.Text = "Total RE"
        '
        'fwiTotalRE
        '
        Me.fwiTotalRE.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotalRE.Enabled = False
        Me.fwiTotalRE.Location = New System.Drawing.Point(600, 64)
        Me.fwiTotalRE.Name = "fwiTotalRE"
        Me.fwiTotalRE.Size = New System.Drawing.Size(94, 21)
        Me.fwiTotalRE.TabIndex = 46
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add2.ico")
        Me.ImageList1.Images.SetKeyName(1, "delete2.ico")
        '
        'CIIVAVentaAutoFactura
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(712, 509)
        Me.EntityName = "FacturaVentaCabecera"
        Me.KeyField = "IDFactura"
        Me.Name = "CIIVAVentaAutoFactura"
        Me.UseCheck = True
        Me.ViewName = "vCtlCIIVAVentaAutofactura"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiEjerCont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiContador, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiAñoDecl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiNDecl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiSeleccionado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiDeclarado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiContabilizado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
