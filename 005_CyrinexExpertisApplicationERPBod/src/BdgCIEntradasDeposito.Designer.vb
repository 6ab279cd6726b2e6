<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIEntradasDeposito
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiTipoVariedad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim fwiIDDeposito_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim CmbTipoCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIEntradasDeposito))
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
        Me.lblFwiIDDepositoD = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDDeposito = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LbTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblExplotacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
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
        Me.Panel1.suspendlayout()
        CType(Me.fwiVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fwiIDDeposito, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.advExplotadorFincas)
        Me.FilterPanel.Controls.Add(Me.lblExplotacion)
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.advZonaFinca)
        Me.FilterPanel.Controls.Add(Me.LbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.lblFwiIDDepositoD)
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
        Me.FilterPanel.Controls.Add(Me.CmbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.fwiIDDeposito)
        Me.FilterPanel.Controls.Add(Me.fwiVendimia)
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
        Me.FilterPanel.Location = New System.Drawing.Point(0, 277)
        Me.FilterPanel.Size = New System.Drawing.Size(744, 144)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(744, 277)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "BdgEntradaDeposito"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDEntrada,IDCartillista"
        Me.Grid.Size = New System.Drawing.Size(744, 245)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCIEntradasDeposito"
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
        Me.fwiTipoVariedad.Location = New System.Drawing.Point(492, 90)
        Me.fwiTipoVariedad.Name = "fwiTipoVariedad"
        Me.fwiTipoVariedad.SelectedIndex = -1
        Me.fwiTipoVariedad.SelectedItem = Nothing
        Me.fwiTipoVariedad.Size = New System.Drawing.Size(84, 21)
        Me.fwiTipoVariedad.TabIndex = 13
        '
        'lblfwiTipoVariedad
        '
        Me.lblfwiTipoVariedad.Location = New System.Drawing.Point(400, 90)
        Me.lblfwiTipoVariedad.Name = "lblfwiTipoVariedad"
        Me.lblfwiTipoVariedad.Size = New System.Drawing.Size(85, 13)
        Me.lblfwiTipoVariedad.TabIndex = 7
        Me.lblfwiTipoVariedad.Text = "Tipo Variedad"
        '
        'FwiFechaH
        '
        Me.FwiFechaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaH.Location = New System.Drawing.Point(492, 66)
        Me.FwiFechaH.Name = "FwiFechaH"
        Me.FwiFechaH.Size = New System.Drawing.Size(84, 21)
        Me.FwiFechaH.TabIndex = 12
        '
        'lblFwiFechaH
        '
        Me.lblFwiFechaH.Location = New System.Drawing.Point(400, 66)
        Me.lblFwiFechaH.Name = "lblFwiFechaH"
        Me.lblFwiFechaH.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaH.TabIndex = 10
        Me.lblFwiFechaH.Text = "Fecha <="
        '
        'FwiIDProveedorH
        '
        Me.FwiIDProveedorH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorH.EntityName = "Proveedor"
        Me.FwiIDProveedorH.Location = New System.Drawing.Point(96, 66)
        Me.FwiIDProveedorH.Name = "FwiIDProveedorH"
        Me.FwiIDProveedorH.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorH.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedorH.TabIndex = 2
        Me.FwiIDProveedorH.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIDProveedorH
        '
        Me.lblFwiIDProveedorH.Location = New System.Drawing.Point(8, 66)
        Me.lblFwiIDProveedorH.Name = "lblFwiIDProveedorH"
        Me.lblFwiIDProveedorH.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorH.TabIndex = 11
        Me.lblFwiIDProveedorH.Text = "Proveedor <="
        '
        'FwiNEntradaH
        '
        Me.FwiNEntradaH.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaH.Location = New System.Drawing.Point(300, 66)
        Me.FwiNEntradaH.Name = "FwiNEntradaH"
        Me.FwiNEntradaH.Size = New System.Drawing.Size(80, 21)
        Me.FwiNEntradaH.TabIndex = 7
        '
        'lblFwiNEntradaH
        '
        Me.lblFwiNEntradaH.Location = New System.Drawing.Point(212, 66)
        Me.lblFwiNEntradaH.Name = "lblFwiNEntradaH"
        Me.lblFwiNEntradaH.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaH.TabIndex = 13
        Me.lblFwiNEntradaH.Text = "Entrada <="
        '
        'FwiIDFinca
        '
        Me.FwiIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDFinca.EntityName = "BdgFinca"
        Me.FwiIDFinca.Location = New System.Drawing.Point(662, 66)
        Me.FwiIDFinca.Name = "FwiIDFinca"
        Me.FwiIDFinca.SecondaryDataFields = "CFinca"
        Me.FwiIDFinca.Size = New System.Drawing.Size(72, 23)
        Me.FwiIDFinca.TabIndex = 18
        Me.FwiIDFinca.ViewName = "tbBdgFinca"
        '
        'lblFwiIDFinca
        '
        Me.lblFwiIDFinca.Location = New System.Drawing.Point(580, 66)
        Me.lblFwiIDFinca.Name = "lblFwiIDFinca"
        Me.lblFwiIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFwiIDFinca.TabIndex = 14
        Me.lblFwiIDFinca.Text = "Finca"
        '
        'FwiIDMunicipio
        '
        Me.FwiIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDMunicipio.EntityName = "BdgMunicipio"
        Me.FwiIDMunicipio.Location = New System.Drawing.Point(662, 42)
        Me.FwiIDMunicipio.Name = "FwiIDMunicipio"
        Me.FwiIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.Size = New System.Drawing.Size(72, 23)
        Me.FwiIDMunicipio.TabIndex = 17
        Me.FwiIDMunicipio.ViewName = "tbBdgMunicipio"
        '
        'lblFwiIDMunicipio
        '
        Me.lblFwiIDMunicipio.Location = New System.Drawing.Point(580, 42)
        Me.lblFwiIDMunicipio.Name = "lblFwiIDMunicipio"
        Me.lblFwiIDMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDMunicipio.TabIndex = 16
        Me.lblFwiIDMunicipio.Text = "Municipio"
        '
        'FwiIDVariedad
        '
        Me.FwiIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDVariedad.EntityName = "BdgVariedad"
        Me.FwiIDVariedad.Location = New System.Drawing.Point(662, 90)
        Me.FwiIDVariedad.Name = "FwiIDVariedad"
        Me.FwiIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.Size = New System.Drawing.Size(72, 23)
        Me.FwiIDVariedad.TabIndex = 19
        Me.FwiIDVariedad.ViewName = "tbBdgVariedad"
        '
        'lblFwiIDVariedad
        '
        Me.lblFwiIDVariedad.Location = New System.Drawing.Point(580, 90)
        Me.lblFwiIDVariedad.Name = "lblFwiIDVariedad"
        Me.lblFwiIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDVariedad.TabIndex = 18
        Me.lblFwiIDVariedad.Text = "Variedad"
        '
        'FwiFechaD
        '
        Me.FwiFechaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFechaD.Location = New System.Drawing.Point(492, 42)
        Me.FwiFechaD.Name = "FwiFechaD"
        Me.FwiFechaD.Size = New System.Drawing.Size(84, 21)
        Me.FwiFechaD.TabIndex = 11
        '
        'lblFwiFechaD
        '
        Me.lblFwiFechaD.Location = New System.Drawing.Point(400, 42)
        Me.lblFwiFechaD.Name = "lblFwiFechaD"
        Me.lblFwiFechaD.Size = New System.Drawing.Size(62, 13)
        Me.lblFwiFechaD.TabIndex = 20
        Me.lblFwiFechaD.Text = "Fecha >="
        '
        'FwiNEntradaD
        '
        Me.FwiNEntradaD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntradaD.Location = New System.Drawing.Point(300, 42)
        Me.FwiNEntradaD.Name = "FwiNEntradaD"
        Me.FwiNEntradaD.Size = New System.Drawing.Size(80, 21)
        Me.FwiNEntradaD.TabIndex = 6
        '
        'lblFwiNEntradaD
        '
        Me.lblFwiNEntradaD.Location = New System.Drawing.Point(212, 42)
        Me.lblFwiNEntradaD.Name = "lblFwiNEntradaD"
        Me.lblFwiNEntradaD.Size = New System.Drawing.Size(73, 13)
        Me.lblFwiNEntradaD.TabIndex = 21
        Me.lblFwiNEntradaD.Text = "Entrada >="
        '
        'FwiIDCartillista
        '
        Me.FwiIDCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDCartillista.EntityName = "BdgCartillista"
        Me.FwiIDCartillista.Location = New System.Drawing.Point(96, 90)
        Me.FwiIDCartillista.Name = "FwiIDCartillista"
        Me.FwiIDCartillista.PrimaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.SecondaryDataFields = "IDCartillista"
        Me.FwiIDCartillista.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDCartillista.TabIndex = 3
        Me.FwiIDCartillista.ViewName = "tbBdgCartillista"
        '
        'lblFwiIDCartillista
        '
        Me.lblFwiIDCartillista.Location = New System.Drawing.Point(8, 90)
        Me.lblFwiIDCartillista.Name = "lblFwiIDCartillista"
        Me.lblFwiIDCartillista.Size = New System.Drawing.Size(48, 13)
        Me.lblFwiIDCartillista.TabIndex = 22
        Me.lblFwiIDCartillista.Text = "Cartilla"
        '
        'FwiIDProveedorD
        '
        Me.FwiIDProveedorD.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDProveedorD.EntityName = "Proveedor"
        Me.FwiIDProveedorD.Location = New System.Drawing.Point(96, 42)
        Me.FwiIDProveedorD.Name = "FwiIDProveedorD"
        Me.FwiIDProveedorD.PrimaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.SecondaryDataFields = "IDProveedor"
        Me.FwiIDProveedorD.Size = New System.Drawing.Size(96, 23)
        Me.FwiIDProveedorD.TabIndex = 1
        Me.FwiIDProveedorD.ViewName = "tbMaestroProveedor"
        '
        'lblFwiIDProveedorD
        '
        Me.lblFwiIDProveedorD.Location = New System.Drawing.Point(8, 42)
        Me.lblFwiIDProveedorD.Name = "lblFwiIDProveedorD"
        Me.lblFwiIDProveedorD.Size = New System.Drawing.Size(88, 13)
        Me.lblFwiIDProveedorD.TabIndex = 24
        Me.lblFwiIDProveedorD.Text = "Proveedor >="
        '
        'fwiGradoMedio
        '
        Me.fwiGradoMedio.DisabledBackColor = System.Drawing.Color.White
        Me.fwiGradoMedio.Enabled = False
        Me.fwiGradoMedio.Location = New System.Drawing.Point(480, 8)
        Me.fwiGradoMedio.Name = "fwiGradoMedio"
        Me.fwiGradoMedio.Size = New System.Drawing.Size(68, 21)
        Me.fwiGradoMedio.TabIndex = 15
        '
        'lblfwiGradoMedio
        '
        Me.lblfwiGradoMedio.Location = New System.Drawing.Point(416, 9)
        Me.lblfwiGradoMedio.Name = "lblfwiGradoMedio"
        Me.lblfwiGradoMedio.Size = New System.Drawing.Size(59, 13)
        Me.lblfwiGradoMedio.TabIndex = 26
        Me.lblfwiGradoMedio.Text = "Gº Medio"
        '
        'fwiEntregado
        '
        Me.fwiEntregado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiEntregado.Enabled = False
        Me.fwiEntregado.Location = New System.Drawing.Point(632, 8)
        Me.fwiEntregado.Name = "fwiEntregado"
        Me.fwiEntregado.Size = New System.Drawing.Size(104, 21)
        Me.fwiEntregado.TabIndex = 14
        '
        'lblfwiEntregado
        '
        Me.lblfwiEntregado.Location = New System.Drawing.Point(560, 9)
        Me.lblfwiEntregado.Name = "lblfwiEntregado"
        Me.lblfwiEntregado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiEntregado.TabIndex = 27
        Me.lblfwiEntregado.Text = "Entregado"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.fwiGradoMedio)
        Me.Panel1.Controls.Add(Me.lblfwiGradoMedio)
        Me.Panel1.Controls.Add(Me.fwiEntregado)
        Me.Panel1.Controls.Add(Me.lblfwiEntregado)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 245)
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
        Me.fwiVendimia.Location = New System.Drawing.Point(96, 18)
        Me.fwiVendimia.Name = "fwiVendimia"
        Me.fwiVendimia.SecondaryDataFields = "Vendimia"
        Me.fwiVendimia.SelectedIndex = -1
        Me.fwiVendimia.SelectedItem = Nothing
        Me.fwiVendimia.Size = New System.Drawing.Size(96, 21)
        Me.fwiVendimia.TabIndex = 0
        Me.fwiVendimia.ValueMember = "Vendimia"
        Me.fwiVendimia.ViewName = "tbBdgVendimia"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Vendimia"
        '
        'lblFwiIDDepositoD
        '
        Me.lblFwiIDDepositoD.Location = New System.Drawing.Point(212, 18)
        Me.lblFwiIDDepositoD.Name = "lblFwiIDDepositoD"
        Me.lblFwiIDDepositoD.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDDepositoD.TabIndex = 31
        Me.lblFwiIDDepositoD.Text = "Deposito"
        '
        'fwiIDDeposito
        '
        fwiIDDeposito_DesignTimeLayout.LayoutString = resources.GetString("fwiIDDeposito_DesignTimeLayout.LayoutString")
        Me.fwiIDDeposito.DesignTimeLayout = fwiIDDeposito_DesignTimeLayout
        Me.fwiIDDeposito.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDDeposito.DisplayMember = "IDDeposito"
        Me.fwiIDDeposito.EntityName = "BdgDeposito"
        Me.fwiIDDeposito.Location = New System.Drawing.Point(300, 18)
        Me.fwiIDDeposito.Name = "fwiIDDeposito"
        Me.fwiIDDeposito.SecondaryDataFields = "IDDeposito"
        Me.fwiIDDeposito.SelectedIndex = -1
        Me.fwiIDDeposito.SelectedItem = Nothing
        Me.fwiIDDeposito.Size = New System.Drawing.Size(80, 21)
        Me.fwiIDDeposito.TabIndex = 5
        Me.fwiIDDeposito.ValueMember = "IDDeposito"
        Me.fwiIDDeposito.ViewName = "tbBdgdeposito"
        '
        'LbTipoCartillista
        '
        Me.LbTipoCartillista.Location = New System.Drawing.Point(212, 90)
        Me.LbTipoCartillista.Name = "LbTipoCartillista"
        Me.LbTipoCartillista.Size = New System.Drawing.Size(89, 13)
        Me.LbTipoCartillista.TabIndex = 33
        Me.LbTipoCartillista.Text = "Tipo Cartillista"
        '
        'CmbTipoCartillista
        '
        CmbTipoCartillista_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoCartillista_DesignTimeLayout.LayoutString")
        Me.CmbTipoCartillista.DesignTimeLayout = CmbTipoCartillista_DesignTimeLayout
        Me.CmbTipoCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoCartillista.Location = New System.Drawing.Point(300, 90)
        Me.CmbTipoCartillista.Name = "CmbTipoCartillista"
        Me.CmbTipoCartillista.SelectedIndex = -1
        Me.CmbTipoCartillista.SelectedItem = Nothing
        Me.CmbTipoCartillista.Size = New System.Drawing.Size(80, 21)
        Me.CmbTipoCartillista.TabIndex = 8
        '
        'lblExplotacion
        '
        Me.lblExplotacion.Location = New System.Drawing.Point(400, 21)
        Me.lblExplotacion.Name = "lblExplotacion"
        Me.lblExplotacion.Size = New System.Drawing.Size(72, 13)
        Me.lblExplotacion.TabIndex = 60
        Me.lblExplotacion.Text = "Explotación"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(492, 16)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(84, 23)
        Me.advExplotacionFinca.TabIndex = 10
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(580, 21)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 59
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(662, 18)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(72, 23)
        Me.advZonaFinca.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 120)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 13)
        Me.Label3.TabIndex = 126
        Me.Label3.Text = "Explotador"
        '
        'advExplotadorFincas
        '
        Me.advExplotadorFincas.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotadorFincas.EntityName = "BdgExplotadorFincas"
        Me.advExplotadorFincas.Location = New System.Drawing.Point(96, 115)
        Me.advExplotadorFincas.Name = "advExplotadorFincas"
        Me.advExplotadorFincas.PrimaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.SecondaryDataFields = "IDExplotadorFincas"
        Me.advExplotadorFincas.Size = New System.Drawing.Size(96, 23)
        Me.advExplotadorFincas.TabIndex = 4
        '
        'BdgCIEntradasDeposito
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 509)
        Me.EntityName = "BdgEntradaDeposito"
        Me.KeyField = "IDEntrada,IDCartillista"
        Me.Name = "BdgCIEntradasDeposito"
        Me.ViewName = "frmBdgCIEntradasDeposito"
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
        CType(Me.fwiIDDeposito, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents lblFwiIDDepositoD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiIDDeposito As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents LbTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblExplotacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotadorFincas As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
