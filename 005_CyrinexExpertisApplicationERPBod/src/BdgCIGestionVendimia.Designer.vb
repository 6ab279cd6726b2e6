Imports Cyrinex.Expertis.Engine.UI
Partial Class BdgCIGestionVendimia
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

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
    Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblBodega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdBodega As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LbTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblMatricula As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtMatricula As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblExplotador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTaraPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbTaraPendiente As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblAnalisisPdte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbAnalisisPendiente As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblDeptPdte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbDepositoPendiente As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoRecogida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbTipoRecogida As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTieneAlbOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbAlbaranOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotadorFincas As Cyrinex.Expertis.Engine.UI.AdvSearch
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiTipoVariedad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim FwiIdBodega_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTaraPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbAnalisisPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbDepositoPendiente_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbTipoRecogida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbAlbaranOrigen_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIGestionVendimia))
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
        Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblBodega = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdBodega = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LbTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblMatricula = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMatricula = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblExplotador = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTaraPendiente = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTaraPendiente = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAnalisisPdte = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbAnalisisPendiente = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDeptPdte = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbDepositoPendiente = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipoRecogida = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoRecogida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblTieneAlbOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbAlbaranOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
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
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiIdBodega, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTaraPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAnalisisPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDepositoPendiente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbAlbaranOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.advExplotadorFincas)
        Me.FilterPanel.Controls.Add(Me.lblTieneAlbOrigen)
        Me.FilterPanel.Controls.Add(Me.cmbAlbaranOrigen)
        Me.FilterPanel.Controls.Add(Me.lblTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.cmbTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.advZonaFinca)
        Me.FilterPanel.Controls.Add(Me.lblDeptPdte)
        Me.FilterPanel.Controls.Add(Me.cmbDepositoPendiente)
        Me.FilterPanel.Controls.Add(Me.lblAnalisisPdte)
        Me.FilterPanel.Controls.Add(Me.cmbAnalisisPendiente)
        Me.FilterPanel.Controls.Add(Me.lblTaraPendiente)
        Me.FilterPanel.Controls.Add(Me.cmbTaraPendiente)
        Me.FilterPanel.Controls.Add(Me.lblExplotador)
        Me.FilterPanel.Controls.Add(Me.advExplotador)
        Me.FilterPanel.Controls.Add(Me.lblMatricula)
        Me.FilterPanel.Controls.Add(Me.txtMatricula)
        Me.FilterPanel.Controls.Add(Me.LbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.CmbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.lblBodega)
        Me.FilterPanel.Controls.Add(Me.FwiIdBodega)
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
        Me.FilterPanel.Location = New System.Drawing.Point(0, 276)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 168)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 276)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgEntradaCartillista"
        Me.Grid.KeyField = "IdEntrada, IdCartillista"
        Me.Grid.Size = New System.Drawing.Size(736, 276)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIEntradasGestion"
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
        Me.MainPanel.Size = New System.Drawing.Size(736, 444)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 444)
        '
        'fwiTipoVariedad
        '
        fwiTipoVariedad_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoVariedad_DesignTimeLayout.LayoutString")
        Me.fwiTipoVariedad.DesignTimeLayout = fwiTipoVariedad_DesignTimeLayout
        Me.fwiTipoVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoVariedad.Location = New System.Drawing.Point(480, 89)
        Me.fwiTipoVariedad.Name = "fwiTipoVariedad"
        Me.fwiTipoVariedad.SelectedIndex = -1
        Me.fwiTipoVariedad.SelectedItem = Nothing
        Me.fwiTipoVariedad.Size = New System.Drawing.Size(80, 21)
        Me.fwiTipoVariedad.TabIndex = 15
        '
        'lblfwiTipoVariedad
        '
        Me.lblfwiTipoVariedad.Location = New System.Drawing.Point(400, 93)
        Me.lblfwiTipoVariedad.Name = "lblfwiTipoVariedad"
        Me.lblfwiTipoVariedad.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTipoVariedad.TabIndex = 7
        Me.lblfwiTipoVariedad.Text = "Tipo Varied."
        '
        'FwiFechaH
        '
        Me.FwiFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaH.Location = New System.Drawing.Point(480, 65)
        Me.FwiFechaH.Name = "FwiFechaH"
        Me.FwiFechaH.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaH.TabIndex = 14
        '
        'lblFwiFechaH
        '
        Me.lblFwiFechaH.Location = New System.Drawing.Point(400, 69)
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
        Me.FwiIDProveedorH.TabIndex = 2
        Me.FwiIDProveedorH.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIDProveedorH
        '
        Me.lblFwiIDProveedorH.Location = New System.Drawing.Point(16, 69)
        Me.lblFwiIDProveedorH.Name = "lblFwiIDProveedorH"
        Me.lblFwiIDProveedorH.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorH.TabIndex = 11
        Me.lblFwiIDProveedorH.Text = "Proveedor <="
        '
        'FwiNEntradaH
        '
        Me.FwiNEntradaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaH.Location = New System.Drawing.Point(304, 65)
        Me.FwiNEntradaH.Name = "FwiNEntradaH"
        Me.FwiNEntradaH.Size = New System.Drawing.Size(88, 21)
        Me.FwiNEntradaH.TabIndex = 8
        '
        'lblFwiNEntradaH
        '
        Me.lblFwiNEntradaH.Location = New System.Drawing.Point(217, 69)
        Me.lblFwiNEntradaH.Name = "lblFwiNEntradaH"
        Me.lblFwiNEntradaH.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaH.TabIndex = 13
        Me.lblFwiNEntradaH.Text = "Entrada <="
        '
        'FwiIDFinca
        '
        Me.FwiIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDFinca.EntityName = "BdgFinca"
        Me.FwiIDFinca.Location = New System.Drawing.Point(654, 64)
        Me.FwiIDFinca.Name = "FwiIDFinca"
        Me.FwiIDFinca.SecondaryDataFields = "CFinca"
        Me.FwiIDFinca.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDFinca.TabIndex = 20
        Me.FwiIDFinca.ViewName = "tbBdgFinca"
        '
        'lblFwiIDFinca
        '
        Me.lblFwiIDFinca.Location = New System.Drawing.Point(566, 69)
        Me.lblFwiIDFinca.Name = "lblFwiIDFinca"
        Me.lblFwiIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFwiIDFinca.TabIndex = 14
        Me.lblFwiIDFinca.Text = "Finca"
        '
        'FwiIDMunicipio
        '
        Me.FwiIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDMunicipio.EntityName = "BdgMunicipio"
        Me.FwiIDMunicipio.Location = New System.Drawing.Point(654, 40)
        Me.FwiIDMunicipio.Name = "FwiIDMunicipio"
        Me.FwiIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDMunicipio.TabIndex = 19
        Me.FwiIDMunicipio.ViewName = "tbBdgMunicipio"
        '
        'lblFwiIDMunicipio
        '
        Me.lblFwiIDMunicipio.Location = New System.Drawing.Point(566, 45)
        Me.lblFwiIDMunicipio.Name = "lblFwiIDMunicipio"
        Me.lblFwiIDMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDMunicipio.TabIndex = 16
        Me.lblFwiIDMunicipio.Text = "Municipio"
        '
        'FwiIDVariedad
        '
        Me.FwiIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDVariedad.EntityName = "BdgVariedad"
        Me.FwiIDVariedad.Location = New System.Drawing.Point(654, 88)
        Me.FwiIDVariedad.Name = "FwiIDVariedad"
        Me.FwiIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDVariedad.TabIndex = 21
        Me.FwiIDVariedad.ViewName = "tbBdgVariedad"
        '
        'lblFwiIDVariedad
        '
        Me.lblFwiIDVariedad.Location = New System.Drawing.Point(566, 93)
        Me.lblFwiIDVariedad.Name = "lblFwiIDVariedad"
        Me.lblFwiIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDVariedad.TabIndex = 18
        Me.lblFwiIDVariedad.Text = "Variedad"
        '
        'FwiFechaD
        '
        Me.FwiFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaD.Location = New System.Drawing.Point(480, 41)
        Me.FwiFechaD.Name = "FwiFechaD"
        Me.FwiFechaD.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaD.TabIndex = 13
        Me.FwiFechaD.Tag = ""
        '
        'lblFwiFechaD
        '
        Me.lblFwiFechaD.Location = New System.Drawing.Point(400, 45)
        Me.lblFwiFechaD.Name = "lblFwiFechaD"
        Me.lblFwiFechaD.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaD.TabIndex = 20
        Me.lblFwiFechaD.Text = "Fecha >="
        '
        'FwiNEntradaD
        '
        Me.FwiNEntradaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaD.Location = New System.Drawing.Point(304, 41)
        Me.FwiNEntradaD.Name = "FwiNEntradaD"
        Me.FwiNEntradaD.Size = New System.Drawing.Size(88, 21)
        Me.FwiNEntradaD.TabIndex = 7
        '
        'lblFwiNEntradaD
        '
        Me.lblFwiNEntradaD.Location = New System.Drawing.Point(217, 45)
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
        Me.FwiIDCartillista.TabIndex = 3
        Me.FwiIDCartillista.ViewName = "tbBdgCartillista"
        '
        'lblFwiIDCartillista
        '
        Me.lblFwiIDCartillista.Location = New System.Drawing.Point(16, 93)
        Me.lblFwiIDCartillista.Name = "lblFwiIDCartillista"
        Me.lblFwiIDCartillista.Size = New System.Drawing.Size(48, 13)
        Me.lblFwiIDCartillista.TabIndex = 22
        Me.lblFwiIDCartillista.Text = "Cartilla"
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
        Me.FwiIDProveedorD.TabIndex = 1
        Me.FwiIDProveedorD.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIDProveedorD
        '
        Me.lblFwiIDProveedorD.Location = New System.Drawing.Point(16, 45)
        Me.lblFwiIDProveedorD.Name = "lblFwiIDProveedorD"
        Me.lblFwiIDProveedorD.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorD.TabIndex = 24
        Me.lblFwiIDProveedorD.Text = "Proveedor >="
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
        Me.fwiVendimia.TabIndex = 0
        Me.fwiVendimia.ValueMember = "Vendimia"
        Me.fwiVendimia.ViewName = "tbBdgVendimia"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Vendimia"
        '
        'lblBodega
        '
        Me.lblBodega.Location = New System.Drawing.Point(217, 93)
        Me.lblBodega.Name = "lblBodega"
        Me.lblBodega.Size = New System.Drawing.Size(50, 13)
        Me.lblBodega.TabIndex = 28
        Me.lblBodega.Text = "Bodega"
        '
        'FwiIdBodega
        '
        FwiIdBodega_DesignTimeLayout.LayoutString = resources.GetString("FwiIdBodega_DesignTimeLayout.LayoutString")
        Me.FwiIdBodega.DesignTimeLayout = FwiIdBodega_DesignTimeLayout
        Me.FwiIdBodega.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdBodega.DisplayMember = "DescBodega"
        Me.FwiIdBodega.EntityName = "BdgBodega"
        Me.FwiIdBodega.Location = New System.Drawing.Point(304, 89)
        Me.FwiIdBodega.Name = "FwiIdBodega"
        Me.FwiIdBodega.SelectedIndex = -1
        Me.FwiIdBodega.SelectedItem = Nothing
        Me.FwiIdBodega.Size = New System.Drawing.Size(88, 21)
        Me.FwiIdBodega.TabIndex = 9
        Me.FwiIdBodega.ValueMember = "IdBodega"
        '
        'LbTipoCartillista
        '
        Me.LbTipoCartillista.Location = New System.Drawing.Point(217, 20)
        Me.LbTipoCartillista.Name = "LbTipoCartillista"
        Me.LbTipoCartillista.Size = New System.Drawing.Size(89, 13)
        Me.LbTipoCartillista.TabIndex = 31
        Me.LbTipoCartillista.Text = "Tipo Cartillista"
        '
        'CmbTipoCartillista
        '
        CmbTipoCartillista_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoCartillista_DesignTimeLayout.LayoutString")
        Me.CmbTipoCartillista.DesignTimeLayout = CmbTipoCartillista_DesignTimeLayout
        Me.CmbTipoCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoCartillista.Location = New System.Drawing.Point(304, 16)
        Me.CmbTipoCartillista.Name = "CmbTipoCartillista"
        Me.CmbTipoCartillista.SelectedIndex = -1
        Me.CmbTipoCartillista.SelectedItem = Nothing
        Me.CmbTipoCartillista.Size = New System.Drawing.Size(88, 21)
        Me.CmbTipoCartillista.TabIndex = 6
        '
        'lblMatricula
        '
        Me.lblMatricula.Location = New System.Drawing.Point(402, 20)
        Me.lblMatricula.Name = "lblMatricula"
        Me.lblMatricula.Size = New System.Drawing.Size(58, 13)
        Me.lblMatricula.TabIndex = 33
        Me.lblMatricula.Text = "Matrícula"
        '
        'txtMatricula
        '
        Me.txtMatricula.DisabledBackColor = System.Drawing.Color.White
        Me.txtMatricula.Location = New System.Drawing.Point(480, 16)
        Me.txtMatricula.Name = "txtMatricula"
        Me.txtMatricula.Size = New System.Drawing.Size(80, 21)
        Me.txtMatricula.TabIndex = 12
        '
        'lblExplotador
        '
        Me.lblExplotador.Location = New System.Drawing.Point(566, 20)
        Me.lblExplotador.Name = "lblExplotador"
        Me.lblExplotador.Size = New System.Drawing.Size(68, 13)
        Me.lblExplotador.TabIndex = 35
        Me.lblExplotador.Text = "Explotador"
        '
        'advExplotador
        '
        Me.advExplotador.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotador.EntityName = "BdgExplotadorFincas"
        Me.advExplotador.Location = New System.Drawing.Point(654, 15)
        Me.advExplotador.Name = "advExplotador"
        Me.advExplotador.PrimaryDataFields = "IDExplotadorFincas"
        Me.advExplotador.SecondaryDataFields = "IDExplotadorFincas"
        Me.advExplotador.Size = New System.Drawing.Size(67, 23)
        Me.advExplotador.TabIndex = 18
        Me.advExplotador.ViewName = "tbBdgMaestroExplotadorFincas"
        '
        'lblTaraPendiente
        '
        Me.lblTaraPendiente.Location = New System.Drawing.Point(16, 117)
        Me.lblTaraPendiente.Name = "lblTaraPendiente"
        Me.lblTaraPendiente.Size = New System.Drawing.Size(65, 13)
        Me.lblTaraPendiente.TabIndex = 36
        Me.lblTaraPendiente.Text = "Tara Pdte."
        '
        'cmbTaraPendiente
        '
        cmbTaraPendiente_DesignTimeLayout.LayoutString = resources.GetString("cmbTaraPendiente_DesignTimeLayout.LayoutString")
        Me.cmbTaraPendiente.DesignTimeLayout = cmbTaraPendiente_DesignTimeLayout
        Me.cmbTaraPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTaraPendiente.Location = New System.Drawing.Point(104, 113)
        Me.cmbTaraPendiente.Name = "cmbTaraPendiente"
        Me.cmbTaraPendiente.SelectedIndex = -1
        Me.cmbTaraPendiente.SelectedItem = Nothing
        Me.cmbTaraPendiente.Size = New System.Drawing.Size(96, 21)
        Me.cmbTaraPendiente.TabIndex = 4
        '
        'lblAnalisisPdte
        '
        Me.lblAnalisisPdte.Location = New System.Drawing.Point(217, 117)
        Me.lblAnalisisPdte.Name = "lblAnalisisPdte"
        Me.lblAnalisisPdte.Size = New System.Drawing.Size(83, 13)
        Me.lblAnalisisPdte.TabIndex = 38
        Me.lblAnalisisPdte.Text = "Análisis Pdte."
        '
        'cmbAnalisisPendiente
        '
        cmbAnalisisPendiente_DesignTimeLayout.LayoutString = resources.GetString("cmbAnalisisPendiente_DesignTimeLayout.LayoutString")
        Me.cmbAnalisisPendiente.DesignTimeLayout = cmbAnalisisPendiente_DesignTimeLayout
        Me.cmbAnalisisPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.cmbAnalisisPendiente.Location = New System.Drawing.Point(304, 113)
        Me.cmbAnalisisPendiente.Name = "cmbAnalisisPendiente"
        Me.cmbAnalisisPendiente.SelectedIndex = -1
        Me.cmbAnalisisPendiente.SelectedItem = Nothing
        Me.cmbAnalisisPendiente.Size = New System.Drawing.Size(88, 21)
        Me.cmbAnalisisPendiente.TabIndex = 10
        '
        'lblDeptPdte
        '
        Me.lblDeptPdte.Location = New System.Drawing.Point(400, 117)
        Me.lblDeptPdte.Name = "lblDeptPdte"
        Me.lblDeptPdte.Size = New System.Drawing.Size(90, 13)
        Me.lblDeptPdte.TabIndex = 40
        Me.lblDeptPdte.Text = "Depósito Pdte."
        '
        'cmbDepositoPendiente
        '
        cmbDepositoPendiente_DesignTimeLayout.LayoutString = resources.GetString("cmbDepositoPendiente_DesignTimeLayout.LayoutString")
        Me.cmbDepositoPendiente.DesignTimeLayout = cmbDepositoPendiente_DesignTimeLayout
        Me.cmbDepositoPendiente.DisabledBackColor = System.Drawing.Color.White
        Me.cmbDepositoPendiente.Location = New System.Drawing.Point(480, 113)
        Me.cmbDepositoPendiente.Name = "cmbDepositoPendiente"
        Me.cmbDepositoPendiente.SelectedIndex = -1
        Me.cmbDepositoPendiente.SelectedItem = Nothing
        Me.cmbDepositoPendiente.Size = New System.Drawing.Size(80, 21)
        Me.cmbDepositoPendiente.TabIndex = 16
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(16, 141)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 42
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(104, 136)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(96, 23)
        Me.advZonaFinca.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(217, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 44
        Me.Label2.Text = "Explotación"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(305, 136)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(88, 23)
        Me.advExplotacionFinca.TabIndex = 11
        '
        'lblTipoRecogida
        '
        Me.lblTipoRecogida.Location = New System.Drawing.Point(400, 141)
        Me.lblTipoRecogida.Name = "lblTipoRecogida"
        Me.lblTipoRecogida.Size = New System.Drawing.Size(59, 13)
        Me.lblTipoRecogida.TabIndex = 118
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
        Me.cmbTipoRecogida.Location = New System.Drawing.Point(480, 137)
        Me.cmbTipoRecogida.Name = "cmbTipoRecogida"
        Me.cmbTipoRecogida.PrimaryDataFields = "IDTipoRecogida"
        Me.cmbTipoRecogida.SecondaryDataFields = "IDTipoRecogida"
        Me.cmbTipoRecogida.SelectedIndex = -1
        Me.cmbTipoRecogida.SelectedItem = Nothing
        Me.cmbTipoRecogida.Size = New System.Drawing.Size(80, 21)
        Me.cmbTipoRecogida.TabIndex = 17
        Me.cmbTipoRecogida.ValueMember = "IDTipoRecogida"
        '
        'lblTieneAlbOrigen
        '
        Me.lblTieneAlbOrigen.Location = New System.Drawing.Point(566, 117)
        Me.lblTieneAlbOrigen.Name = "lblTieneAlbOrigen"
        Me.lblTieneAlbOrigen.Size = New System.Drawing.Size(93, 13)
        Me.lblTieneAlbOrigen.TabIndex = 120
        Me.lblTieneAlbOrigen.Text = "Albarán Origen"
        '
        'cmbAlbaranOrigen
        '
        cmbAlbaranOrigen_DesignTimeLayout.LayoutString = resources.GetString("cmbAlbaranOrigen_DesignTimeLayout.LayoutString")
        Me.cmbAlbaranOrigen.DesignTimeLayout = cmbAlbaranOrigen_DesignTimeLayout
        Me.cmbAlbaranOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.cmbAlbaranOrigen.Location = New System.Drawing.Point(654, 113)
        Me.cmbAlbaranOrigen.Name = "cmbAlbaranOrigen"
        Me.cmbAlbaranOrigen.SelectedIndex = -1
        Me.cmbAlbaranOrigen.SelectedItem = Nothing
        Me.cmbAlbaranOrigen.Size = New System.Drawing.Size(67, 21)
        Me.cmbAlbaranOrigen.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(566, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 122
        Me.Label3.Text = "Explotador"
        '
        'advExplotadorFincas
        '
        Me.advExplotadorFincas.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotadorFincas.EntityName = "BdgExplotadorFincas"
        Me.advExplotadorFincas.Location = New System.Drawing.Point(654, 137)
        Me.advExplotadorFincas.Name = "advExplotadorFincas"
        Me.advExplotadorFincas.PrimaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.SecondaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.Size = New System.Drawing.Size(67, 23)
        Me.advExplotadorFincas.TabIndex = 121
        '
        'BdgCIGestionVendimia
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 532)
        Me.EntityName = "BdgEntradaCartillista"
        Me.KeyField = "IdEntrada, IdCartillista"
        Me.Name = "BdgCIGestionVendimia"
        Me.ViewName = "frmBdgCIEntradasGestion"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiIdBodega, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTaraPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAnalisisPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDepositoPendiente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbAlbaranOrigen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
