<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCICartillistaFinca
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents AdvIdProveedorD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdProveedorH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdCartillistaD As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdMunicipio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIdVariedad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIdProveedorD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIdProveedorH As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblIdCartillistaD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdFinca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdMunicipio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIdVariedad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiAnio As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiPoligono As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiParcela As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblAnio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPoligono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblParcela As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdCartillistaH As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LbTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbIDTipoViñedo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbIDSuelo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cmbIDMarco As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblIDMarco As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDRiesgo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSuelo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDTipoViñedo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPortaInjerto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advExplotacionFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advZonaFinca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cmbIDRiego As Cyrinex.Expertis.Engine.UI.ComboBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbIDTipoViñedo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCICartillistaFinca))
        Dim cmbIDSuelo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbIDRiego_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbIDMarco_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.AdvIdProveedorD = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIdProveedorH = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIdFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIdCartillistaH = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIdCartillistaD = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIdMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIdVariedad = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIdFinca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIdMunicipio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIdVariedad = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIdProveedorD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIdProveedorH = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblIdCartillistaD = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiAnio = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiPoligono = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FwiParcela = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblAnio = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblPoligono = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblParcela = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LbTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cmbIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cmbIDSuelo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cmbIDRiego = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cmbIDMarco = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblIDMarco = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDRiesgo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDSuelo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblIDTipoViñedo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPortaInjerto = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advExplotacionFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advZonaFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDTipoViñedo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDSuelo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDRiego, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDMarco, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.advExplotacionFinca)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.advZonaFinca)
        Me.FilterPanel.Controls.Add(Me.txtPortaInjerto)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.cmbIDTipoViñedo)
        Me.FilterPanel.Controls.Add(Me.cmbIDSuelo)
        Me.FilterPanel.Controls.Add(Me.cmbIDRiego)
        Me.FilterPanel.Controls.Add(Me.cmbIDMarco)
        Me.FilterPanel.Controls.Add(Me.lblIDMarco)
        Me.FilterPanel.Controls.Add(Me.lblIDRiesgo)
        Me.FilterPanel.Controls.Add(Me.lblIDSuelo)
        Me.FilterPanel.Controls.Add(Me.lblIDTipoViñedo)
        Me.FilterPanel.Controls.Add(Me.LbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.CmbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.lblParcela)
        Me.FilterPanel.Controls.Add(Me.lblPoligono)
        Me.FilterPanel.Controls.Add(Me.lblAnio)
        Me.FilterPanel.Controls.Add(Me.FwiParcela)
        Me.FilterPanel.Controls.Add(Me.FwiPoligono)
        Me.FilterPanel.Controls.Add(Me.FwiAnio)
        Me.FilterPanel.Controls.Add(Me.Label7)
        Me.FilterPanel.Controls.Add(Me.LblIdCartillistaD)
        Me.FilterPanel.Controls.Add(Me.LblIdProveedorH)
        Me.FilterPanel.Controls.Add(Me.lblIdProveedorD)
        Me.FilterPanel.Controls.Add(Me.lblIdVariedad)
        Me.FilterPanel.Controls.Add(Me.lblIdMunicipio)
        Me.FilterPanel.Controls.Add(Me.lblIdFinca)
        Me.FilterPanel.Controls.Add(Me.AdvIdVariedad)
        Me.FilterPanel.Controls.Add(Me.AdvIdMunicipio)
        Me.FilterPanel.Controls.Add(Me.AdvIdCartillistaH)
        Me.FilterPanel.Controls.Add(Me.AdvIdCartillistaD)
        Me.FilterPanel.Controls.Add(Me.AdvIdFinca)
        Me.FilterPanel.Controls.Add(Me.AdvIdProveedorH)
        Me.FilterPanel.Controls.Add(Me.AdvIdProveedorD)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 197)
        Me.FilterPanel.Size = New System.Drawing.Size(800, 163)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(800, 197)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgCartillistaFinca"
        Me.Grid.Size = New System.Drawing.Size(800, 197)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmBdgCICartillistaFinca"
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
        Me.MainPanel.Size = New System.Drawing.Size(800, 360)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(800, 360)
        '
        'AdvIdProveedorD
        '
        Me.AdvIdProveedorD.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdProveedorD.EntityName = "Bdgcartillista"
        Me.AdvIdProveedorD.Location = New System.Drawing.Point(96, 24)
        Me.AdvIdProveedorD.Name = "AdvIdProveedorD"
        Me.AdvIdProveedorD.PrimaryDataFields = "IdProveedor"
        Me.AdvIdProveedorD.SecondaryDataFields = "IdProveedor"
        Me.AdvIdProveedorD.Size = New System.Drawing.Size(75, 23)
        Me.AdvIdProveedorD.TabIndex = 0
        '
        'AdvIdProveedorH
        '
        Me.AdvIdProveedorH.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdProveedorH.EntityName = "Bdgcartillista"
        Me.AdvIdProveedorH.Location = New System.Drawing.Point(96, 48)
        Me.AdvIdProveedorH.Name = "AdvIdProveedorH"
        Me.AdvIdProveedorH.PrimaryDataFields = "IdProveedor"
        Me.AdvIdProveedorH.SecondaryDataFields = "IdProveedor"
        Me.AdvIdProveedorH.Size = New System.Drawing.Size(75, 23)
        Me.AdvIdProveedorH.TabIndex = 1
        '
        'AdvIdFinca
        '
        Me.AdvIdFinca.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdFinca.DisplayField = "CFinca"
        Me.AdvIdFinca.EntityName = "BdgFinca"
        Me.AdvIdFinca.Location = New System.Drawing.Point(304, 24)
        Me.AdvIdFinca.Name = "AdvIdFinca"
        Me.AdvIdFinca.SecondaryDataFields = "IdFinca"
        Me.AdvIdFinca.Size = New System.Drawing.Size(75, 23)
        Me.AdvIdFinca.TabIndex = 5
        '
        'AdvIdCartillistaH
        '
        Me.AdvIdCartillistaH.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdCartillistaH.EntityName = "Bdgcartillista"
        Me.AdvIdCartillistaH.Location = New System.Drawing.Point(96, 97)
        Me.AdvIdCartillistaH.Name = "AdvIdCartillistaH"
        Me.AdvIdCartillistaH.PrimaryDataFields = "IdCartillista"
        Me.AdvIdCartillistaH.SecondaryDataFields = "IdCartillista"
        Me.AdvIdCartillistaH.Size = New System.Drawing.Size(75, 23)
        Me.AdvIdCartillistaH.TabIndex = 3
        '
        'AdvIdCartillistaD
        '
        Me.AdvIdCartillistaD.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdCartillistaD.EntityName = "Bdgcartillista"
        Me.AdvIdCartillistaD.Location = New System.Drawing.Point(96, 72)
        Me.AdvIdCartillistaD.Name = "AdvIdCartillistaD"
        Me.AdvIdCartillistaD.PrimaryDataFields = "IdCartillista"
        Me.AdvIdCartillistaD.SecondaryDataFields = "IdCartillista"
        Me.AdvIdCartillistaD.Size = New System.Drawing.Size(75, 23)
        Me.AdvIdCartillistaD.TabIndex = 2
        '
        'AdvIdMunicipio
        '
        Me.AdvIdMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdMunicipio.EntityName = "BdgMunicipio"
        Me.AdvIdMunicipio.Location = New System.Drawing.Point(304, 48)
        Me.AdvIdMunicipio.Name = "AdvIdMunicipio"
        Me.AdvIdMunicipio.PrimaryDataFields = "IdMunicipio"
        Me.AdvIdMunicipio.SecondaryDataFields = "IdMunicipio"
        Me.AdvIdMunicipio.Size = New System.Drawing.Size(75, 23)
        Me.AdvIdMunicipio.TabIndex = 6
        '
        'AdvIdVariedad
        '
        Me.AdvIdVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariedad.EntityName = "Bdgvariedad"
        Me.AdvIdVariedad.Location = New System.Drawing.Point(304, 72)
        Me.AdvIdVariedad.Name = "AdvIdVariedad"
        Me.AdvIdVariedad.PrimaryDataFields = "IdVariedad"
        Me.AdvIdVariedad.SecondaryDataFields = "IdVariedad"
        Me.AdvIdVariedad.Size = New System.Drawing.Size(75, 23)
        Me.AdvIdVariedad.TabIndex = 7
        '
        'lblIdFinca
        '
        Me.lblIdFinca.Location = New System.Drawing.Point(208, 29)
        Me.lblIdFinca.Name = "lblIdFinca"
        Me.lblIdFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblIdFinca.TabIndex = 7
        Me.lblIdFinca.Text = "Finca"
        '
        'lblIdMunicipio
        '
        Me.lblIdMunicipio.Location = New System.Drawing.Point(208, 53)
        Me.lblIdMunicipio.Name = "lblIdMunicipio"
        Me.lblIdMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblIdMunicipio.TabIndex = 8
        Me.lblIdMunicipio.Text = "Municipio"
        '
        'lblIdVariedad
        '
        Me.lblIdVariedad.Location = New System.Drawing.Point(208, 77)
        Me.lblIdVariedad.Name = "lblIdVariedad"
        Me.lblIdVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblIdVariedad.TabIndex = 9
        Me.lblIdVariedad.Text = "Variedad"
        '
        'lblIdProveedorD
        '
        Me.lblIdProveedorD.Location = New System.Drawing.Point(8, 29)
        Me.lblIdProveedorD.Name = "lblIdProveedorD"
        Me.lblIdProveedorD.Size = New System.Drawing.Size(79, 13)
        Me.lblIdProveedorD.TabIndex = 10
        Me.lblIdProveedorD.Text = "Proveedor D"
        '
        'LblIdProveedorH
        '
        Me.LblIdProveedorH.Location = New System.Drawing.Point(8, 53)
        Me.LblIdProveedorH.Name = "LblIdProveedorH"
        Me.LblIdProveedorH.Size = New System.Drawing.Size(78, 13)
        Me.LblIdProveedorH.TabIndex = 11
        Me.LblIdProveedorH.Text = "Proveedor H"
        '
        'LblIdCartillistaD
        '
        Me.LblIdCartillistaD.Location = New System.Drawing.Point(8, 77)
        Me.LblIdCartillistaD.Name = "LblIdCartillistaD"
        Me.LblIdCartillistaD.Size = New System.Drawing.Size(74, 13)
        Me.LblIdCartillistaD.TabIndex = 12
        Me.LblIdCartillistaD.Text = "Cartillista D"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 102)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Cartillista H"
        '
        'FwiAnio
        '
        Me.FwiAnio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiAnio.Location = New System.Drawing.Point(680, 25)
        Me.FwiAnio.Name = "FwiAnio"
        Me.FwiAnio.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.FwiAnio.Size = New System.Drawing.Size(64, 21)
        Me.FwiAnio.TabIndex = 15
        '
        'FwiPoligono
        '
        Me.FwiPoligono.DisabledBackColor = System.Drawing.Color.White
        Me.FwiPoligono.Location = New System.Drawing.Point(680, 49)
        Me.FwiPoligono.Name = "FwiPoligono"
        Me.FwiPoligono.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.FwiPoligono.Size = New System.Drawing.Size(64, 21)
        Me.FwiPoligono.TabIndex = 16
        '
        'FwiParcela
        '
        Me.FwiParcela.DisabledBackColor = System.Drawing.Color.White
        Me.FwiParcela.Location = New System.Drawing.Point(680, 73)
        Me.FwiParcela.Name = "FwiParcela"
        Me.FwiParcela.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.FwiParcela.Size = New System.Drawing.Size(64, 21)
        Me.FwiParcela.TabIndex = 17
        '
        'lblAnio
        '
        Me.lblAnio.Location = New System.Drawing.Point(600, 29)
        Me.lblAnio.Name = "lblAnio"
        Me.lblAnio.Size = New System.Drawing.Size(29, 13)
        Me.lblAnio.TabIndex = 17
        Me.lblAnio.Text = "Año"
        '
        'lblPoligono
        '
        Me.lblPoligono.Location = New System.Drawing.Point(600, 53)
        Me.lblPoligono.Name = "lblPoligono"
        Me.lblPoligono.Size = New System.Drawing.Size(55, 13)
        Me.lblPoligono.TabIndex = 18
        Me.lblPoligono.Text = "Polígono"
        '
        'lblParcela
        '
        Me.lblParcela.Location = New System.Drawing.Point(600, 77)
        Me.lblParcela.Name = "lblParcela"
        Me.lblParcela.Size = New System.Drawing.Size(49, 13)
        Me.lblParcela.TabIndex = 19
        Me.lblParcela.Text = "Parcela"
        '
        'LbTipoCartillista
        '
        Me.LbTipoCartillista.Location = New System.Drawing.Point(208, 102)
        Me.LbTipoCartillista.Name = "LbTipoCartillista"
        Me.LbTipoCartillista.Size = New System.Drawing.Size(89, 13)
        Me.LbTipoCartillista.TabIndex = 21
        Me.LbTipoCartillista.Text = "Tipo Cartillista"
        '
        'CmbTipoCartillista
        '
        CmbTipoCartillista_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoCartillista_DesignTimeLayout.LayoutString")
        Me.CmbTipoCartillista.DesignTimeLayout = CmbTipoCartillista_DesignTimeLayout
        Me.CmbTipoCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoCartillista.Location = New System.Drawing.Point(304, 98)
        Me.CmbTipoCartillista.Name = "CmbTipoCartillista"
        Me.CmbTipoCartillista.SelectedIndex = -1
        Me.CmbTipoCartillista.SelectedItem = Nothing
        Me.CmbTipoCartillista.Size = New System.Drawing.Size(96, 21)
        Me.CmbTipoCartillista.TabIndex = 8
        '
        'cmbIDTipoViñedo
        '
        Me.TryDataBinding(Me.cmbIDTipoViñedo, New System.Windows.Forms.Binding("Value", Me, "IDTipoViñedo", True))
        cmbIDTipoViñedo_DesignTimeLayout.LayoutString = resources.GetString("cmbIDTipoViñedo_DesignTimeLayout.LayoutString")
        Me.cmbIDTipoViñedo.DesignTimeLayout = cmbIDTipoViñedo_DesignTimeLayout
        Me.cmbIDTipoViñedo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDTipoViñedo.EntityName = "BdgTipoVinedo"
        Me.cmbIDTipoViñedo.Location = New System.Drawing.Point(504, 98)
        Me.cmbIDTipoViñedo.Name = "cmbIDTipoViñedo"
        Me.cmbIDTipoViñedo.SelectedIndex = -1
        Me.cmbIDTipoViñedo.SelectedItem = Nothing
        Me.cmbIDTipoViñedo.Size = New System.Drawing.Size(72, 21)
        Me.cmbIDTipoViñedo.TabIndex = 14
        '
        'cmbIDSuelo
        '
        Me.TryDataBinding(Me.cmbIDSuelo, New System.Windows.Forms.Binding("Value", Me, "IDSuelo", True))
        cmbIDSuelo_DesignTimeLayout.LayoutString = resources.GetString("cmbIDSuelo_DesignTimeLayout.LayoutString")
        Me.cmbIDSuelo.DesignTimeLayout = cmbIDSuelo_DesignTimeLayout
        Me.cmbIDSuelo.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDSuelo.EntityName = "BdgSuelo"
        Me.cmbIDSuelo.Location = New System.Drawing.Point(504, 73)
        Me.cmbIDSuelo.Name = "cmbIDSuelo"
        Me.cmbIDSuelo.SelectedIndex = -1
        Me.cmbIDSuelo.SelectedItem = Nothing
        Me.cmbIDSuelo.Size = New System.Drawing.Size(72, 21)
        Me.cmbIDSuelo.TabIndex = 12
        '
        'cmbIDRiego
        '
        Me.TryDataBinding(Me.cmbIDRiego, New System.Windows.Forms.Binding("Value", Me, "IDRiesgo", True))
        cmbIDRiego_DesignTimeLayout.LayoutString = resources.GetString("cmbIDRiego_DesignTimeLayout.LayoutString")
        Me.cmbIDRiego.DesignTimeLayout = cmbIDRiego_DesignTimeLayout
        Me.cmbIDRiego.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDRiego.EntityName = "BdgRiego"
        Me.cmbIDRiego.Location = New System.Drawing.Point(504, 49)
        Me.cmbIDRiego.Name = "cmbIDRiego"
        Me.cmbIDRiego.SelectedIndex = -1
        Me.cmbIDRiego.SelectedItem = Nothing
        Me.cmbIDRiego.Size = New System.Drawing.Size(72, 21)
        Me.cmbIDRiego.TabIndex = 11
        '
        'cmbIDMarco
        '
        Me.TryDataBinding(Me.cmbIDMarco, New System.Windows.Forms.Binding("Value", Me, "IDMarco", True))
        cmbIDMarco_DesignTimeLayout.LayoutString = resources.GetString("cmbIDMarco_DesignTimeLayout.LayoutString")
        Me.cmbIDMarco.DesignTimeLayout = cmbIDMarco_DesignTimeLayout
        Me.cmbIDMarco.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDMarco.EntityName = "BdgMarco"
        Me.cmbIDMarco.Location = New System.Drawing.Point(504, 25)
        Me.cmbIDMarco.Name = "cmbIDMarco"
        Me.cmbIDMarco.SelectedIndex = -1
        Me.cmbIDMarco.SelectedItem = Nothing
        Me.cmbIDMarco.Size = New System.Drawing.Size(72, 21)
        Me.cmbIDMarco.TabIndex = 10
        '
        'lblIDMarco
        '
        Me.lblIDMarco.Location = New System.Drawing.Point(424, 29)
        Me.lblIDMarco.Name = "lblIDMarco"
        Me.lblIDMarco.Size = New System.Drawing.Size(41, 13)
        Me.lblIDMarco.TabIndex = 45
        Me.lblIDMarco.Text = "Marco"
        '
        'lblIDRiesgo
        '
        Me.lblIDRiesgo.Location = New System.Drawing.Point(424, 53)
        Me.lblIDRiesgo.Name = "lblIDRiesgo"
        Me.lblIDRiesgo.Size = New System.Drawing.Size(39, 13)
        Me.lblIDRiesgo.TabIndex = 47
        Me.lblIDRiesgo.Text = "Riego"
        '
        'lblIDSuelo
        '
        Me.lblIDSuelo.Location = New System.Drawing.Point(424, 77)
        Me.lblIDSuelo.Name = "lblIDSuelo"
        Me.lblIDSuelo.Size = New System.Drawing.Size(39, 13)
        Me.lblIDSuelo.TabIndex = 49
        Me.lblIDSuelo.Text = "Suelo"
        '
        'lblIDTipoViñedo
        '
        Me.lblIDTipoViñedo.Location = New System.Drawing.Point(424, 102)
        Me.lblIDTipoViñedo.Name = "lblIDTipoViñedo"
        Me.lblIDTipoViñedo.Size = New System.Drawing.Size(74, 13)
        Me.lblIDTipoViñedo.TabIndex = 51
        Me.lblIDTipoViñedo.Text = "Tipo Viñedo"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(600, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Porta Injerto"
        '
        'txtPortaInjerto
        '
        Me.TryDataBinding(Me.txtPortaInjerto, New System.Windows.Forms.Binding("Text", Me, "PortaInjerto", True))
        Me.txtPortaInjerto.DisabledBackColor = System.Drawing.Color.White
        Me.txtPortaInjerto.Location = New System.Drawing.Point(680, 98)
        Me.txtPortaInjerto.Name = "txtPortaInjerto"
        Me.txtPortaInjerto.Size = New System.Drawing.Size(112, 21)
        Me.txtPortaInjerto.TabIndex = 18
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 126)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 58
        Me.Label2.Text = "Explotación"
        '
        'advExplotacionFinca
        '
        Me.advExplotacionFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advExplotacionFinca.EntityName = "BdgExplotacionFinca"
        Me.advExplotacionFinca.Location = New System.Drawing.Point(96, 121)
        Me.advExplotacionFinca.Name = "advExplotacionFinca"
        Me.advExplotacionFinca.PrimaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.SecondaryDataFields = "IDExplotacionFinca"
        Me.advExplotacionFinca.Size = New System.Drawing.Size(75, 23)
        Me.advExplotacionFinca.TabIndex = 4
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(208, 126)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 57
        Me.lblZona.Text = "Zona"
        '
        'advZonaFinca
        '
        Me.advZonaFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advZonaFinca.EntityName = "BdgZonaFinca"
        Me.advZonaFinca.Location = New System.Drawing.Point(304, 121)
        Me.advZonaFinca.Name = "advZonaFinca"
        Me.advZonaFinca.PrimaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.SecondaryDataFields = "IDZonaFinca"
        Me.advZonaFinca.Size = New System.Drawing.Size(75, 23)
        Me.advZonaFinca.TabIndex = 9
        '
        'BdgCICartillistaFinca
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(808, 448)
        Me.EntityName = "BdgCartillistaFinca"
        Me.Name = "BdgCICartillistaFinca"
        Me.ViewName = "frmBdgCICartillistaFinca"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDTipoViñedo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDSuelo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDRiego, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDMarco, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
