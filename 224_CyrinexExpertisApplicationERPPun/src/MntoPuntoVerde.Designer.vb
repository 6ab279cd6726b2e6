Partial Class MntoPuntoVerde
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Visual Basic Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents lblFwiArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiTipoArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblfwiFamArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblfwiSubFamArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvFamiliaArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents NtbPuntoVerde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblPuntoVerde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvSubTipoMaterial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoSubMaterial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoMaterial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoMaterial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvComerIndus As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblComerIndus As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoEnvase As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoEnvase As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipoProducto As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipoProducto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbVolumenHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblVolumenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbVolumenDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblVolumenDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents PnlNuevoPuntoVerde As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents NtbNuevoPuntoVerde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblNuevoPuntoVerde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvSubfamiliaArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoPuntoVerde))
        Me.lblFwiArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiTipoArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiFamArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFamiliaArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiSubFamArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvSubfamiliaArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblVolumenDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbVolumenDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblVolumenHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbVolumenHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTipoProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoProducto = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipoEnvase = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoEnvase = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvComerIndus = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblComerIndus = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoMaterial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoMaterial = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvSubTipoMaterial = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipoSubMaterial = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPuntoVerde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPuntoVerde = New Cyrinex.Expertis.Engine.UI.Label
        Me.PnlNuevoPuntoVerde = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NtbNuevoPuntoVerde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblNuevoPuntoVerde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.PnlNuevoPuntoVerde.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.NtbPuntoVerde)
        Me.FilterPanel.Controls.Add(Me.LblPuntoVerde)
        Me.FilterPanel.Controls.Add(Me.AdvSubTipoMaterial)
        Me.FilterPanel.Controls.Add(Me.LblTipoSubMaterial)
        Me.FilterPanel.Controls.Add(Me.AdvTipoMaterial)
        Me.FilterPanel.Controls.Add(Me.LblTipoMaterial)
        Me.FilterPanel.Controls.Add(Me.AdvComerIndus)
        Me.FilterPanel.Controls.Add(Me.LblComerIndus)
        Me.FilterPanel.Controls.Add(Me.AdvTipoEnvase)
        Me.FilterPanel.Controls.Add(Me.LblTipoEnvase)
        Me.FilterPanel.Controls.Add(Me.AdvTipoProducto)
        Me.FilterPanel.Controls.Add(Me.LblTipoProducto)
        Me.FilterPanel.Controls.Add(Me.NtbVolumenHasta)
        Me.FilterPanel.Controls.Add(Me.LblVolumenHasta)
        Me.FilterPanel.Controls.Add(Me.NtbVolumenDesde)
        Me.FilterPanel.Controls.Add(Me.LblVolumenDesde)
        Me.FilterPanel.Controls.Add(Me.lblfwiTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvTipoArticulo)
        Me.FilterPanel.Controls.Add(Me.lblfwiFamArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvFamiliaArticulo)
        Me.FilterPanel.Controls.Add(Me.lblfwiSubFamArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvSubfamiliaArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.lblFwiArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 349)
        Me.FilterPanel.Size = New System.Drawing.Size(678, 140)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.PnlNuevoPuntoVerde)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(678, 349)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.PnlNuevoPuntoVerde, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoProducto", "EcoTipoProducto", "IDTipoProducto", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoProducto", "DescTipoProducto")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoMaterial", "EcoTipoMaterial", "IDTipoMaterial", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoMaterial", "DescTipoMaterial")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoSubMaterial", "EcoTipoSubMaterial", "IDTipoSubMaterial", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoSubMaterial", "DescTipoSubMaterial")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoEnvase", "EcoTipoEnvase", "IDTipoEnvase", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescTipoEnvase", "DescTipoEnvase")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDComerIndus", "EcoComerIndus", "IDComerIndus", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescComerIndus", "DescComerIndus")}))})
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[True]
        DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = DesignTimeLayout
        Me.Grid.EntityName = "Articulo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDArticulo"
        Me.Grid.Location = New System.Drawing.Point(0, 47)
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(678, 302)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = "frmMntoPuntoVerde"
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(316, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(678, 489)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(678, 489)
        '
        'lblFwiArticulo
        '
        Me.lblFwiArticulo.Location = New System.Drawing.Point(16, 24)
        Me.lblFwiArticulo.Name = "lblFwiArticulo"
        Me.lblFwiArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiArticulo.TabIndex = 0
        Me.lblFwiArticulo.Text = "Articulo"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(109, 19)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.PrimaryDataFields = "IDArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvArticulo.TabIndex = 0
        Me.AdvArticulo.ViewName = "tbMaestroArticulo"
        '
        'lblfwiTipoArticulo
        '
        Me.lblfwiTipoArticulo.Location = New System.Drawing.Point(16, 53)
        Me.lblfwiTipoArticulo.Name = "lblfwiTipoArticulo"
        Me.lblfwiTipoArticulo.Size = New System.Drawing.Size(31, 13)
        Me.lblfwiTipoArticulo.TabIndex = 169
        Me.lblfwiTipoArticulo.Tag = "IdRec=4456;"
        Me.lblfwiTipoArticulo.Text = "Tipo"
        '
        'AdvTipoArticulo
        '
        Me.TryDataBinding(Me.AdvTipoArticulo, New System.Windows.Forms.Binding("Text", Me, "IDTipo", True))
        Me.AdvTipoArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoArticulo.EntityName = "TipoArticulo"
        Me.AdvTipoArticulo.Location = New System.Drawing.Point(109, 48)
        Me.AdvTipoArticulo.Name = "AdvTipoArticulo"
        Me.AdvTipoArticulo.PrimaryDataFields = "IDTipo"
        Me.AdvTipoArticulo.SecondaryDataFields = "IDTipo"
        Me.AdvTipoArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvTipoArticulo.TabIndex = 1
        Me.AdvTipoArticulo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblfwiFamArticulo
        '
        Me.lblfwiFamArticulo.Location = New System.Drawing.Point(16, 81)
        Me.lblfwiFamArticulo.Name = "lblfwiFamArticulo"
        Me.lblfwiFamArticulo.Size = New System.Drawing.Size(46, 13)
        Me.lblfwiFamArticulo.TabIndex = 171
        Me.lblfwiFamArticulo.Tag = "IdRec=4454;"
        Me.lblfwiFamArticulo.Text = "Familia"
        '
        'AdvFamiliaArticulo
        '
        Me.TryDataBinding(Me.AdvFamiliaArticulo, New System.Windows.Forms.Binding("Text", Me, "IDFamilia", True))
        Me.AdvFamiliaArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamiliaArticulo.EntityName = "Familia"
        Me.AdvFamiliaArticulo.Location = New System.Drawing.Point(109, 76)
        Me.AdvFamiliaArticulo.Name = "AdvFamiliaArticulo"
        Me.AdvFamiliaArticulo.PrimaryDataFields = "IDFamilia"
        Me.AdvFamiliaArticulo.SecondaryDataFields = "IDFamilia"
        Me.AdvFamiliaArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvFamiliaArticulo.TabIndex = 2
        Me.AdvFamiliaArticulo.ViewName = "tbMaestroFamilia"
        '
        'lblfwiSubFamArticulo
        '
        Me.lblfwiSubFamArticulo.Location = New System.Drawing.Point(16, 110)
        Me.lblfwiSubFamArticulo.Name = "lblfwiSubFamArticulo"
        Me.lblfwiSubFamArticulo.Size = New System.Drawing.Size(67, 13)
        Me.lblfwiSubFamArticulo.TabIndex = 173
        Me.lblfwiSubFamArticulo.Tag = "IdRec=4452;"
        Me.lblfwiSubFamArticulo.Text = "Subfamilia"
        '
        'AdvSubfamiliaArticulo
        '
        Me.AdvSubfamiliaArticulo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescSubfamilia", Me.lblfwiSubFamArticulo)})
        Me.TryDataBinding(Me.AdvSubfamiliaArticulo, New System.Windows.Forms.Binding("Text", Me, "IDSubfamilia", True))
        Me.AdvSubfamiliaArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubfamiliaArticulo.EntityName = "Subfamilia"
        Me.AdvSubfamiliaArticulo.Location = New System.Drawing.Point(109, 105)
        Me.AdvSubfamiliaArticulo.Name = "AdvSubfamiliaArticulo"
        Me.AdvSubfamiliaArticulo.PrimaryDataFields = "IDSubfamilia"
        Me.AdvSubfamiliaArticulo.SecondaryDataFields = "IDSubfamilia"
        Me.AdvSubfamiliaArticulo.Size = New System.Drawing.Size(104, 23)
        Me.AdvSubfamiliaArticulo.TabIndex = 3
        Me.AdvSubfamiliaArticulo.ViewName = "tbMaestroSubfamilia"
        '
        'LblVolumenDesde
        '
        Me.LblVolumenDesde.Location = New System.Drawing.Point(458, 53)
        Me.LblVolumenDesde.Name = "LblVolumenDesde"
        Me.LblVolumenDesde.Size = New System.Drawing.Size(78, 13)
        Me.LblVolumenDesde.TabIndex = 174
        Me.LblVolumenDesde.Text = "Volumen >="
        '
        'NtbVolumenDesde
        '
        Me.NtbVolumenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVolumenDesde.Location = New System.Drawing.Point(562, 49)
        Me.NtbVolumenDesde.Name = "NtbVolumenDesde"
        Me.NtbVolumenDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbVolumenDesde.Size = New System.Drawing.Size(104, 21)
        Me.NtbVolumenDesde.TabIndex = 9
        '
        'LblVolumenHasta
        '
        Me.LblVolumenHasta.Location = New System.Drawing.Point(458, 82)
        Me.LblVolumenHasta.Name = "LblVolumenHasta"
        Me.LblVolumenHasta.Size = New System.Drawing.Size(78, 13)
        Me.LblVolumenHasta.TabIndex = 176
        Me.LblVolumenHasta.Text = "Volumen <="
        '
        'NtbVolumenHasta
        '
        Me.NtbVolumenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVolumenHasta.Location = New System.Drawing.Point(562, 77)
        Me.NtbVolumenHasta.Name = "NtbVolumenHasta"
        Me.NtbVolumenHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbVolumenHasta.Size = New System.Drawing.Size(104, 21)
        Me.NtbVolumenHasta.TabIndex = 10
        '
        'LblTipoProducto
        '
        Me.LblTipoProducto.Location = New System.Drawing.Point(227, 24)
        Me.LblTipoProducto.Name = "LblTipoProducto"
        Me.LblTipoProducto.Size = New System.Drawing.Size(85, 13)
        Me.LblTipoProducto.TabIndex = 178
        Me.LblTipoProducto.Text = "Tipo Producto"
        '
        'AdvTipoProducto
        '
        Me.AdvTipoProducto.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoProducto.EntityName = "EcoTipoProducto"
        Me.AdvTipoProducto.Location = New System.Drawing.Point(342, 19)
        Me.AdvTipoProducto.Name = "AdvTipoProducto"
        Me.AdvTipoProducto.SecondaryDataFields = "IDTipoProducto"
        Me.AdvTipoProducto.Size = New System.Drawing.Size(100, 23)
        Me.AdvTipoProducto.TabIndex = 4
        '
        'AdvTipoEnvase
        '
        Me.AdvTipoEnvase.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoEnvase.EntityName = "EcoTipoEnvase"
        Me.AdvTipoEnvase.Location = New System.Drawing.Point(342, 48)
        Me.AdvTipoEnvase.Name = "AdvTipoEnvase"
        Me.AdvTipoEnvase.SecondaryDataFields = "IDTipoEnvase"
        Me.AdvTipoEnvase.Size = New System.Drawing.Size(100, 23)
        Me.AdvTipoEnvase.TabIndex = 5
        '
        'LblTipoEnvase
        '
        Me.LblTipoEnvase.Location = New System.Drawing.Point(227, 53)
        Me.LblTipoEnvase.Name = "LblTipoEnvase"
        Me.LblTipoEnvase.Size = New System.Drawing.Size(76, 13)
        Me.LblTipoEnvase.TabIndex = 180
        Me.LblTipoEnvase.Text = "Tipo Envase"
        '
        'AdvComerIndus
        '
        Me.AdvComerIndus.DisabledBackColor = System.Drawing.Color.White
        Me.AdvComerIndus.EntityName = "EcoComerIndus"
        Me.AdvComerIndus.Location = New System.Drawing.Point(342, 76)
        Me.AdvComerIndus.Name = "AdvComerIndus"
        Me.AdvComerIndus.SecondaryDataFields = "IDComerIndus"
        Me.AdvComerIndus.Size = New System.Drawing.Size(100, 23)
        Me.AdvComerIndus.TabIndex = 6
        '
        'LblComerIndus
        '
        Me.LblComerIndus.Location = New System.Drawing.Point(227, 81)
        Me.LblComerIndus.Name = "LblComerIndus"
        Me.LblComerIndus.Size = New System.Drawing.Size(91, 13)
        Me.LblComerIndus.TabIndex = 182
        Me.LblComerIndus.Text = "Comer / Indus"
        '
        'AdvTipoMaterial
        '
        Me.AdvTipoMaterial.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoMaterial.EntityName = "EcoTipoMaterial"
        Me.AdvTipoMaterial.Location = New System.Drawing.Point(342, 105)
        Me.AdvTipoMaterial.Name = "AdvTipoMaterial"
        Me.AdvTipoMaterial.SecondaryDataFields = "IDTipoMaterial"
        Me.AdvTipoMaterial.Size = New System.Drawing.Size(100, 23)
        Me.AdvTipoMaterial.TabIndex = 7
        '
        'LblTipoMaterial
        '
        Me.LblTipoMaterial.Location = New System.Drawing.Point(227, 110)
        Me.LblTipoMaterial.Name = "LblTipoMaterial"
        Me.LblTipoMaterial.Size = New System.Drawing.Size(80, 13)
        Me.LblTipoMaterial.TabIndex = 184
        Me.LblTipoMaterial.Text = "Tipo Material"
        '
        'AdvSubTipoMaterial
        '
        Me.AdvSubTipoMaterial.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubTipoMaterial.EntityName = "EcoTipoSubMaterial"
        Me.AdvSubTipoMaterial.Location = New System.Drawing.Point(562, 19)
        Me.AdvSubTipoMaterial.Name = "AdvSubTipoMaterial"
        Me.AdvSubTipoMaterial.SecondaryDataFields = "IDTipoSubMaterial"
        Me.AdvSubTipoMaterial.Size = New System.Drawing.Size(104, 23)
        Me.AdvSubTipoMaterial.TabIndex = 8
        '
        'LblTipoSubMaterial
        '
        Me.LblTipoSubMaterial.Location = New System.Drawing.Point(458, 24)
        Me.LblTipoSubMaterial.Name = "LblTipoSubMaterial"
        Me.LblTipoSubMaterial.Size = New System.Drawing.Size(102, 13)
        Me.LblTipoSubMaterial.TabIndex = 186
        Me.LblTipoSubMaterial.Text = "Tipo SubMaterial"
        '
        'NtbPuntoVerde
        '
        Me.NtbPuntoVerde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPuntoVerde.Location = New System.Drawing.Point(562, 106)
        Me.NtbPuntoVerde.Name = "NtbPuntoVerde"
        Me.NtbPuntoVerde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbPuntoVerde.Size = New System.Drawing.Size(104, 21)
        Me.NtbPuntoVerde.TabIndex = 11
        '
        'LblPuntoVerde
        '
        Me.LblPuntoVerde.Location = New System.Drawing.Point(458, 110)
        Me.LblPuntoVerde.Name = "LblPuntoVerde"
        Me.LblPuntoVerde.Size = New System.Drawing.Size(89, 13)
        Me.LblPuntoVerde.TabIndex = 188
        Me.LblPuntoVerde.Text = "Punto Verde >"
        '
        'PnlNuevoPuntoVerde
        '
        Me.PnlNuevoPuntoVerde.Controls.Add(Me.NtbNuevoPuntoVerde)
        Me.PnlNuevoPuntoVerde.Controls.Add(Me.LblNuevoPuntoVerde)
        Me.PnlNuevoPuntoVerde.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlNuevoPuntoVerde.Location = New System.Drawing.Point(0, 0)
        Me.PnlNuevoPuntoVerde.Name = "PnlNuevoPuntoVerde"
        Me.PnlNuevoPuntoVerde.Size = New System.Drawing.Size(678, 47)
        Me.PnlNuevoPuntoVerde.TabIndex = 1
        '
        'NtbNuevoPuntoVerde
        '
        Me.NtbNuevoPuntoVerde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNuevoPuntoVerde.Location = New System.Drawing.Point(109, 14)
        Me.NtbNuevoPuntoVerde.Name = "NtbNuevoPuntoVerde"
        Me.NtbNuevoPuntoVerde.Size = New System.Drawing.Size(100, 21)
        Me.NtbNuevoPuntoVerde.TabIndex = 1
        '
        'LblNuevoPuntoVerde
        '
        Me.LblNuevoPuntoVerde.Location = New System.Drawing.Point(16, 18)
        Me.LblNuevoPuntoVerde.Name = "LblNuevoPuntoVerde"
        Me.LblNuevoPuntoVerde.Size = New System.Drawing.Size(76, 13)
        Me.LblNuevoPuntoVerde.TabIndex = 0
        Me.LblNuevoPuntoVerde.Text = "Punto Verde"
        '
        'MntoPuntoVerde
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(686, 577)
        Me.EntityName = "Articulo"
        Me.KeyField = "IDArticulo"
        Me.Name = "MntoPuntoVerde"
        Me.ViewName = "frmMntoPuntoVerde"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.PnlNuevoPuntoVerde.ResumeLayout(False)
        Me.PnlNuevoPuntoVerde.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
