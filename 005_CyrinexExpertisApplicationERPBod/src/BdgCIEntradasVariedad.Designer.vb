<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIEntradasVariedad
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiTipoVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDProveedorH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiNEntradaH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiFechaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiNEntradaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFwiIDProveedorD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiTipoVariedad As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FwiFechaH As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiIDProveedorH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiNEntradaH As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiIDFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDVariedad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiFechaD As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FwiNEntradaD As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents FwiIDCartillista As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FwiIDProveedorD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoRecogida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbTipoRecogida As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotadorFincas As Cyrinex.Expertis.Engine.UI.AdvSearch

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiTipoVariedad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoRecogida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIEntradasVariedad))
        Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiTipoVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiNEntradaH = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiFechaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiNEntradaD = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiTipoVariedad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FwiFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiNEntradaH = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FwiNEntradaD = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FwiIDCartillista = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoRecogida = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoRecogida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotadorFincas = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.advExplotadorFincas)
        Me.FilterPanel.Controls.Add(Me.lblTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.cmbTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.lblExplotacion)
        Me.FilterPanel.Controls.Add(Me.fwiVendimia)
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.advZonaFinca)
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
        Me.FilterPanel.Location = New System.Drawing.Point(0, 301)
        Me.FilterPanel.Size = New System.Drawing.Size(734, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(734, 301)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgEntradaVariedad"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDEntrada,IDVariedad"
        Me.Grid.Size = New System.Drawing.Size(734, 301)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIEntradasVariedad"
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
        Me.MainPanel.Size = New System.Drawing.Size(734, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(734, 421)
        '
        'fwiVendimia
        '
        fwiVendimia_DesignTimeLayout.LayoutString = resources.GetString("fwiVendimia_DesignTimeLayout.LayoutString")
        Me.fwiVendimia.DesignTimeLayout = fwiVendimia_DesignTimeLayout
        Me.fwiVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.fwiVendimia.DisplayMember = "Vendimia"
        Me.fwiVendimia.Location = New System.Drawing.Point(96, 16)
        Me.fwiVendimia.Name = "fwiVendimia"
        Me.fwiVendimia.SecondaryDataFields = "Vendimia"
        Me.fwiVendimia.SelectedIndex = -1
        Me.fwiVendimia.SelectedItem = Nothing
        Me.fwiVendimia.Size = New System.Drawing.Size(67, 21)
        Me.fwiVendimia.TabIndex = 55
        Me.fwiVendimia.ValueMember = "Vendimia"
        Me.fwiVendimia.ViewName = "tbBdgVendimia"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Vendimia"
        '
        'lblfwiTipoVariedad
        '
        Me.lblfwiTipoVariedad.Location = New System.Drawing.Point(360, 88)
        Me.lblfwiTipoVariedad.Name = "lblfwiTipoVariedad"
        Me.lblfwiTipoVariedad.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTipoVariedad.TabIndex = 38
        Me.lblfwiTipoVariedad.Text = "Tipo Varied."
        '
        'lblFwiFechaH
        '
        Me.lblFwiFechaH.Location = New System.Drawing.Point(360, 64)
        Me.lblFwiFechaH.Name = "lblFwiFechaH"
        Me.lblFwiFechaH.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaH.TabIndex = 41
        Me.lblFwiFechaH.Text = "Fecha <="
        '
        'lblFwiIDProveedorH
        '
        Me.lblFwiIDProveedorH.Location = New System.Drawing.Point(8, 64)
        Me.lblFwiIDProveedorH.Name = "lblFwiIDProveedorH"
        Me.lblFwiIDProveedorH.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorH.TabIndex = 43
        Me.lblFwiIDProveedorH.Text = "Proveedor <="
        '
        'lblFwiNEntradaH
        '
        Me.lblFwiNEntradaH.Location = New System.Drawing.Point(200, 64)
        Me.lblFwiNEntradaH.Name = "lblFwiNEntradaH"
        Me.lblFwiNEntradaH.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaH.TabIndex = 46
        Me.lblFwiNEntradaH.Text = "Entrada <="
        '
        'lblFwiIDFinca
        '
        Me.lblFwiIDFinca.Location = New System.Drawing.Point(528, 64)
        Me.lblFwiIDFinca.Name = "lblFwiIDFinca"
        Me.lblFwiIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFwiIDFinca.TabIndex = 47
        Me.lblFwiIDFinca.Text = "Finca"
        '
        'lblFwiIDMunicipio
        '
        Me.lblFwiIDMunicipio.Location = New System.Drawing.Point(528, 40)
        Me.lblFwiIDMunicipio.Name = "lblFwiIDMunicipio"
        Me.lblFwiIDMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDMunicipio.TabIndex = 48
        Me.lblFwiIDMunicipio.Text = "Municipio"
        '
        'lblFwiIDVariedad
        '
        Me.lblFwiIDVariedad.Location = New System.Drawing.Point(528, 88)
        Me.lblFwiIDVariedad.Name = "lblFwiIDVariedad"
        Me.lblFwiIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDVariedad.TabIndex = 49
        Me.lblFwiIDVariedad.Text = "Variedad"
        '
        'lblFwiFechaD
        '
        Me.lblFwiFechaD.Location = New System.Drawing.Point(360, 40)
        Me.lblFwiFechaD.Name = "lblFwiFechaD"
        Me.lblFwiFechaD.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaD.TabIndex = 50
        Me.lblFwiFechaD.Text = "Fecha >="
        '
        'lblFwiNEntradaD
        '
        Me.lblFwiNEntradaD.Location = New System.Drawing.Point(200, 40)
        Me.lblFwiNEntradaD.Name = "lblFwiNEntradaD"
        Me.lblFwiNEntradaD.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaD.TabIndex = 51
        Me.lblFwiNEntradaD.Text = "Entrada >="
        '
        'lblFwiIDCartillista
        '
        Me.lblFwiIDCartillista.Location = New System.Drawing.Point(8, 88)
        Me.lblFwiIDCartillista.Name = "lblFwiIDCartillista"
        Me.lblFwiIDCartillista.Size = New System.Drawing.Size(61, 13)
        Me.lblFwiIDCartillista.TabIndex = 52
        Me.lblFwiIDCartillista.Text = "Cartillista"
        '
        'lblFwiIDProveedorD
        '
        Me.lblFwiIDProveedorD.Location = New System.Drawing.Point(8, 40)
        Me.lblFwiIDProveedorD.Name = "lblFwiIDProveedorD"
        Me.lblFwiIDProveedorD.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorD.TabIndex = 53
        Me.lblFwiIDProveedorD.Text = "Proveedor >="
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
        Me.fwiTipoVariedad.Size = New System.Drawing.Size(80, 21)
        Me.fwiTipoVariedad.TabIndex = 41
        '
        'FwiFechaH
        '
        Me.FwiFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaH.Location = New System.Drawing.Point(440, 64)
        Me.FwiFechaH.Name = "FwiFechaH"
        Me.FwiFechaH.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaH.TabIndex = 40
        '
        'FwiIDProveedorH
        '
        Me.FwiIDProveedorH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorH.EntityName = "Proveedor"
        Me.FwiIDProveedorH.Location = New System.Drawing.Point(96, 64)
        Me.FwiIDProveedorH.Name = "FwiIDProveedorH"
        Me.FwiIDProveedorH.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.Size = New System.Drawing.Size(88, 23)
        Me.FwiIDProveedorH.TabIndex = 32
        Me.FwiIDProveedorH.ViewName = "tbMaestroProveedor"
        '
        'FwiNEntradaH
        '
        Me.FwiNEntradaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaH.Location = New System.Drawing.Point(272, 64)
        Me.FwiNEntradaH.Name = "FwiNEntradaH"
        Me.FwiNEntradaH.Size = New System.Drawing.Size(67, 21)
        Me.FwiNEntradaH.TabIndex = 36
        '
        'FwiIDFinca
        '
        Me.FwiIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDFinca.EntityName = "BdgFinca"
        Me.FwiIDFinca.Location = New System.Drawing.Point(608, 64)
        Me.FwiIDFinca.Name = "FwiIDFinca"
        Me.FwiIDFinca.SecondaryDataFields = "CFinca"
        Me.FwiIDFinca.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDFinca.TabIndex = 44
        Me.FwiIDFinca.ViewName = "tbBdgFinca"
        '
        'FwiIDMunicipio
        '
        Me.FwiIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDMunicipio.EntityName = "BdgMunicipio"
        Me.FwiIDMunicipio.Location = New System.Drawing.Point(608, 40)
        Me.FwiIDMunicipio.Name = "FwiIDMunicipio"
        Me.FwiIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDMunicipio.TabIndex = 43
        Me.FwiIDMunicipio.ViewName = "tbBdgMunicipio"
        '
        'FwiIDVariedad
        '
        Me.FwiIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDVariedad.EntityName = "BdgVariedad"
        Me.FwiIDVariedad.Location = New System.Drawing.Point(608, 88)
        Me.FwiIDVariedad.Name = "FwiIDVariedad"
        Me.FwiIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDVariedad.TabIndex = 45
        Me.FwiIDVariedad.ViewName = "tbBdgVariedad"
        '
        'FwiFechaD
        '
        Me.FwiFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaD.Location = New System.Drawing.Point(440, 40)
        Me.FwiFechaD.Name = "FwiFechaD"
        Me.FwiFechaD.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaD.TabIndex = 39
        '
        'FwiNEntradaD
        '
        Me.FwiNEntradaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaD.Location = New System.Drawing.Point(272, 40)
        Me.FwiNEntradaD.Name = "FwiNEntradaD"
        Me.FwiNEntradaD.Size = New System.Drawing.Size(67, 21)
        Me.FwiNEntradaD.TabIndex = 35
        '
        'FwiIDCartillista
        '
        Me.FwiIDCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCartillista.EntityName = "BdgCartillista"
        Me.FwiIDCartillista.Location = New System.Drawing.Point(96, 88)
        Me.FwiIDCartillista.Name = "FwiIDCartillista"
        Me.FwiIDCartillista.PrimaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.SecondaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.Size = New System.Drawing.Size(88, 23)
        Me.FwiIDCartillista.TabIndex = 33
        Me.FwiIDCartillista.ViewName = "tbBdgCartillista"
        '
        'FwiIDProveedorD
        '
        Me.FwiIDProveedorD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorD.EntityName = "Proveedor"
        Me.FwiIDProveedorD.Location = New System.Drawing.Point(96, 40)
        Me.FwiIDProveedorD.Name = "FwiIDProveedorD"
        Me.FwiIDProveedorD.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.Size = New System.Drawing.Size(88, 23)
        Me.FwiIDProveedorD.TabIndex = 31
        Me.FwiIDProveedorD.ViewName = "tbMaestroProveedor"
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(360, 20)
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
        Me.advExplotacionFinca.Size = New System.Drawing.Size(80, 23)
        Me.advExplotacionFinca.TabIndex = 38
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
        Me.advZonaFinca.Location = New System.Drawing.Point(608, 16)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(96, 23)
        Me.advZonaFinca.TabIndex = 42
        '
        'lblTipoRecogida
        '
        Me.lblTipoRecogida.Location = New System.Drawing.Point(200, 93)
        Me.lblTipoRecogida.Name = "lblTipoRecogida"
        Me.lblTipoRecogida.Size = New System.Drawing.Size(59, 13)
        Me.lblTipoRecogida.TabIndex = 120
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
        Me.cmbTipoRecogida.Location = New System.Drawing.Point(272, 89)
        Me.cmbTipoRecogida.Name = "cmbTipoRecogida"
        Me.cmbTipoRecogida.PrimaryDataFields = "IDTipoRecogida"
        Me.cmbTipoRecogida.SecondaryDataFields = "IDTipoRecogida"
        Me.cmbTipoRecogida.SelectedIndex = -1
        Me.cmbTipoRecogida.SelectedItem = Nothing
        Me.cmbTipoRecogida.Size = New System.Drawing.Size(67, 21)
        Me.cmbTipoRecogida.TabIndex = 37
        Me.cmbTipoRecogida.ValueMember = "IDTipoRecogida"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(200, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 124
        Me.Label3.Text = "Explotador"
        '
        'advExplotadorFincas
        '
        Me.advExplotadorFincas.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotadorFincas.EntityName = "BdgExplotadorFincas"
        Me.advExplotadorFincas.Location = New System.Drawing.Point(272, 14)
        Me.advExplotadorFincas.Name = "advExplotadorFincas"
        Me.advExplotadorFincas.PrimaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.SecondaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.Size = New System.Drawing.Size(67, 23)
        Me.advExplotadorFincas.TabIndex = 34
        '
        'BdgCIEntradasVariedad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(742, 509)
        Me.EntityName = "BdgEntradaVariedad"
        Me.Name = "BdgCIEntradasVariedad"
        Me.Text = "BdgCIEntradasVariedad"
        Me.ViewName = "frmBdgCIEntradasVariedad"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
