Partial Public Class BdgCIEntradas
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Override dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoRecogida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbTipoRecogida As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblExplotador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotadorFincas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ChkMultiEmpresa As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents CmbEmpresa As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LblEmpresa As Cyrinex.Expertis.Engine.UI.Label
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
    Friend WithEvents fwiDeclarado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiDeclarado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiEntregado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblfwiEntregado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents fwiVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblBodega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdBodega As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LbTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiTipoVariedad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim fwiVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwiIdBodega_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbTipoRecogida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbEmpresa_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIEntradas))
        Me.fwiTipoVariedad = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblfwiTipoVariedad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiFechaH = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwiFechaH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDProveedorH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiNEntradaH = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFwiNEntradaH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDFinca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDVariedad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiFechaD = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblFwiFechaD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiNEntradaD = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFwiNEntradaD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDCartillista = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDCartillista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDProveedorD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiGradoMedio = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiGradoMedio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiDeclarado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiDeclarado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiEntregado = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblfwiEntregado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.fwiVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblBodega = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIdBodega = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LbTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblTipoRecogida = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cmbTipoRecogida = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblExplotador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advExplotadorFincas = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ChkMultiEmpresa = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.CmbEmpresa = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiIdBodega, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbEmpresa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.CmbEmpresa)
        Me.FilterPanel.Controls.Add(Me.LblEmpresa)
        Me.FilterPanel.Controls.Add(Me.ChkMultiEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblExplotador)
        Me.FilterPanel.Controls.Add(Me.advExplotadorFincas)
        Me.FilterPanel.Controls.Add(Me.lblTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.cmbTipoRecogida)
        Me.FilterPanel.Controls.Add(Me.lblExplotacion)
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.advZonaFinca)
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
        Me.FilterPanel.Location = New System.Drawing.Point(0, 280)
        Me.FilterPanel.Size = New System.Drawing.Size(736, 141)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(736, 280)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = ""
        Me.Grid.KeyField = "IdEntrada, IdCartillista"
        Me.Grid.Size = New System.Drawing.Size(736, 248)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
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
        Me.MainPanel.Size = New System.Drawing.Size(736, 421)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(736, 421)
        '
        'fwiTipoVariedad
        '
        fwiTipoVariedad_DesignTimeLayout.LayoutString = resources.GetString("fwiTipoVariedad_DesignTimeLayout.LayoutString")
        Me.fwiTipoVariedad.DesignTimeLayout = fwiTipoVariedad_DesignTimeLayout
        Me.fwiTipoVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTipoVariedad.Location = New System.Drawing.Point(480, 88)
        Me.fwiTipoVariedad.Name = "fwiTipoVariedad"
        Me.fwiTipoVariedad.SelectedIndex = -1
        Me.fwiTipoVariedad.SelectedItem = Nothing
        Me.fwiTipoVariedad.Size = New System.Drawing.Size(80, 21)
        Me.fwiTipoVariedad.TabIndex = 13
        '
        'lblfwiTipoVariedad
        '
        Me.lblfwiTipoVariedad.Location = New System.Drawing.Point(400, 88)
        Me.lblfwiTipoVariedad.Name = "lblfwiTipoVariedad"
        Me.lblfwiTipoVariedad.Size = New System.Drawing.Size(75, 13)
        Me.lblfwiTipoVariedad.TabIndex = 7
        Me.lblfwiTipoVariedad.Text = "Tipo Varied."
        '
        'FwiFechaH
        '
        Me.FwiFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaH.Location = New System.Drawing.Point(480, 64)
        Me.FwiFechaH.Name = "FwiFechaH"
        Me.FwiFechaH.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaH.TabIndex = 12
        '
        'lblFwiFechaH
        '
        Me.lblFwiFechaH.Location = New System.Drawing.Point(400, 64)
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
        Me.lblFwiIDProveedorH.Location = New System.Drawing.Point(16, 64)
        Me.lblFwiIDProveedorH.Name = "lblFwiIDProveedorH"
        Me.lblFwiIDProveedorH.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorH.TabIndex = 11
        Me.lblFwiIDProveedorH.Text = "Proveedor <="
        '
        'FwiNEntradaH
        '
        Me.FwiNEntradaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaH.Location = New System.Drawing.Point(304, 64)
        Me.FwiNEntradaH.Name = "FwiNEntradaH"
        Me.FwiNEntradaH.Size = New System.Drawing.Size(88, 21)
        Me.FwiNEntradaH.TabIndex = 7
        '
        'lblFwiNEntradaH
        '
        Me.lblFwiNEntradaH.Location = New System.Drawing.Point(216, 64)
        Me.lblFwiNEntradaH.Name = "lblFwiNEntradaH"
        Me.lblFwiNEntradaH.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaH.TabIndex = 13
        Me.lblFwiNEntradaH.Text = "Entrada <="
        '
        'FwiIDFinca
        '
        Me.FwiIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDFinca.EntityName = "BdgFinca"
        Me.FwiIDFinca.Location = New System.Drawing.Point(632, 64)
        Me.FwiIDFinca.Name = "FwiIDFinca"
        Me.FwiIDFinca.SecondaryDataFields = "CFinca"
        Me.FwiIDFinca.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDFinca.TabIndex = 16
        Me.FwiIDFinca.ViewName = "tbBdgFinca"
        '
        'lblFwiIDFinca
        '
        Me.lblFwiIDFinca.Location = New System.Drawing.Point(568, 64)
        Me.lblFwiIDFinca.Name = "lblFwiIDFinca"
        Me.lblFwiIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFwiIDFinca.TabIndex = 14
        Me.lblFwiIDFinca.Text = "Finca"
        '
        'FwiIDMunicipio
        '
        Me.FwiIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDMunicipio.EntityName = "BdgMunicipio"
        Me.FwiIDMunicipio.Location = New System.Drawing.Point(632, 40)
        Me.FwiIDMunicipio.Name = "FwiIDMunicipio"
        Me.FwiIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDMunicipio.TabIndex = 15
        Me.FwiIDMunicipio.ViewName = "tbBdgMunicipio"
        '
        'lblFwiIDMunicipio
        '
        Me.lblFwiIDMunicipio.Location = New System.Drawing.Point(568, 40)
        Me.lblFwiIDMunicipio.Name = "lblFwiIDMunicipio"
        Me.lblFwiIDMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDMunicipio.TabIndex = 16
        Me.lblFwiIDMunicipio.Text = "Municipio"
        '
        'FwiIDVariedad
        '
        Me.FwiIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDVariedad.EntityName = "BdgVariedad"
        Me.FwiIDVariedad.Location = New System.Drawing.Point(632, 88)
        Me.FwiIDVariedad.Name = "FwiIDVariedad"
        Me.FwiIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDVariedad.TabIndex = 17
        Me.FwiIDVariedad.ViewName = "tbBdgVariedad"
        '
        'lblFwiIDVariedad
        '
        Me.lblFwiIDVariedad.Location = New System.Drawing.Point(568, 88)
        Me.lblFwiIDVariedad.Name = "lblFwiIDVariedad"
        Me.lblFwiIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDVariedad.TabIndex = 18
        Me.lblFwiIDVariedad.Text = "Variedad"
        '
        'FwiFechaD
        '
        Me.FwiFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaD.Location = New System.Drawing.Point(480, 40)
        Me.FwiFechaD.Name = "FwiFechaD"
        Me.FwiFechaD.Size = New System.Drawing.Size(80, 21)
        Me.FwiFechaD.TabIndex = 11
        '
        'lblFwiFechaD
        '
        Me.lblFwiFechaD.Location = New System.Drawing.Point(400, 40)
        Me.lblFwiFechaD.Name = "lblFwiFechaD"
        Me.lblFwiFechaD.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaD.TabIndex = 20
        Me.lblFwiFechaD.Text = "Fecha >="
        '
        'FwiNEntradaD
        '
        Me.FwiNEntradaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaD.Location = New System.Drawing.Point(304, 40)
        Me.FwiNEntradaD.Name = "FwiNEntradaD"
        Me.FwiNEntradaD.Size = New System.Drawing.Size(88, 21)
        Me.FwiNEntradaD.TabIndex = 6
        '
        'lblFwiNEntradaD
        '
        Me.lblFwiNEntradaD.Location = New System.Drawing.Point(216, 40)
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
        Me.lblFwiIDCartillista.Location = New System.Drawing.Point(16, 88)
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
        Me.lblFwiIDProveedorD.Location = New System.Drawing.Point(16, 40)
        Me.lblFwiIDProveedorD.Name = "lblFwiIDProveedorD"
        Me.lblFwiIDProveedorD.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorD.TabIndex = 24
        Me.lblFwiIDProveedorD.Text = "Proveedor >="
        '
        'fwiGradoMedio
        '
        Me.fwiGradoMedio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGradoMedio.Enabled = False
        Me.fwiGradoMedio.Location = New System.Drawing.Point(520, 8)
        Me.fwiGradoMedio.Name = "fwiGradoMedio"
        Me.fwiGradoMedio.Size = New System.Drawing.Size(64, 21)
        Me.fwiGradoMedio.TabIndex = 16
        '
        'lblfwiGradoMedio
        '
        Me.lblfwiGradoMedio.Location = New System.Drawing.Point(448, 8)
        Me.lblfwiGradoMedio.Name = "lblfwiGradoMedio"
        Me.lblfwiGradoMedio.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiGradoMedio.TabIndex = 26
        Me.lblfwiGradoMedio.Text = "Gº Medio"
        '
        'fwiDeclarado
        '
        Me.fwiDeclarado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDeclarado.Enabled = False
        Me.fwiDeclarado.Location = New System.Drawing.Point(672, 8)
        Me.fwiDeclarado.Name = "fwiDeclarado"
        Me.fwiDeclarado.Size = New System.Drawing.Size(64, 21)
        Me.fwiDeclarado.TabIndex = 15
        '
        'lblfwiDeclarado
        '
        Me.lblfwiDeclarado.Location = New System.Drawing.Point(600, 8)
        Me.lblfwiDeclarado.Name = "lblfwiDeclarado"
        Me.lblfwiDeclarado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiDeclarado.TabIndex = 27
        Me.lblfwiDeclarado.Text = "Declarado"
        '
        'fwiEntregado
        '
        Me.fwiEntregado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEntregado.Enabled = False
        Me.fwiEntregado.Location = New System.Drawing.Point(360, 8)
        Me.fwiEntregado.Name = "fwiEntregado"
        Me.fwiEntregado.Size = New System.Drawing.Size(64, 21)
        Me.fwiEntregado.TabIndex = 14
        '
        'lblfwiEntregado
        '
        Me.lblfwiEntregado.Location = New System.Drawing.Point(296, 8)
        Me.lblfwiEntregado.Name = "lblfwiEntregado"
        Me.lblfwiEntregado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiEntregado.TabIndex = 28
        Me.lblfwiEntregado.Text = "Entregado"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblfwiEntregado)
        Me.Panel1.Controls.Add(Me.fwiGradoMedio)
        Me.Panel1.Controls.Add(Me.lblfwiGradoMedio)
        Me.Panel1.Controls.Add(Me.fwiDeclarado)
        Me.Panel1.Controls.Add(Me.lblfwiDeclarado)
        Me.Panel1.Controls.Add(Me.fwiEntregado)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 248)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(736, 32)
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
        Me.fwiVendimia.TabIndex = 0
        Me.fwiVendimia.ValueMember = "Vendimia"
        Me.fwiVendimia.ViewName = "tbBdgVendimia"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 26
        Me.Label1.Text = "Vendimia"
        '
        'lblBodega
        '
        Me.lblBodega.Location = New System.Drawing.Point(216, 88)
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
        Me.FwiIdBodega.Location = New System.Drawing.Point(304, 88)
        Me.FwiIdBodega.Name = "FwiIdBodega"
        Me.FwiIdBodega.SelectedIndex = -1
        Me.FwiIdBodega.SelectedItem = Nothing
        Me.FwiIdBodega.Size = New System.Drawing.Size(88, 21)
        Me.FwiIdBodega.TabIndex = 8
        Me.FwiIdBodega.ValueMember = "IdBodega"
        '
        'LbTipoCartillista
        '
        Me.LbTipoCartillista.Location = New System.Drawing.Point(216, 16)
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
        Me.CmbTipoCartillista.TabIndex = 5
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(400, 19)
        Me.lblExplotacion.Name = "lblExplotacion"
        Me.lblExplotacion.Size = New System.Drawing.Size(72, 13)
        Me.lblExplotacion.TabIndex = 56
        Me.lblExplotacion.Text = "Explotación"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(480, 14)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(80, 23)
        Me.advExplotacionFinca.TabIndex = 10
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(568, 19)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 55
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(632, 16)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(67, 23)
        Me.advZonaFinca.TabIndex = 14
        '
        'lblTipoRecogida
        '
        Me.lblTipoRecogida.Location = New System.Drawing.Point(16, 116)
        Me.lblTipoRecogida.Name = "lblTipoRecogida"
        Me.lblTipoRecogida.Size = New System.Drawing.Size(59, 13)
        Me.lblTipoRecogida.TabIndex = 112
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
        Me.cmbTipoRecogida.Location = New System.Drawing.Point(104, 112)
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
        Me.lblExplotador.Location = New System.Drawing.Point(216, 116)
        Me.lblExplotador.Name = "lblExplotador"
        Me.lblExplotador.Size = New System.Drawing.Size(68, 13)
        Me.lblExplotador.TabIndex = 114
        Me.lblExplotador.Text = "Explotador"
        '
        'advExplotadorFincas
        '
        Me.advExplotadorFincas.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotadorFincas.EntityName = "BdgExplotadorFincas"
        Me.advExplotadorFincas.Location = New System.Drawing.Point(304, 111)
        Me.advExplotadorFincas.Name = "advExplotadorFincas"
        Me.advExplotadorFincas.PrimaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.SecondaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.Size = New System.Drawing.Size(88, 23)
        Me.advExplotadorFincas.TabIndex = 9
        '
        'ChkMultiEmpresa
        '
        Me.ChkMultiEmpresa.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkMultiEmpresa.Location = New System.Drawing.Point(400, 110)
        Me.ChkMultiEmpresa.Name = "ChkMultiEmpresa"
        Me.ChkMultiEmpresa.Size = New System.Drawing.Size(116, 23)
        Me.ChkMultiEmpresa.TabIndex = 14
        Me.ChkMultiEmpresa.Text = "Multi-Empresa"
        '
        'CmbEmpresa
        '
        CmbEmpresa_DesignTimeLayout.LayoutString = resources.GetString("CmbEmpresa_DesignTimeLayout.LayoutString")
        Me.CmbEmpresa.DesignTimeLayout = CmbEmpresa_DesignTimeLayout
        Me.CmbEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.CmbEmpresa.DisplayMember = "DescBaseDatos"
        Me.CmbEmpresa.Location = New System.Drawing.Point(632, 113)
        Me.CmbEmpresa.Name = "CmbEmpresa"
        Me.CmbEmpresa.SelectedIndex = -1
        Me.CmbEmpresa.SelectedItem = Nothing
        Me.CmbEmpresa.Size = New System.Drawing.Size(67, 21)
        Me.CmbEmpresa.TabIndex = 115
        Me.CmbEmpresa.ValueMember = "IDBaseDatos"
        Me.CmbEmpresa.Visible = False
        '
        'LblEmpresa
        '
        Me.LblEmpresa.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblEmpresa.Location = New System.Drawing.Point(568, 115)
        Me.LblEmpresa.Name = "LblEmpresa"
        Me.LblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.LblEmpresa.TabIndex = 116
        Me.LblEmpresa.Text = "Empresa"
        Me.LblEmpresa.Visible = False
        '
        'BdgCIEntradas
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(744, 509)
        Me.EntityName = ""
        Me.KeyField = "IdEntrada, IdCartillista"
        Me.Name = "BdgCIEntradas"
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
        CType(Me.fwiTipoVariedad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiIdBodega, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbEmpresa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
