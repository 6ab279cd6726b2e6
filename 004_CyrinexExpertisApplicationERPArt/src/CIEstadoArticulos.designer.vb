<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIEstadoArticulos
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cmbEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIEstadoArticulos))
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.UlblEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.advTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEstadofil = New Cyrinex.Expertis.Engine.UI.Label
        Me.advEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbStockDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblStockDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbStockHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblStockHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.NtbStockDesde)
        Me.FilterPanel.Controls.Add(Me.LblStockDesde)
        Me.FilterPanel.Controls.Add(Me.NtbStockHasta)
        Me.FilterPanel.Controls.Add(Me.LblStockHasta)
        Me.FilterPanel.Controls.Add(Me.cbxActivo)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.advEmpresa)
        Me.FilterPanel.Controls.Add(Me.lblEmpresa)
        Me.FilterPanel.Controls.Add(Me.advFormato)
        Me.FilterPanel.Controls.Add(Me.lblFormato)
        Me.FilterPanel.Controls.Add(Me.advCategoria)
        Me.FilterPanel.Controls.Add(Me.lblCategoria)
        Me.FilterPanel.Controls.Add(Me.advMarca)
        Me.FilterPanel.Controls.Add(Me.lblMarca)
        Me.FilterPanel.Controls.Add(Me.advColor)
        Me.FilterPanel.Controls.Add(Me.lblColor)
        Me.FilterPanel.Controls.Add(Me.advAnada)
        Me.FilterPanel.Controls.Add(Me.lblAnada)
        Me.FilterPanel.Controls.Add(Me.advEstado)
        Me.FilterPanel.Controls.Add(Me.lblEstadofil)
        Me.FilterPanel.Controls.Add(Me.advSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.advFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.advTipo)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.advArticulo)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 333)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 129)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.Panel1)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 333)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Panel1, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "Articulo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDArticulo"
        Me.Grid.Location = New System.Drawing.Point(0, 48)
        Me.Grid.Size = New System.Drawing.Size(699, 285)
        Me.Grid.UseCheck = True
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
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
        Me.MainPanel.Size = New System.Drawing.Size(699, 462)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 462)
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UlblEstado)
        Me.Panel1.Controls.Add(Me.lblEstado)
        Me.Panel1.Controls.Add(Me.cmbEstado)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(699, 48)
        Me.Panel1.TabIndex = 1
        '
        'UlblEstado
        '
        Me.TryDataBinding(Me.UlblEstado, New System.Windows.Forms.Binding("Text", Me.cmbEstado, "DescEstado", True))
        Me.UlblEstado.Location = New System.Drawing.Point(245, 16)
        Me.UlblEstado.MinimumSize = New System.Drawing.Size(200, 0)
        Me.UlblEstado.Name = "UlblEstado"
        Me.UlblEstado.Size = New System.Drawing.Size(373, 21)
        Me.UlblEstado.TabIndex = 2
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(27, 20)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(85, 13)
        Me.lblEstado.TabIndex = 1
        Me.lblEstado.Text = "Nuevo Estado"
        '
        'cmbEstado
        '
        cmbEstado_DesignTimeLayout.LayoutString = resources.GetString("cmbEstado_DesignTimeLayout.LayoutString")
        Me.cmbEstado.DesignTimeLayout = cmbEstado_DesignTimeLayout
        Me.cmbEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cmbEstado.EntityName = "ArticuloEstado"
        Me.cmbEstado.Location = New System.Drawing.Point(119, 16)
        Me.cmbEstado.Name = "cmbEstado"
        Me.cmbEstado.PrimaryDataFields = "IDEstado"
        Me.cmbEstado.SecondaryDataFields = "IDEstado"
        Me.cmbEstado.SelectedIndex = -1
        Me.cmbEstado.SelectedItem = Nothing
        Me.cmbEstado.Size = New System.Drawing.Size(109, 21)
        Me.cmbEstado.TabIndex = 0
        Me.cmbEstado.ViewName = "tbMaestroArticuloEstado"
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(6, 27)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 0
        Me.lblArticulo.Text = "Artículo"
        '
        'advArticulo
        '
        Me.advArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.advArticulo.EntityName = "Articulo"
        Me.advArticulo.Location = New System.Drawing.Point(69, 22)
        Me.advArticulo.Name = "advArticulo"
        Me.advArticulo.PrimaryDataFields = "IDArticulo"
        Me.advArticulo.SecondaryDataFields = "IDArticulo"
        Me.advArticulo.Size = New System.Drawing.Size(100, 23)
        Me.advArticulo.TabIndex = 1
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(178, 27)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 2
        Me.lblTipo.Text = "Tipo"
        '
        'advTipo
        '
        Me.advTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advTipo.EntityName = "TipoArticulo"
        Me.advTipo.Location = New System.Drawing.Point(245, 22)
        Me.advTipo.Name = "advTipo"
        Me.advTipo.PrimaryDataFields = "IDTipo"
        Me.advTipo.SecondaryDataFields = "IDTipo"
        Me.advTipo.Size = New System.Drawing.Size(100, 23)
        Me.advTipo.TabIndex = 3
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(354, 27)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 4
        Me.lblFamilia.Text = "Familia"
        '
        'advFamilia
        '
        Me.advFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advFamilia.EntityName = "Familia"
        Me.advFamilia.Location = New System.Drawing.Point(412, 22)
        Me.advFamilia.Name = "advFamilia"
        Me.advFamilia.PrimaryDataFields = "IDFamilia"
        Me.advFamilia.SecondaryDataFields = "IDFamilia"
        Me.advFamilia.Size = New System.Drawing.Size(100, 23)
        Me.advFamilia.TabIndex = 5
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(514, 27)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 6
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(585, 22)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.PrimaryDataFields = "IDSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(100, 23)
        Me.advSubFamilia.TabIndex = 7
        '
        'lblEstadofil
        '
        Me.lblEstadofil.Location = New System.Drawing.Point(6, 53)
        Me.lblEstadofil.Name = "lblEstadofil"
        Me.lblEstadofil.Size = New System.Drawing.Size(45, 13)
        Me.lblEstadofil.TabIndex = 8
        Me.lblEstadofil.Text = "Estado"
        '
        'advEstado
        '
        Me.advEstado.DisabledBackColor = System.Drawing.Color.White
        Me.advEstado.EntityName = "ArticuloEstado"
        Me.advEstado.Location = New System.Drawing.Point(69, 48)
        Me.advEstado.Name = "advEstado"
        Me.advEstado.PrimaryDataFields = "IDEstado"
        Me.advEstado.SecondaryDataFields = "IDEstado"
        Me.advEstado.Size = New System.Drawing.Size(100, 23)
        Me.advEstado.TabIndex = 9
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(6, 79)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 10
        Me.lblAnada.Text = "Añada"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(69, 74)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.PrimaryDataFields = "IDAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(100, 23)
        Me.advAnada.TabIndex = 17
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(178, 79)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 12
        Me.lblColor.Text = "Color Vino"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(245, 74)
        Me.advColor.Name = "advColor"
        Me.advColor.PrimaryDataFields = "IDColorVino"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(100, 23)
        Me.advColor.TabIndex = 19
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(354, 79)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 14
        Me.lblMarca.Text = "Marca"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(412, 74)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.PrimaryDataFields = "IDMarcaComercial"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(100, 23)
        Me.advMarca.TabIndex = 21
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(6, 106)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 16
        Me.lblCategoria.Text = "Categoría"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(69, 100)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.PrimaryDataFields = "IDCategoriaVino"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(100, 23)
        Me.advCategoria.TabIndex = 23
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(178, 106)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 18
        Me.lblFormato.Text = "Formato"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(245, 100)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.PrimaryDataFields = "IDFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(100, 23)
        Me.advFormato.TabIndex = 25
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(354, 105)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 20
        Me.lblEmpresa.Text = "Empresa"
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "Empresa"
        Me.advEmpresa.Location = New System.Drawing.Point(412, 100)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.PrimaryDataFields = "IDEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(100, 23)
        Me.advEmpresa.TabIndex = 27
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(245, 49)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(100, 21)
        Me.cbxActivo.TabIndex = 11
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(178, 53)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 23
        Me.lblActivo.Text = "Activo"
        '
        'NtbStockDesde
        '
        Me.NtbStockDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbStockDesde.Location = New System.Drawing.Point(412, 49)
        Me.NtbStockDesde.Name = "NtbStockDesde"
        Me.NtbStockDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroValue
        Me.NtbStockDesde.Size = New System.Drawing.Size(100, 21)
        Me.NtbStockDesde.TabIndex = 13
        '
        'LblStockDesde
        '
        Me.LblStockDesde.Location = New System.Drawing.Point(354, 53)
        Me.LblStockDesde.Name = "LblStockDesde"
        Me.LblStockDesde.Size = New System.Drawing.Size(61, 13)
        Me.LblStockDesde.TabIndex = 27
        Me.LblStockDesde.Text = "Stock >="
        Me.LblStockDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbStockHasta
        '
        Me.NtbStockHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbStockHasta.Location = New System.Drawing.Point(585, 49)
        Me.NtbStockHasta.Name = "NtbStockHasta"
        Me.NtbStockHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ZeroValue
        Me.NtbStockHasta.Size = New System.Drawing.Size(100, 21)
        Me.NtbStockHasta.TabIndex = 15
        '
        'LblStockHasta
        '
        Me.LblStockHasta.Location = New System.Drawing.Point(514, 53)
        Me.LblStockHasta.Name = "LblStockHasta"
        Me.LblStockHasta.Size = New System.Drawing.Size(61, 13)
        Me.LblStockHasta.TabIndex = 26
        Me.LblStockHasta.Text = "Stock <="
        Me.LblStockHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CIEstadoArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 550)
        Me.EntityName = "Articulo"
        Me.KeyField = "IDArticulo"
        Me.Name = "CIEstadoArticulos"
        Me.UseCheck = True
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.cmbEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents UlblEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cmbEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advEstado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEstadofil As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advAnada As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAnada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advMarca As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblMarca As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advColor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblColor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advFormato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFormato As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCategoria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents NtbStockDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblStockDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbStockHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblStockHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxActivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label

End Class
