<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgMntoArticuloModelo
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridArticulos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgMntoArticuloModelo))
        Dim GridArticuloModelo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxExcluirSilicie_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.pblBottom = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraFilter = New Cyrinex.Expertis.Engine.UI.Frame
        Me.AdvIDRegistroFitosanitario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDRegistroFitosanitario = New Cyrinex.Expertis.Engine.UI.Label
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvClaveDeclaracion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblClaveDeclaracion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDModeloFiltro = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblModeloFiltro = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabMain = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPageArticulos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridArticulos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageArticulosModelo = New Janus.Windows.UI.Tab.UITabPage
        Me.GridArticuloModelo = New Cyrinex.Expertis.Engine.UI.Grid
        Me.cbxExcluirSilicie = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblExcluirSilicie = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pblBottom.SuspendLayout()
        Me.FraFilter.SuspendLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMain.SuspendLayout()
        Me.UiTabPageArticulos.SuspendLayout()
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageArticulosModelo.SuspendLayout()
        CType(Me.GridArticuloModelo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxExcluirSilicie, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(369, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabMain)
        Me.MainPanel.Controls.Add(Me.pblBottom)
        Me.MainPanel.Size = New System.Drawing.Size(779, 518)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(779, 518)
        '
        'pblBottom
        '
        Me.pblBottom.Controls.Add(Me.FraFilter)
        Me.pblBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pblBottom.Location = New System.Drawing.Point(0, 351)
        Me.pblBottom.Name = "pblBottom"
        Me.pblBottom.Size = New System.Drawing.Size(779, 167)
        Me.pblBottom.TabIndex = 4
        '
        'FraFilter
        '
        Me.FraFilter.Controls.Add(Me.cbxExcluirSilicie)
        Me.FraFilter.Controls.Add(Me.lblExcluirSilicie)
        Me.FraFilter.Controls.Add(Me.AdvIDRegistroFitosanitario)
        Me.FraFilter.Controls.Add(Me.lblIDRegistroFitosanitario)
        Me.FraFilter.Controls.Add(Me.advEmpresa)
        Me.FraFilter.Controls.Add(Me.lblEmpresa)
        Me.FraFilter.Controls.Add(Me.advFormato)
        Me.FraFilter.Controls.Add(Me.lblFormato)
        Me.FraFilter.Controls.Add(Me.advCategoria)
        Me.FraFilter.Controls.Add(Me.lblCategoria)
        Me.FraFilter.Controls.Add(Me.advMarca)
        Me.FraFilter.Controls.Add(Me.lblMarca)
        Me.FraFilter.Controls.Add(Me.advColor)
        Me.FraFilter.Controls.Add(Me.lblColor)
        Me.FraFilter.Controls.Add(Me.advAnada)
        Me.FraFilter.Controls.Add(Me.lblAnada)
        Me.FraFilter.Controls.Add(Me.cbxActivo)
        Me.FraFilter.Controls.Add(Me.cbxEstado)
        Me.FraFilter.Controls.Add(Me.lblActivo)
        Me.FraFilter.Controls.Add(Me.lblEstado)
        Me.FraFilter.Controls.Add(Me.lblSubFamilia)
        Me.FraFilter.Controls.Add(Me.lblFamilia)
        Me.FraFilter.Controls.Add(Me.lblTipo)
        Me.FraFilter.Controls.Add(Me.advSubFamilia)
        Me.FraFilter.Controls.Add(Me.AdvFamilia)
        Me.FraFilter.Controls.Add(Me.AdvTipo)
        Me.FraFilter.Controls.Add(Me.AdvIDArticulo)
        Me.FraFilter.Controls.Add(Me.lblArticulo)
        Me.FraFilter.Controls.Add(Me.AdvClaveDeclaracion)
        Me.FraFilter.Controls.Add(Me.lblClaveDeclaracion)
        Me.FraFilter.Controls.Add(Me.AdvIDModeloFiltro)
        Me.FraFilter.Controls.Add(Me.lblModeloFiltro)
        Me.FraFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraFilter.Location = New System.Drawing.Point(0, 0)
        Me.FraFilter.Name = "FraFilter"
        Me.FraFilter.Size = New System.Drawing.Size(779, 167)
        Me.FraFilter.TabIndex = 0
        Me.FraFilter.TabStop = False
        Me.FraFilter.Text = "Criterios de Selección"
        '
        'AdvIDRegistroFitosanitario
        '
        Me.AdvIDRegistroFitosanitario.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDRegistroFitosanitario.EntityName = "BdgRegistroFitosanitario"
        Me.AdvIDRegistroFitosanitario.Location = New System.Drawing.Point(632, 69)
        Me.AdvIDRegistroFitosanitario.Name = "AdvIDRegistroFitosanitario"
        Me.AdvIDRegistroFitosanitario.SecondaryDataFields = "IDRegistroFitosanitario"
        Me.AdvIDRegistroFitosanitario.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDRegistroFitosanitario.TabIndex = 8
        '
        'lblIDRegistroFitosanitario
        '
        Me.lblIDRegistroFitosanitario.Location = New System.Drawing.Point(505, 74)
        Me.lblIDRegistroFitosanitario.Name = "lblIDRegistroFitosanitario"
        Me.lblIDRegistroFitosanitario.Size = New System.Drawing.Size(124, 13)
        Me.lblIDRegistroFitosanitario.TabIndex = 155
        Me.lblIDRegistroFitosanitario.Text = "Nº Reg. Fitosanitario"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(632, 118)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 14
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(505, 123)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 153
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(366, 118)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 13
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(245, 124)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 152
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(111, 118)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 12
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(13, 124)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 151
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(632, 93)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 11
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(505, 98)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 150
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(366, 93)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 10
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(245, 98)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 149
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(111, 93)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 9
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(13, 98)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 148
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(366, 70)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 7
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(111, 70)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.PrimaryDataFields = "IDEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 6
        Me.cbxEstado.ValueMember = "IDEstado"
        Me.cbxEstado.ViewName = "tbMaestroArticuloEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(245, 74)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 147
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(13, 74)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 146
        Me.lblEstado.Text = "Estado"
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(505, 50)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 144
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(245, 50)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 143
        Me.lblFamilia.Text = "Familia"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(13, 52)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 141
        Me.lblTipo.Text = "Tipo"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(632, 45)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advSubFamilia.TabIndex = 5
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(366, 45)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 4
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "tipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(111, 45)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IdTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 3
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(111, 20)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDArticulo.TabIndex = 0
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(13, 25)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 130
        Me.lblArticulo.Text = "Artículo"
        '
        'AdvClaveDeclaracion
        '
        Me.AdvClaveDeclaracion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvClaveDeclaracion.EntityName = "BdgClaveDeclaracion"
        Me.AdvClaveDeclaracion.Location = New System.Drawing.Point(366, 20)
        Me.AdvClaveDeclaracion.Name = "AdvClaveDeclaracion"
        Me.AdvClaveDeclaracion.SecondaryDataFields = "ClaveDeclaracion"
        Me.AdvClaveDeclaracion.Size = New System.Drawing.Size(130, 23)
        Me.AdvClaveDeclaracion.TabIndex = 1
        '
        'lblClaveDeclaracion
        '
        Me.lblClaveDeclaracion.Location = New System.Drawing.Point(245, 25)
        Me.lblClaveDeclaracion.Name = "lblClaveDeclaracion"
        Me.lblClaveDeclaracion.Size = New System.Drawing.Size(111, 13)
        Me.lblClaveDeclaracion.TabIndex = 13
        Me.lblClaveDeclaracion.Text = "Clave Declaración"
        '
        'AdvIDModeloFiltro
        '
        Me.AdvIDModeloFiltro.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDModeloFiltro.EntityName = "BdgModelo"
        Me.AdvIDModeloFiltro.Location = New System.Drawing.Point(632, 20)
        Me.AdvIDModeloFiltro.Name = "AdvIDModeloFiltro"
        Me.AdvIDModeloFiltro.SecondaryDataFields = "IDModelo"
        Me.AdvIDModeloFiltro.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDModeloFiltro.TabIndex = 2
        '
        'lblModeloFiltro
        '
        Me.lblModeloFiltro.Location = New System.Drawing.Point(505, 25)
        Me.lblModeloFiltro.Name = "lblModeloFiltro"
        Me.lblModeloFiltro.Size = New System.Drawing.Size(47, 13)
        Me.lblModeloFiltro.TabIndex = 11
        Me.lblModeloFiltro.Text = "Modelo"
        '
        'TabMain
        '
        Me.TabMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabMain.Location = New System.Drawing.Point(0, 0)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.Size = New System.Drawing.Size(779, 351)
        Me.TabMain.TabIndex = 5
        Me.TabMain.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageArticulos, Me.UiTabPageArticulosModelo})
        Me.TabMain.UseThemes = True
        '
        'UiTabPageArticulos
        '
        Me.UiTabPageArticulos.Controls.Add(Me.GridArticulos)
        Me.UiTabPageArticulos.Key = "Articulos"
        Me.UiTabPageArticulos.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageArticulos.Name = "UiTabPageArticulos"
        Me.UiTabPageArticulos.Size = New System.Drawing.Size(777, 329)
        Me.UiTabPageArticulos.TabStop = True
        Me.UiTabPageArticulos.Text = "Artículos"
        '
        'GridArticulos
        '
        Me.GridArticulos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("ClaveDeclaracion", "BdgClaveDeclaracion", "ClaveDeclaracion", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClaveDeclaracion", "DescClaveDeclaracion")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRegistroFitosanitario", "BdgRegistroFitosanitario", "IDRegistroFitosanitario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDColorVino", "BdgColorVino", "IDColorVino", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescColorVino", "DescColorVino")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPartidaEstadistica", "PartidaEstadistica", "IDPartidaEstadistica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescPartidaEstadistica", "DescPartidaEstadistica")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormato", "BdgFormato", "IDFormato", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFormato", "DescFormato")}))})
        Me.GridArticulos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridArticulos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridArticulos_DesignTimeLayout.LayoutString = resources.GetString("GridArticulos_DesignTimeLayout.LayoutString")
        Me.GridArticulos.DesignTimeLayout = GridArticulos_DesignTimeLayout
        Me.GridArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArticulos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridArticulos.EntityName = "Articulo"
        Me.GridArticulos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridArticulos.KeyField = "IDArticulo"
        Me.GridArticulos.Location = New System.Drawing.Point(0, 0)
        Me.GridArticulos.Name = "GridArticulos"
        Me.GridArticulos.PrimaryDataFields = "IDArticulo"
        Me.GridArticulos.SecondaryDataFields = "IDArticulo"
        Me.GridArticulos.Size = New System.Drawing.Size(777, 329)
        Me.GridArticulos.TabIndex = 0
        Me.GridArticulos.UseCheck = True
        Me.GridArticulos.ViewName = "vBdgfrmMntoAddArticuloModelo"
        '
        'UiTabPageArticulosModelo
        '
        Me.UiTabPageArticulosModelo.Controls.Add(Me.GridArticuloModelo)
        Me.UiTabPageArticulosModelo.Key = "ArticulosModelo"
        Me.UiTabPageArticulosModelo.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageArticulosModelo.Name = "UiTabPageArticulosModelo"
        Me.UiTabPageArticulosModelo.Size = New System.Drawing.Size(777, 343)
        Me.UiTabPageArticulosModelo.TabStop = True
        Me.UiTabPageArticulosModelo.Text = "Artículos Modelo"
        '
        'GridArticuloModelo
        '
        Me.GridArticuloModelo.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridArticuloModelo.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.GridArticuloModelo.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridArticuloModelo_DesignTimeLayout.LayoutString = resources.GetString("GridArticuloModelo_DesignTimeLayout.LayoutString")
        Me.GridArticuloModelo.DesignTimeLayout = GridArticuloModelo_DesignTimeLayout
        Me.GridArticuloModelo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridArticuloModelo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridArticuloModelo.EntityName = "BdgArticuloModelo"
        Me.GridArticuloModelo.KeyField = "IDModeloArticulo"
        Me.GridArticuloModelo.Location = New System.Drawing.Point(0, 0)
        Me.GridArticuloModelo.Name = "GridArticuloModelo"
        Me.GridArticuloModelo.PrimaryDataFields = "IDModeloArticulo"
        Me.GridArticuloModelo.SecondaryDataFields = "IDModeloArticulo"
        Me.GridArticuloModelo.Size = New System.Drawing.Size(777, 343)
        Me.GridArticuloModelo.TabIndex = 1
        Me.GridArticuloModelo.UseCheck = True
        Me.GridArticuloModelo.ViewName = "vBdgfrmMntoEditArticuloModelo"
        '
        'cbxExcluirSilicie
        '
        cbxExcluirSilicie_DesignTimeLayout.LayoutString = resources.GetString("cbxExcluirSilicie_DesignTimeLayout.LayoutString")
        Me.cbxExcluirSilicie.DesignTimeLayout = cbxExcluirSilicie_DesignTimeLayout
        Me.cbxExcluirSilicie.DisabledBackColor = System.Drawing.Color.White
        Me.cbxExcluirSilicie.Location = New System.Drawing.Point(111, 143)
        Me.cbxExcluirSilicie.Name = "cbxExcluirSilicie"
        Me.cbxExcluirSilicie.SelectedIndex = -1
        Me.cbxExcluirSilicie.SelectedItem = Nothing
        Me.cbxExcluirSilicie.Size = New System.Drawing.Size(130, 21)
        Me.cbxExcluirSilicie.TabIndex = 15
        '
        'lblExcluirSilicie
        '
        Me.lblExcluirSilicie.Location = New System.Drawing.Point(13, 147)
        Me.lblExcluirSilicie.Name = "lblExcluirSilicie"
        Me.lblExcluirSilicie.Size = New System.Drawing.Size(94, 13)
        Me.lblExcluirSilicie.TabIndex = 157
        Me.lblExcluirSilicie.Text = "Excluir SILICIE"
        '
        'BdgMntoArticuloModelo
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 606)
        Me.Name = "BdgMntoArticuloModelo"
        Me.Text = "BdgMntoArticuloModelo"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pblBottom.ResumeLayout(False)
        Me.FraFilter.ResumeLayout(False)
        Me.FraFilter.PerformLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMain.ResumeLayout(False)
        Me.UiTabPageArticulos.ResumeLayout(False)
        CType(Me.GridArticulos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageArticulosModelo.ResumeLayout(False)
        CType(Me.GridArticuloModelo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxExcluirSilicie, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabMain As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents UiTabPageArticulos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents UiTabPageArticulosModelo As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pblBottom As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraFilter As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents GridArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridArticuloModelo As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents AdvIDModeloFiltro As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblModeloFiltro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvClaveDeclaracion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblClaveDeclaracion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advFormato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advMarca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMarca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advColor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblColor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAnada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAnada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxActivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDRegistroFitosanitario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDRegistroFitosanitario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cbxExcluirSilicie As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblExcluirSilicie As Cyrinex.Expertis.Engine.UI.Label
End Class
