Option Explicit On

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> Partial Class BdgCIEntradasFinca
#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiTipoVariedad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDTipoViñedo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDRiego_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDSuelo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbIDMarco_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoRecogida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIEntradasFinca))
        Me.fwiTipoVariedad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblfwiTipoVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiNEntradaH = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiNEntradaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFechaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiNEntradaD = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiNEntradaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDCartillista = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiGradoMedio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiGradoMedio = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiEntregado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblfwiEntregado = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDMarco = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDMarco = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDRiego = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDRiesgo = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDSuelo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDSuelo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPortaInjerto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoRecogida = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoRecogida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblExplotador = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotadorFincas = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.suspendlayout()
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.suspendlayout()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDMarco, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDTipoViñedo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDRiego, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDSuelo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblExplotador)
        Me.FilterPanel.Controls.Add(Me.advExplotadorFincas)
        Me.FilterPanel.Controls.Add(Me.lblTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.cmbTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.lblExplotacion)
        Me.FilterPanel.Controls.Add(Me.cmbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.txtPortaInjerto)
        Me.FilterPanel.Controls.Add(Me.advZonaFinca)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.cmbIDSuelo)
        Me.FilterPanel.Controls.Add(Me.lblIDSuelo)
        Me.FilterPanel.Controls.Add(Me.cmbIDRiego)
        Me.FilterPanel.Controls.Add(Me.lblIDRiesgo)
        Me.FilterPanel.Controls.Add(Me.cmbIDTipoViñedo)
        Me.FilterPanel.Controls.Add(Me.lblIDTipoViñedo)
        Me.FilterPanel.Controls.Add(Me.cmbIDMarco)
        Me.FilterPanel.Controls.Add(Me.lblIDMarco)
        Me.FilterPanel.Controls.Add(Me.fwiVendimia)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipoVariedad)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaH)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedorH)
        Me.FilterPanel.Controls.Add(Me.lblFwiNEntradaH)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDFinca)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDVariedad)
        Me.FilterPanel.Controls.Add(Me.lblFwiFechaD)
        Me.FilterPanel.Controls.Add(Me.lblFwiNEntradaD)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDCartillista)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDProveedorD)
        Me.FilterPanel.Controls.Add(Me.fwiTipoVariedad)
        Me.FilterPanel.Controls.Add(Me.FwiFechaH)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedorH)
        Me.FilterPanel.Controls.Add(Me.FwiNEntradaH)
        Me.FilterPanel.Controls.Add(Me.FwiIDFinca)
        Me.FilterPanel.Controls.Add(Me.FwiIDMunicipio)
        Me.FilterPanel.Controls.Add(Me.FwiIDVariedad)
        Me.FilterPanel.Controls.Add(Me.FwiFechaD)
        Me.FilterPanel.Controls.Add(Me.FwiNEntradaD)
        Me.FilterPanel.Controls.Add(Me.FwiIDCartillista)
        Me.FilterPanel.Controls.Add(Me.FwiIDProveedorD)
        Me.FilterPanel.Controls.Add(Me.lblTipoCartillista)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 256)
        Me.FilterPanel.Size = New System.Drawing.Size(744, 165)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(744, 256)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgEntradaCartillista"
        Me.Grid.KeyField = "IDEntrada,IDCartillista"
        Me.Grid.Size = New System.Drawing.Size(744, 224)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIEntradasFinca"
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
        Me.MainPanel.Size = New System.Drawing.Size(744, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(744, 421)
        '
        'fwiTipoVariedad
        '
        fwiTipoVariedad_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoVariedad_DesignTimeLayout.LayoutString")
        Me.fwiTipoVariedad.DesignTimeLayout = fwiTipoVariedad_DesignTimeLayout
        Me.fwiTipoVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoVariedad.Location = New System.Drawing.Point(440, 88)
        Me.fwiTipoVariedad.Name = "fwiTipoVariedad"
        Me.fwiTipoVariedad.SelectedIndex = -1
        Me.fwiTipoVariedad.SelectedItem = Nothing
        Me.fwiTipoVariedad.Size = New System.Drawing.Size(67, 21)
        Me.fwiTipoVariedad.TabIndex = 15
        '
        'lblfwiTipoVariedad
        '
        Me.lblfwiTipoVariedad.Location = New System.Drawing.Point(368, 88)
        Me.lblfwiTipoVariedad.Name = "lblfwiTipoVariedad"
        Me.lblfwiTipoVariedad.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTipoVariedad.TabIndex = 7
        Me.lblfwiTipoVariedad.Text = "Tipo Varied."
        '
        'FwiFechaH
        '
        Me.FwiFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaH.Location = New System.Drawing.Point(440, 64)
        Me.FwiFechaH.Name = "FwiFechaH"
        Me.FwiFechaH.Size = New System.Drawing.Size(67, 21)
        Me.FwiFechaH.TabIndex = 14
        '
        'lblFwiFechaH
        '
        Me.lblFwiFechaH.Location = New System.Drawing.Point(368, 64)
        Me.lblFwiFechaH.Name = "lblFwiFechaH"
        Me.lblFwiFechaH.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaH.TabIndex = 10
        Me.lblFwiFechaH.Text = "Fecha <="
        '
        'FwiIDProveedorH
        '
        Me.FwiIDProveedorH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorH.EntityName = "Proveedor"
        Me.FwiIDProveedorH.Location = New System.Drawing.Point(104, 64)
        Me.FwiIDProveedorH.Name = "FwiIDProveedorH"
        Me.FwiIDProveedorH.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedorH.TabIndex = 1
        Me.FwiIDProveedorH.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIDProveedorH
        '
        Me.lblFwiIDProveedorH.Location = New System.Drawing.Point(13, 64)
        Me.lblFwiIDProveedorH.Name = "lblFwiIDProveedorH"
        Me.lblFwiIDProveedorH.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorH.TabIndex = 11
        Me.lblFwiIDProveedorH.Text = "Proveedor <="
        '
        'FwiNEntradaH
        '
        Me.FwiNEntradaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaH.Location = New System.Drawing.Point(288, 40)
        Me.FwiNEntradaH.Name = "FwiNEntradaH"
        Me.FwiNEntradaH.Size = New System.Drawing.Size(67, 21)
        Me.FwiNEntradaH.TabIndex = 7
        '
        'lblFwiNEntradaH
        '
        Me.lblFwiNEntradaH.Location = New System.Drawing.Point(208, 40)
        Me.lblFwiNEntradaH.Name = "lblFwiNEntradaH"
        Me.lblFwiNEntradaH.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaH.TabIndex = 13
        Me.lblFwiNEntradaH.Text = "Entrada <="
        '
        'FwiIDFinca
        '
        Me.FwiIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDFinca.EntityName = "BdgFinca"
        Me.FwiIDFinca.Location = New System.Drawing.Point(616, 64)
        Me.FwiIDFinca.Name = "FwiIDFinca"
        Me.FwiIDFinca.SecondaryDataFields = "CFinca"
        Me.FwiIDFinca.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDFinca.TabIndex = 19
        Me.FwiIDFinca.ViewName = "tbBdgFinca"
        '
        'lblFwiIDFinca
        '
        Me.lblFwiIDFinca.Location = New System.Drawing.Point(528, 64)
        Me.lblFwiIDFinca.Name = "lblFwiIDFinca"
        Me.lblFwiIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFwiIDFinca.TabIndex = 14
        Me.lblFwiIDFinca.Text = "Finca"
        '
        'FwiIDMunicipio
        '
        Me.FwiIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDMunicipio.EntityName = "BdgMunicipio"
        Me.FwiIDMunicipio.Location = New System.Drawing.Point(616, 40)
        Me.FwiIDMunicipio.Name = "FwiIDMunicipio"
        Me.FwiIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDMunicipio.TabIndex = 18
        Me.FwiIDMunicipio.ViewName = "tbBdgMunicipio"
        '
        'lblFwiIDMunicipio
        '
        Me.lblFwiIDMunicipio.Location = New System.Drawing.Point(528, 40)
        Me.lblFwiIDMunicipio.Name = "lblFwiIDMunicipio"
        Me.lblFwiIDMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDMunicipio.TabIndex = 16
        Me.lblFwiIDMunicipio.Text = "Municipio"
        '
        'FwiIDVariedad
        '
        Me.FwiIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDVariedad.EntityName = "BdgVariedad"
        Me.FwiIDVariedad.Location = New System.Drawing.Point(616, 88)
        Me.FwiIDVariedad.Name = "FwiIDVariedad"
        Me.FwiIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDVariedad.TabIndex = 20
        Me.FwiIDVariedad.ViewName = "tbBdgVariedad"
        '
        'lblFwiIDVariedad
        '
        Me.lblFwiIDVariedad.Location = New System.Drawing.Point(528, 88)
        Me.lblFwiIDVariedad.Name = "lblFwiIDVariedad"
        Me.lblFwiIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDVariedad.TabIndex = 18
        Me.lblFwiIDVariedad.Text = "Variedad"
        '
        'FwiFechaD
        '
        Me.FwiFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaD.Location = New System.Drawing.Point(440, 40)
        Me.FwiFechaD.Name = "FwiFechaD"
        Me.FwiFechaD.Size = New System.Drawing.Size(67, 21)
        Me.FwiFechaD.TabIndex = 13
        '
        'lblFwiFechaD
        '
        Me.lblFwiFechaD.Location = New System.Drawing.Point(368, 40)
        Me.lblFwiFechaD.Name = "lblFwiFechaD"
        Me.lblFwiFechaD.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaD.TabIndex = 20
        Me.lblFwiFechaD.Text = "Fecha >="
        '
        'FwiNEntradaD
        '
        Me.FwiNEntradaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaD.Location = New System.Drawing.Point(288, 16)
        Me.FwiNEntradaD.Name = "FwiNEntradaD"
        Me.FwiNEntradaD.Size = New System.Drawing.Size(67, 21)
        Me.FwiNEntradaD.TabIndex = 6
        '
        'lblFwiNEntradaD
        '
        Me.lblFwiNEntradaD.Location = New System.Drawing.Point(208, 16)
        Me.lblFwiNEntradaD.Name = "lblFwiNEntradaD"
        Me.lblFwiNEntradaD.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaD.TabIndex = 21
        Me.lblFwiNEntradaD.Text = "Entrada >="
        '
        'FwiIDCartillista
        '
        Me.FwiIDCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCartillista.EntityName = "BdgCartillista"
        Me.FwiIDCartillista.Location = New System.Drawing.Point(104, 88)
        Me.FwiIDCartillista.Name = "FwiIDCartillista"
        Me.FwiIDCartillista.PrimaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.SecondaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDCartillista.TabIndex = 2
        Me.FwiIDCartillista.ViewName = "tbBdgCartillista"
        '
        'lblFwiIDCartillista
        '
        Me.lblFwiIDCartillista.Location = New System.Drawing.Point(13, 88)
        Me.lblFwiIDCartillista.Name = "lblFwiIDCartillista"
        Me.lblFwiIDCartillista.Size = New System.Drawing.Size(61, 13)
        Me.lblFwiIDCartillista.TabIndex = 22
        Me.lblFwiIDCartillista.Text = "Cartillista"
        '
        'FwiIDProveedorD
        '
        Me.FwiIDProveedorD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorD.EntityName = "Proveedor"
        Me.FwiIDProveedorD.Location = New System.Drawing.Point(104, 40)
        Me.FwiIDProveedorD.Name = "FwiIDProveedorD"
        Me.FwiIDProveedorD.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedorD.TabIndex = 0
        Me.FwiIDProveedorD.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIDProveedorD
        '
        Me.lblFwiIDProveedorD.Location = New System.Drawing.Point(13, 40)
        Me.lblFwiIDProveedorD.Name = "lblFwiIDProveedorD"
        Me.lblFwiIDProveedorD.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorD.TabIndex = 24
        Me.lblFwiIDProveedorD.Text = "Proveedor >="
        '
        'fwiGradoMedio
        '
        Me.fwiGradoMedio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGradoMedio.Enabled = False
        Me.fwiGradoMedio.Location = New System.Drawing.Point(680, 8)
        Me.fwiGradoMedio.Name = "fwiGradoMedio"
        Me.fwiGradoMedio.Size = New System.Drawing.Size(68, 21)
        Me.fwiGradoMedio.TabIndex = 15
        '
        'lblfwiGradoMedio
        '
        Me.lblfwiGradoMedio.Location = New System.Drawing.Point(616, 8)
        Me.lblfwiGradoMedio.Name = "lblfwiGradoMedio"
        Me.lblfwiGradoMedio.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiGradoMedio.TabIndex = 26
        Me.lblfwiGradoMedio.Text = "Gº Medio"
        '
        'fwiEntregado
        '
        Me.fwiEntregado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEntregado.Enabled = False
        Me.fwiEntregado.Location = New System.Drawing.Point(528, 8)
        Me.fwiEntregado.Name = "fwiEntregado"
        Me.fwiEntregado.Size = New System.Drawing.Size(68, 21)
        Me.fwiEntregado.TabIndex = 14
        '
        'lblfwiEntregado
        '
        Me.lblfwiEntregado.Location = New System.Drawing.Point(464, 8)
        Me.lblfwiEntregado.Name = "lblfwiEntregado"
        Me.lblfwiEntregado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiEntregado.TabIndex = 27
        Me.lblfwiEntregado.Text = "Entregado"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblfwiGradoMedio)
        Me.Panel1.Controls.Add(Me.fwiEntregado)
        Me.Panel1.Controls.Add(Me.lblfwiEntregado)
        Me.Panel1.Controls.Add(Me.fwiGradoMedio)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 224)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(744, 32)
        Me.Panel1.TabIndex = 1
        '
        'fwiVendimia
        '
        fwiVendimia_DesignTimeLayout.LayoutString = resources.GetString("fwiVendimia_DesignTimeLayout.LayoutString")
        Me.fwiVendimia.DesignTimeLayout = fwiVendimia_DesignTimeLayout
        Me.fwiVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiVendimia.DisplayMember = "Vendimia"
        Me.fwiVendimia.Location = New System.Drawing.Point(104, 16)
        Me.fwiVendimia.Name = "fwiVendimia"
        Me.fwiVendimia.SecondaryDataFields = "Vendimia"
        Me.fwiVendimia.SelectedIndex = -1
        Me.fwiVendimia.SelectedItem = Nothing
        Me.fwiVendimia.Size = New System.Drawing.Size(67, 21)
        Me.fwiVendimia.TabIndex = 29
        Me.fwiVendimia.ValueMember = "Vendimia"
        Me.fwiVendimia.ViewName = "tbBdgVendimia"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(13, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Vendimia"
        '
        'cmbIDMarco
        '
        Me.TryDataBinding(Me.cmbIDMarco, New System.Windows.Forms.Binding("Value", Me, "IDMarco", True))
        cmbIDMarco_DesignTimeLayout.LayoutString = resources.GetString("cmbIDMarco_DesignTimeLayout.LayoutString")
        Me.cmbIDMarco.DesignTimeLayout = cmbIDMarco_DesignTimeLayout
        Me.cmbIDMarco.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDMarco.EntityName = "BdgMarco"
        Me.cmbIDMarco.Location = New System.Drawing.Point(288, 88)
        Me.cmbIDMarco.Name = "cmbIDMarco"
        Me.cmbIDMarco.SelectedIndex = -1
        Me.cmbIDMarco.SelectedItem = Nothing
        Me.cmbIDMarco.Size = New System.Drawing.Size(67, 21)
        Me.cmbIDMarco.TabIndex = 9
        '
        'lblIDMarco
        '
        Me.lblIDMarco.Location = New System.Drawing.Point(208, 88)
        Me.lblIDMarco.Name = "lblIDMarco"
        Me.lblIDMarco.Size = New System.Drawing.Size(41, 13)
        Me.lblIDMarco.TabIndex = 47
        Me.lblIDMarco.Text = "Marco"
        '
        'cmbIDTipoViñedo
        '
        Me.TryDataBinding(Me.cmbIDTipoViñedo, New System.Windows.Forms.Binding("Value", Me, "IDTipoViñedo", True))
        cmbIDTipoViñedo_DesignTimeLayout.LayoutString = resources.GetString("cmbIDTipoViñedo_DesignTimeLayout.LayoutString")
        Me.cmbIDTipoViñedo.DesignTimeLayout = cmbIDTipoViñedo_DesignTimeLayout
        Me.cmbIDTipoViñedo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDTipoViñedo.EntityName = "BdgTipoVinedo"
        Me.cmbIDTipoViñedo.Location = New System.Drawing.Point(288, 64)
        Me.cmbIDTipoViñedo.Name = "cmbIDTipoViñedo"
        Me.cmbIDTipoViñedo.SelectedIndex = -1
        Me.cmbIDTipoViñedo.SelectedItem = Nothing
        Me.cmbIDTipoViñedo.Size = New System.Drawing.Size(67, 21)
        Me.cmbIDTipoViñedo.TabIndex = 8
        '
        'lblIDTipoViñedo
        '
        Me.lblIDTipoViñedo.Location = New System.Drawing.Point(208, 64)
        Me.lblIDTipoViñedo.Name = "lblIDTipoViñedo"
        Me.lblIDTipoViñedo.Size = New System.Drawing.Size(74, 13)
        Me.lblIDTipoViñedo.TabIndex = 53
        Me.lblIDTipoViñedo.Text = "Tipo Viñedo"
        '
        'cmbIDRiego
        '
        Me.TryDataBinding(Me.cmbIDRiego, New System.Windows.Forms.Binding("Value", Me, "IDRiesgo", True))
        cmbIDRiego_DesignTimeLayout.LayoutString = resources.GetString("cmbIDRiego_DesignTimeLayout.LayoutString")
        Me.cmbIDRiego.DesignTimeLayout = cmbIDRiego_DesignTimeLayout
        Me.cmbIDRiego.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDRiego.EntityName = "BdgRiego"
        Me.cmbIDRiego.Location = New System.Drawing.Point(288, 112)
        Me.cmbIDRiego.Name = "cmbIDRiego"
        Me.cmbIDRiego.SelectedIndex = -1
        Me.cmbIDRiego.SelectedItem = Nothing
        Me.cmbIDRiego.Size = New System.Drawing.Size(67, 21)
        Me.cmbIDRiego.TabIndex = 10
        '
        'lblIDRiesgo
        '
        Me.lblIDRiesgo.Location = New System.Drawing.Point(208, 112)
        Me.lblIDRiesgo.Name = "lblIDRiesgo"
        Me.lblIDRiesgo.Size = New System.Drawing.Size(39, 13)
        Me.lblIDRiesgo.TabIndex = 55
        Me.lblIDRiesgo.Text = "Riego"
        '
        'cmbIDSuelo
        '
        Me.TryDataBinding(Me.cmbIDSuelo, New System.Windows.Forms.Binding("Value", Me, "IDSuelo", True))
        cmbIDSuelo_DesignTimeLayout.LayoutString = resources.GetString("cmbIDSuelo_DesignTimeLayout.LayoutString")
        Me.cmbIDSuelo.DesignTimeLayout = cmbIDSuelo_DesignTimeLayout
        Me.cmbIDSuelo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDSuelo.EntityName = "BdgSuelo"
        Me.cmbIDSuelo.Location = New System.Drawing.Point(440, 112)
        Me.cmbIDSuelo.Name = "cmbIDSuelo"
        Me.cmbIDSuelo.SelectedIndex = -1
        Me.cmbIDSuelo.SelectedItem = Nothing
        Me.cmbIDSuelo.Size = New System.Drawing.Size(67, 21)
        Me.cmbIDSuelo.TabIndex = 16
        '
        'lblIDSuelo
        '
        Me.lblIDSuelo.Location = New System.Drawing.Point(368, 112)
        Me.lblIDSuelo.Name = "lblIDSuelo"
        Me.lblIDSuelo.Size = New System.Drawing.Size(39, 13)
        Me.lblIDSuelo.TabIndex = 57
        Me.lblIDSuelo.Text = "Suelo"
        '
        'txtPortaInjerto
        '
        Me.TryDataBinding(Me.txtPortaInjerto, New System.Windows.Forms.Binding("Text", Me, "PortaInjerto", True))
        Me.txtPortaInjerto.DisabledBackColor = System.Drawing.Color.White
        Me.txtPortaInjerto.Location = New System.Drawing.Point(616, 112)
        Me.txtPortaInjerto.Name = "txtPortaInjerto"
        Me.txtPortaInjerto.Size = New System.Drawing.Size(112, 21)
        Me.txtPortaInjerto.TabIndex = 21
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(528, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "Porta Injerto"
        '
        'lblTipoCartillista
        '
        Me.lblTipoCartillista.Location = New System.Drawing.Point(13, 112)
        Me.lblTipoCartillista.Name = "lblTipoCartillista"
        Me.lblTipoCartillista.Size = New System.Drawing.Size(89, 13)
        Me.lblTipoCartillista.TabIndex = 60
        Me.lblTipoCartillista.Text = "Tipo Cartillista"
        '
        'cmbTipoCartillista
        '
        Me.TryDataBinding(Me.cmbTipoCartillista, New System.Windows.Forms.Binding("Value", Me, "TipoCartillista", True))
        cmbTipoCartillista_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoCartillista_DesignTimeLayout.LayoutString")
        Me.cmbTipoCartillista.DesignTimeLayout = cmbTipoCartillista_DesignTimeLayout
        Me.cmbTipoCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoCartillista.Location = New System.Drawing.Point(104, 112)
        Me.cmbTipoCartillista.Name = "cmbTipoCartillista"
        Me.cmbTipoCartillista.SelectedIndex = -1
        Me.cmbTipoCartillista.SelectedItem = Nothing
        Me.cmbTipoCartillista.Size = New System.Drawing.Size(96, 21)
        Me.cmbTipoCartillista.TabIndex = 3
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(368, 20)
        Me.lblExplotacion.Name = "lblExplotacion"
        Me.lblExplotacion.Size = New System.Drawing.Size(72, 13)
        Me.lblExplotacion.TabIndex = 64
        Me.lblExplotacion.Text = "Explotación"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(440, 15)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(67, 23)
        Me.advExplotacionFinca.TabIndex = 12
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(528, 20)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 63
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(616, 15)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(67, 23)
        Me.advZonaFinca.TabIndex = 17
        '
        'lblTipoRecogida
        '
        Me.lblTipoRecogida.Location = New System.Drawing.Point(13, 138)
        Me.lblTipoRecogida.Name = "lblTipoRecogida"
        Me.lblTipoRecogida.Size = New System.Drawing.Size(59, 13)
        Me.lblTipoRecogida.TabIndex = 116
        Me.lblTipoRecogida.Text = "Recogida"
        '
        'cmbTipoRecogida
        '
        Me.cmbTipoRecogida.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        cmbTipoRecogida_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoRecogida_DesignTimeLayout.LayoutString")
        Me.cmbTipoRecogida.DesignTimeLayout = cmbTipoRecogida_DesignTimeLayout
        Me.cmbTipoRecogida.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoRecogida.DisplayMember = "DescTipoRecogida"
        Me.cmbTipoRecogida.EntityName = "BdgTipoRecogida"
        Me.cmbTipoRecogida.Location = New System.Drawing.Point(104, 134)
        Me.cmbTipoRecogida.Name = "cmbTipoRecogida"
        Me.cmbTipoRecogida.PrimaryDataFields = "IDTipoRecogida"
        Me.cmbTipoRecogida.SecondaryDataFields = "IDTipoRecogida"
        Me.cmbTipoRecogida.SelectedIndex = -1
        Me.cmbTipoRecogida.SelectedItem = Nothing
        Me.cmbTipoRecogida.Size = New System.Drawing.Size(96, 21)
        Me.cmbTipoRecogida.TabIndex = 4
        Me.cmbTipoRecogida.ValueMember = "IDTipoRecogida"
        '
        'lblExplotador
        '
        Me.lblExplotador.Location = New System.Drawing.Point(208, 138)
        Me.lblExplotador.Name = "lblExplotador"
        Me.lblExplotador.Size = New System.Drawing.Size(68, 13)
        Me.lblExplotador.TabIndex = 118
        Me.lblExplotador.Text = "Explotador"
        '
        'advExplotadorFincas
        '
        Me.advExplotadorFincas.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotadorFincas.EntityName = "BdgExplotadorFincas"
        Me.advExplotadorFincas.Location = New System.Drawing.Point(288, 134)
        Me.advExplotadorFincas.Name = "advExplotadorFincas"
        Me.advExplotadorFincas.PrimaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.SecondaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.Size = New System.Drawing.Size(67, 23)
        Me.advExplotadorFincas.TabIndex = 11
        '
        'BdgCIEntradasFinca
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 509)
        Me.EntityName = "BdgEntradaFinca"
        Me.Name = "BdgCIEntradasFinca"
        Me.ViewName = "frmBdgCIEntradasFinca"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MainPanelCIMntoContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDMarco, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDTipoViñedo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDRiego, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDSuelo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoCartillista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents fwiTipoVariedad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblfwiTipoVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDProveedorH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDProveedorH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiNEntradaH As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiNEntradaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDVariedad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiNEntradaD As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFwiNEntradaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDCartillista As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIDProveedorD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIDProveedorD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiGradoMedio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiGradoMedio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEntregado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiEntregado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDMarco As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDMarco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDTipoViñedo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDTipoViñedo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDRiesgo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDSuelo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDSuelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPortaInjerto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbIDRiego As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoRecogida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbTipoRecogida As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblExplotador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotadorFincas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox

#End Region

End Class
