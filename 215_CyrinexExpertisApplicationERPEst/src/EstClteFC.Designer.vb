<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EstClteFC
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EstClteFC))
        Me.fwiTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiTipo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiMonedaB = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiMonedaA = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiEnero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiFebrero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMarzo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiAbril = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiMayo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiJunio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiJulio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiAgosto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiSeptiembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiOctubre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiNoviembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiDiciembre = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.fwiCantidad = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.fwiImporte = New Cyrinex.Expertis.Engine.UI.RadioButton
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMonedaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMonedaB = New Cyrinex.Expertis.Engine.UI.Label
        Me.Line1 = New Janus.Windows.EditControls.UIGroupBox
        Me.lblAbrMoneda = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblfwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblcfwiTipo)
        Me.FilterPanel.Controls.Add(Me.fwiTipo)
        Me.FilterPanel.Controls.Add(Me.lblfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.lblcfwiProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblcfwiFamilia)
        Me.FilterPanel.Controls.Add(Me.fwiFamilia)
        Me.FilterPanel.Controls.Add(Me.lblfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.lblcfwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiArticulo)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaB)
        Me.FilterPanel.Controls.Add(Me.fwiMonedaA)
        Me.FilterPanel.Controls.Add(Me.fwiEnero)
        Me.FilterPanel.Controls.Add(Me.fwiFebrero)
        Me.FilterPanel.Controls.Add(Me.fwiMarzo)
        Me.FilterPanel.Controls.Add(Me.fwiAbril)
        Me.FilterPanel.Controls.Add(Me.fwiMayo)
        Me.FilterPanel.Controls.Add(Me.fwiJunio)
        Me.FilterPanel.Controls.Add(Me.fwiJulio)
        Me.FilterPanel.Controls.Add(Me.fwiAgosto)
        Me.FilterPanel.Controls.Add(Me.fwiSeptiembre)
        Me.FilterPanel.Controls.Add(Me.fwiOctubre)
        Me.FilterPanel.Controls.Add(Me.fwiNoviembre)
        Me.FilterPanel.Controls.Add(Me.fwiDiciembre)
        Me.FilterPanel.Controls.Add(Me.fwiTotal)
        Me.FilterPanel.Controls.Add(Me.fwiCantidad)
        Me.FilterPanel.Controls.Add(Me.fwiImporte)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 333)
        Me.FilterPanel.Size = New System.Drawing.Size(688, 88)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 421)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "FacturaVentaCabecera"
        Me.Grid.Size = New System.Drawing.Size(688, 421)
        Me.Grid.ViewName = "VFrmEstadisticaClteFactCompraA"
        '
        'Toolbar
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Label3)
        Me.MainPanel.Controls.Add(Me.Label4)
        Me.MainPanel.Controls.Add(Me.Label5)
        Me.MainPanel.Controls.Add(Me.Label6)
        Me.MainPanel.Controls.Add(Me.Label7)
        Me.MainPanel.Controls.Add(Me.Label8)
        Me.MainPanel.Controls.Add(Me.Label9)
        Me.MainPanel.Controls.Add(Me.Label10)
        Me.MainPanel.Controls.Add(Me.Label11)
        Me.MainPanel.Controls.Add(Me.Label12)
        Me.MainPanel.Controls.Add(Me.Label13)
        Me.MainPanel.Controls.Add(Me.lblMonedaA)
        Me.MainPanel.Controls.Add(Me.lblMonedaB)
        Me.MainPanel.Controls.Add(Me.Line1)
        Me.MainPanel.Controls.Add(Me.lblAbrMoneda)
        Me.MainPanel.Controls.Add(Me.Label1)
        Me.MainPanel.Controls.Add(Me.Label2)
        Me.MainPanel.Size = New System.Drawing.Size(688, 421)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label2, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.lblAbrMoneda, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Line1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.lblMonedaB, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.lblMonedaA, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label13, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label12, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label11, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label10, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label9, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label8, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label7, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label6, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label5, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label4, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Label3, 0)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 421)
        '
        'fwiTipo
        '
        Me.fwiTipo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipo.EntityName = "TipoArticulo"
        Me.fwiTipo.Location = New System.Drawing.Point(91, 359)
        Me.fwiTipo.Name = "fwiTipo"
        Me.fwiTipo.PrimaryDataFields = "IDTipo"
        Me.fwiTipo.SecondaryDataFields = "IDTipo"
        Me.fwiTipo.Size = New System.Drawing.Size(75, 23)
        Me.fwiTipo.TabIndex = 0
        Me.fwiTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblfwiTipo
        '
        Me.lblfwiTipo.Location = New System.Drawing.Point(24, 359)
        Me.lblfwiTipo.Name = "lblfwiTipo"
        Me.lblfwiTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipo.TabIndex = 0
        Me.lblfwiTipo.Text = "Tipo"
        '
        'lblcfwiTipo
        '
        Me.TryDataBinding(Me.lblcfwiTipo, New System.Windows.Forms.Binding("Text", Me.fwiTipo, "DescTipo", True))
        Me.lblcfwiTipo.Location = New System.Drawing.Point(166, 359)
        Me.lblcfwiTipo.Name = "lblcfwiTipo"
        Me.lblcfwiTipo.Size = New System.Drawing.Size(259, 19)
        Me.lblcfwiTipo.TabIndex = 1
        '
        'fwiProveedor
        '
        Me.fwiProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiProveedor.EntityName = "Proveedor"
        Me.fwiProveedor.Location = New System.Drawing.Point(91, 419)
        Me.fwiProveedor.Name = "fwiProveedor"
        Me.fwiProveedor.PrimaryDataFields = "IDProveedor"
        Me.fwiProveedor.SecondaryDataFields = "IDProveedor"
        Me.fwiProveedor.Size = New System.Drawing.Size(75, 23)
        Me.fwiProveedor.TabIndex = 3
        Me.fwiProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblfwiProveedor
        '
        Me.lblfwiProveedor.Location = New System.Drawing.Point(24, 419)
        Me.lblfwiProveedor.Name = "lblfwiProveedor"
        Me.lblfwiProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiProveedor.TabIndex = 2
        Me.lblfwiProveedor.Text = "Proveedor"
        '
        'lblcfwiProveedor
        '
        Me.TryDataBinding(Me.lblcfwiProveedor, New System.Windows.Forms.Binding("Text", Me.fwiProveedor, "DescProveedor", True))
        Me.lblcfwiProveedor.Location = New System.Drawing.Point(166, 419)
        Me.lblcfwiProveedor.Name = "lblcfwiProveedor"
        Me.lblcfwiProveedor.Size = New System.Drawing.Size(259, 19)
        Me.lblcfwiProveedor.TabIndex = 3
        '
        'fwiFamilia
        '
        Me.fwiFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFamilia.EntityName = "Familia"
        Me.fwiFamilia.Location = New System.Drawing.Point(91, 379)
        Me.fwiFamilia.Name = "fwiFamilia"
        Me.fwiFamilia.PrimaryDataFields = "IDFamilia"
        Me.fwiFamilia.SecondaryDataFields = "IDFamilia"
        Me.fwiFamilia.Size = New System.Drawing.Size(75, 23)
        Me.fwiFamilia.TabIndex = 1
        Me.fwiFamilia.ViewName = "tbMaestroFamilia"
        '
        'lblfwiFamilia
        '
        Me.lblfwiFamilia.Location = New System.Drawing.Point(24, 379)
        Me.lblfwiFamilia.Name = "lblfwiFamilia"
        Me.lblfwiFamilia.Size = New System.Drawing.Size(47, 13)
        Me.lblfwiFamilia.TabIndex = 4
        Me.lblfwiFamilia.Text = "Familia"
        '
        'lblcfwiFamilia
        '
        Me.TryDataBinding(Me.lblcfwiFamilia, New System.Windows.Forms.Binding("Text", Me.fwiFamilia, "DescFamilia", True))
        Me.lblcfwiFamilia.Location = New System.Drawing.Point(166, 379)
        Me.lblcfwiFamilia.Name = "lblcfwiFamilia"
        Me.lblcfwiFamilia.Size = New System.Drawing.Size(261, 19)
        Me.lblcfwiFamilia.TabIndex = 5
        '
        'fwiArticulo
        '
        Me.fwiArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiArticulo.EntityName = "Articulo"
        Me.fwiArticulo.Location = New System.Drawing.Point(91, 399)
        Me.fwiArticulo.Name = "fwiArticulo"
        Me.fwiArticulo.PrimaryDataFields = "IDArticulo"
        Me.fwiArticulo.SecondaryDataFields = "IDArticulo"
        Me.fwiArticulo.Size = New System.Drawing.Size(75, 23)
        Me.fwiArticulo.TabIndex = 2
        Me.fwiArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblfwiArticulo
        '
        Me.lblfwiArticulo.Location = New System.Drawing.Point(24, 399)
        Me.lblfwiArticulo.Name = "lblfwiArticulo"
        Me.lblfwiArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiArticulo.TabIndex = 6
        Me.lblfwiArticulo.Text = "Artículo"
        '
        'lblcfwiArticulo
        '
        Me.TryDataBinding(Me.lblcfwiArticulo, New System.Windows.Forms.Binding("Text", Me.fwiArticulo, "DescArticulo", True))
        Me.lblcfwiArticulo.Location = New System.Drawing.Point(166, 399)
        Me.lblcfwiArticulo.Name = "lblcfwiArticulo"
        Me.lblcfwiArticulo.Size = New System.Drawing.Size(259, 19)
        Me.lblcfwiArticulo.TabIndex = 7
        '
        'fwiMonedaB
        '
        Me.fwiMonedaB.Location = New System.Drawing.Point(478, 390)
        Me.fwiMonedaB.Name = "fwiMonedaB"
        Me.fwiMonedaB.Size = New System.Drawing.Size(84, 19)
        Me.fwiMonedaB.TabIndex = 10
        Me.fwiMonedaB.Text = "Moneda B"
        '
        'fwiMonedaA
        '
        Me.fwiMonedaA.Location = New System.Drawing.Point(478, 366)
        Me.fwiMonedaA.Name = "fwiMonedaA"
        Me.fwiMonedaA.Size = New System.Drawing.Size(84, 19)
        Me.fwiMonedaA.TabIndex = 11
        Me.fwiMonedaA.Text = "Moneda A"
        '
        'fwiEnero
        '
        Me.fwiEnero.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEnero.Enabled = False
        Me.fwiEnero.Location = New System.Drawing.Point(42, 17)
        Me.fwiEnero.Name = "fwiEnero"
        Me.fwiEnero.Size = New System.Drawing.Size(78, 21)
        Me.fwiEnero.TabIndex = 14
        '
        'fwiFebrero
        '
        Me.fwiFebrero.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFebrero.Enabled = False
        Me.fwiFebrero.Location = New System.Drawing.Point(42, 38)
        Me.fwiFebrero.Name = "fwiFebrero"
        Me.fwiFebrero.Size = New System.Drawing.Size(78, 21)
        Me.fwiFebrero.TabIndex = 15
        '
        'fwiMarzo
        '
        Me.fwiMarzo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMarzo.Enabled = False
        Me.fwiMarzo.Location = New System.Drawing.Point(42, 58)
        Me.fwiMarzo.Name = "fwiMarzo"
        Me.fwiMarzo.Size = New System.Drawing.Size(78, 21)
        Me.fwiMarzo.TabIndex = 16
        '
        'fwiAbril
        '
        Me.fwiAbril.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAbril.Enabled = False
        Me.fwiAbril.Location = New System.Drawing.Point(157, 16)
        Me.fwiAbril.Name = "fwiAbril"
        Me.fwiAbril.Size = New System.Drawing.Size(78, 21)
        Me.fwiAbril.TabIndex = 17
        '
        'fwiMayo
        '
        Me.fwiMayo.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMayo.Enabled = False
        Me.fwiMayo.Location = New System.Drawing.Point(156, 38)
        Me.fwiMayo.Name = "fwiMayo"
        Me.fwiMayo.Size = New System.Drawing.Size(78, 21)
        Me.fwiMayo.TabIndex = 18
        '
        'fwiJunio
        '
        Me.fwiJunio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiJunio.Enabled = False
        Me.fwiJunio.Location = New System.Drawing.Point(156, 58)
        Me.fwiJunio.Name = "fwiJunio"
        Me.fwiJunio.Size = New System.Drawing.Size(78, 21)
        Me.fwiJunio.TabIndex = 19
        '
        'fwiJulio
        '
        Me.fwiJulio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiJulio.Enabled = False
        Me.fwiJulio.Location = New System.Drawing.Point(265, 17)
        Me.fwiJulio.Name = "fwiJulio"
        Me.fwiJulio.Size = New System.Drawing.Size(78, 21)
        Me.fwiJulio.TabIndex = 20
        '
        'fwiAgosto
        '
        Me.fwiAgosto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiAgosto.Enabled = False
        Me.fwiAgosto.Location = New System.Drawing.Point(265, 37)
        Me.fwiAgosto.Name = "fwiAgosto"
        Me.fwiAgosto.Size = New System.Drawing.Size(78, 21)
        Me.fwiAgosto.TabIndex = 21
        '
        'fwiSeptiembre
        '
        Me.fwiSeptiembre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiSeptiembre.Enabled = False
        Me.fwiSeptiembre.Location = New System.Drawing.Point(266, 58)
        Me.fwiSeptiembre.Name = "fwiSeptiembre"
        Me.fwiSeptiembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiSeptiembre.TabIndex = 22
        '
        'fwiOctubre
        '
        Me.fwiOctubre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiOctubre.Enabled = False
        Me.fwiOctubre.Location = New System.Drawing.Point(376, 17)
        Me.fwiOctubre.Name = "fwiOctubre"
        Me.fwiOctubre.Size = New System.Drawing.Size(78, 21)
        Me.fwiOctubre.TabIndex = 23
        '
        'fwiNoviembre
        '
        Me.fwiNoviembre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNoviembre.Enabled = False
        Me.fwiNoviembre.Location = New System.Drawing.Point(377, 38)
        Me.fwiNoviembre.Name = "fwiNoviembre"
        Me.fwiNoviembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiNoviembre.TabIndex = 24
        '
        'fwiDiciembre
        '
        Me.fwiDiciembre.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDiciembre.Enabled = False
        Me.fwiDiciembre.Location = New System.Drawing.Point(376, 58)
        Me.fwiDiciembre.Name = "fwiDiciembre"
        Me.fwiDiciembre.Size = New System.Drawing.Size(78, 21)
        Me.fwiDiciembre.TabIndex = 25
        '
        'fwiTotal
        '
        Me.fwiTotal.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTotal.Enabled = False
        Me.fwiTotal.Location = New System.Drawing.Point(500, 44)
        Me.fwiTotal.Name = "fwiTotal"
        Me.fwiTotal.Size = New System.Drawing.Size(115, 21)
        Me.fwiTotal.TabIndex = 26
        '
        'fwiCantidad
        '
        Me.fwiCantidad.Location = New System.Drawing.Point(579, 419)
        Me.fwiCantidad.Name = "fwiCantidad"
        Me.fwiCantidad.Size = New System.Drawing.Size(84, 19)
        Me.fwiCantidad.TabIndex = 39
        Me.fwiCantidad.Text = "Cantidad"
        '
        'fwiImporte
        '
        Me.fwiImporte.Location = New System.Drawing.Point(480, 419)
        Me.fwiImporte.Name = "fwiImporte"
        Me.fwiImporte.Size = New System.Drawing.Size(84, 19)
        Me.fwiImporte.TabIndex = 40
        Me.fwiImporte.Text = "Importe"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(501, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 16)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Año:"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Enero"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 14)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Febrero"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 14)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Marzo"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(129, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 14)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Abril"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(129, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 14)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Mayo"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(129, 59)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 14)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Junio"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(236, 18)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 14)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Julio"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(236, 39)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 14)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Agosto"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(236, 59)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 14)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Septiembre"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(351, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 14)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Octubre"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(351, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 14)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Noviembre"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(351, 59)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 14)
        Me.Label13.TabIndex = 15
        Me.Label13.Text = "Diciembre"
        '
        'lblMonedaA
        '
        Me.lblMonedaA.Location = New System.Drawing.Point(574, 365)
        Me.lblMonedaA.Name = "lblMonedaA"
        Me.lblMonedaA.Size = New System.Drawing.Size(94, 17)
        Me.lblMonedaA.TabIndex = 16
        Me.lblMonedaA.Text = "Mon A"
        '
        'lblMonedaB
        '
        Me.lblMonedaB.Location = New System.Drawing.Point(574, 390)
        Me.lblMonedaB.Name = "lblMonedaB"
        Me.lblMonedaB.Size = New System.Drawing.Size(94, 17)
        Me.lblMonedaB.TabIndex = 17
        Me.lblMonedaB.Text = "Mon B"
        '
        'Line1
        '
        Me.Line1.Location = New System.Drawing.Point(480, 72)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(184, 2)
        Me.Line1.TabIndex = 18
        '
        'lblAbrMoneda
        '
        Me.lblAbrMoneda.Location = New System.Drawing.Point(630, 50)
        Me.lblAbrMoneda.Name = "lblAbrMoneda"
        Me.lblAbrMoneda.Size = New System.Drawing.Size(33, 21)
        Me.lblAbrMoneda.TabIndex = 19
        Me.lblAbrMoneda.Text = "AbrM"
        '
        'EstClteFC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "FacturaVentaCabecera"
        Me.Name = "EstClteFC"
        Me.ViewName = "VFrmEstadisticaClteFactCompraA"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fwiTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiTipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcfwiArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiMonedaB As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiMonedaA As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiEnero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiFebrero As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMarzo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiAbril As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiMayo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiJunio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiJulio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiAgosto As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiSeptiembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiOctubre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiNoviembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiDiciembre As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents fwiCantidad As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents fwiImporte As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMonedaB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents lblAbrMoneda As Cyrinex.Expertis.Engine.UI.Label
End Class
