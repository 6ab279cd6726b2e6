<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIHistoricoCosteArticulo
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
        Dim cbxActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIHistoricoCosteArticulo))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.advEmpresa = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblEmpresa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advFormato = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFormato = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advCategoria = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblCategoria = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advMarca = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblMarca = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advColor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblColor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advAnada = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblAnada = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxActivo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFecCalcDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblFecCalcHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxFechaCalculoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.cbxFechaCalculoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxFechaCalculoHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaCalculoDesde)
        Me.FilterPanel.Controls.Add(Me.lblFecCalcHasta)
        Me.FilterPanel.Controls.Add(Me.lblFecCalcDesde)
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
        Me.FilterPanel.Controls.Add(Me.cbxActivo)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.lblFamilia)
        Me.FilterPanel.Controls.Add(Me.lblTipo)
        Me.FilterPanel.Controls.Add(Me.advSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvIDArticulo)
        Me.FilterPanel.Controls.Add(Me.lblArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 256)
        Me.FilterPanel.Size = New System.Drawing.Size(762, 180)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(762, 256)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.Grid.EntityName = "BdgHistoricoCosteArticulo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDCosteArticulo"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.[True]
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.Grid.Size = New System.Drawing.Size(762, 256)
        Me.Grid.ViewName = "frmBdgCIHistoricoCosteArticulo"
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
        Me.MainPanel.Size = New System.Drawing.Size(762, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(762, 436)
        '
        'advEmpresa
        '
        Me.advEmpresa.DisabledBackColor = System.Drawing.Color.White
        Me.advEmpresa.EntityName = "RHEmpresa"
        Me.advEmpresa.Location = New System.Drawing.Point(619, 147)
        Me.advEmpresa.Name = "advEmpresa"
        Me.advEmpresa.SecondaryDataFields = "IDEmpresa"
        Me.advEmpresa.Size = New System.Drawing.Size(130, 23)
        Me.advEmpresa.TabIndex = 16
        '
        'lblEmpresa
        '
        Me.lblEmpresa.Location = New System.Drawing.Point(515, 152)
        Me.lblEmpresa.Name = "lblEmpresa"
        Me.lblEmpresa.Size = New System.Drawing.Size(57, 13)
        Me.lblEmpresa.TabIndex = 157
        Me.lblEmpresa.Text = "Empresa"
        '
        'advFormato
        '
        Me.advFormato.DisabledBackColor = System.Drawing.Color.White
        Me.advFormato.EntityName = "BdgFormato"
        Me.advFormato.Location = New System.Drawing.Point(353, 147)
        Me.advFormato.Name = "advFormato"
        Me.advFormato.SecondaryDataFields = "IDFormato"
        Me.advFormato.Size = New System.Drawing.Size(130, 23)
        Me.advFormato.TabIndex = 15
        '
        'lblFormato
        '
        Me.lblFormato.Location = New System.Drawing.Point(249, 152)
        Me.lblFormato.Name = "lblFormato"
        Me.lblFormato.Size = New System.Drawing.Size(54, 13)
        Me.lblFormato.TabIndex = 156
        Me.lblFormato.Text = "Formato"
        '
        'advCategoria
        '
        Me.advCategoria.DisabledBackColor = System.Drawing.Color.White
        Me.advCategoria.EntityName = "BdgCategoriaVino"
        Me.advCategoria.Location = New System.Drawing.Point(95, 147)
        Me.advCategoria.Name = "advCategoria"
        Me.advCategoria.SecondaryDataFields = "IDCategoriaVino"
        Me.advCategoria.Size = New System.Drawing.Size(130, 23)
        Me.advCategoria.TabIndex = 14
        '
        'lblCategoria
        '
        Me.lblCategoria.Location = New System.Drawing.Point(8, 152)
        Me.lblCategoria.Name = "lblCategoria"
        Me.lblCategoria.Size = New System.Drawing.Size(63, 13)
        Me.lblCategoria.TabIndex = 155
        Me.lblCategoria.Text = "Categoría"
        '
        'advMarca
        '
        Me.advMarca.DisabledBackColor = System.Drawing.Color.White
        Me.advMarca.EntityName = "MarcaComercial"
        Me.advMarca.Location = New System.Drawing.Point(619, 122)
        Me.advMarca.Name = "advMarca"
        Me.advMarca.SecondaryDataFields = "IDMarcaComercial"
        Me.advMarca.Size = New System.Drawing.Size(130, 23)
        Me.advMarca.TabIndex = 13
        '
        'lblMarca
        '
        Me.lblMarca.Location = New System.Drawing.Point(515, 127)
        Me.lblMarca.Name = "lblMarca"
        Me.lblMarca.Size = New System.Drawing.Size(41, 13)
        Me.lblMarca.TabIndex = 154
        Me.lblMarca.Text = "Marca"
        '
        'advColor
        '
        Me.advColor.DisabledBackColor = System.Drawing.Color.White
        Me.advColor.EntityName = "BdgColorVino"
        Me.advColor.Location = New System.Drawing.Point(353, 122)
        Me.advColor.Name = "advColor"
        Me.advColor.SecondaryDataFields = "IDColorVino"
        Me.advColor.Size = New System.Drawing.Size(130, 23)
        Me.advColor.TabIndex = 12
        '
        'lblColor
        '
        Me.lblColor.Location = New System.Drawing.Point(249, 127)
        Me.lblColor.Name = "lblColor"
        Me.lblColor.Size = New System.Drawing.Size(67, 13)
        Me.lblColor.TabIndex = 153
        Me.lblColor.Text = "Color Vino"
        '
        'advAnada
        '
        Me.advAnada.DisabledBackColor = System.Drawing.Color.White
        Me.advAnada.EntityName = "BdgAnada"
        Me.advAnada.Location = New System.Drawing.Point(95, 122)
        Me.advAnada.Name = "advAnada"
        Me.advAnada.SecondaryDataFields = "IDAnada"
        Me.advAnada.Size = New System.Drawing.Size(130, 23)
        Me.advAnada.TabIndex = 11
        '
        'lblAnada
        '
        Me.lblAnada.Location = New System.Drawing.Point(8, 127)
        Me.lblAnada.Name = "lblAnada"
        Me.lblAnada.Size = New System.Drawing.Size(43, 13)
        Me.lblAnada.TabIndex = 152
        Me.lblAnada.Text = "Añada"
        '
        'cbxActivo
        '
        cbxActivo_DesignTimeLayout.LayoutString = resources.GetString("cbxActivo_DesignTimeLayout.LayoutString")
        Me.cbxActivo.DesignTimeLayout = cbxActivo_DesignTimeLayout
        Me.cbxActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxActivo.Location = New System.Drawing.Point(353, 99)
        Me.cbxActivo.Name = "cbxActivo"
        Me.cbxActivo.SelectedIndex = -1
        Me.cbxActivo.SelectedItem = Nothing
        Me.cbxActivo.Size = New System.Drawing.Size(130, 21)
        Me.cbxActivo.TabIndex = 10
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.DisplayMember = "IDEstado"
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(95, 99)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(130, 21)
        Me.cbxEstado.TabIndex = 9
        Me.cbxEstado.ValueMember = "IDEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(249, 103)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 151
        Me.lblActivo.Text = "Activo"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(8, 103)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 150
        Me.lblEstado.Text = "Estado"
        '
        'lblSubFamilia
        '
        Me.lblSubFamilia.Location = New System.Drawing.Point(515, 79)
        Me.lblSubFamilia.Name = "lblSubFamilia"
        Me.lblSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblSubFamilia.TabIndex = 147
        Me.lblSubFamilia.Text = "SubFamilia"
        '
        'lblFamilia
        '
        Me.lblFamilia.Location = New System.Drawing.Point(249, 79)
        Me.lblFamilia.Name = "lblFamilia"
        Me.lblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFamilia.TabIndex = 144
        Me.lblFamilia.Text = "Familia"
        '
        'lblTipo
        '
        Me.lblTipo.Location = New System.Drawing.Point(8, 79)
        Me.lblTipo.Name = "lblTipo"
        Me.lblTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblTipo.TabIndex = 143
        Me.lblTipo.Text = "Tipo"
        '
        'advSubFamilia
        '
        Me.advSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advSubFamilia.EntityName = "SubFamilia"
        Me.advSubFamilia.Location = New System.Drawing.Point(619, 74)
        Me.advSubFamilia.Name = "advSubFamilia"
        Me.advSubFamilia.SecondaryDataFields = "IdSubFamilia"
        Me.advSubFamilia.Size = New System.Drawing.Size(130, 23)
        Me.advSubFamilia.TabIndex = 8
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(353, 74)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(130, 23)
        Me.AdvFamilia.TabIndex = 7
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(95, 74)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(130, 23)
        Me.AdvTipo.TabIndex = 6
        '
        'AdvIDArticulo
        '
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(95, 49)
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(130, 23)
        Me.AdvIDArticulo.TabIndex = 5
        '
        'lblArticulo
        '
        Me.lblArticulo.Location = New System.Drawing.Point(8, 54)
        Me.lblArticulo.Name = "lblArticulo"
        Me.lblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblArticulo.TabIndex = 130
        Me.lblArticulo.Text = "Artículo"
        '
        'lblFecCalcDesde
        '
        Me.lblFecCalcDesde.Location = New System.Drawing.Point(8, 29)
        Me.lblFecCalcDesde.Name = "lblFecCalcDesde"
        Me.lblFecCalcDesde.Size = New System.Drawing.Size(78, 13)
        Me.lblFecCalcDesde.TabIndex = 158
        Me.lblFecCalcDesde.Text = "F. Cálculo D."
        '
        'lblFecCalcHasta
        '
        Me.lblFecCalcHasta.Location = New System.Drawing.Point(249, 29)
        Me.lblFecCalcHasta.Name = "lblFecCalcHasta"
        Me.lblFecCalcHasta.Size = New System.Drawing.Size(77, 13)
        Me.lblFecCalcHasta.TabIndex = 160
        Me.lblFecCalcHasta.Text = "F. Cálculo H."
        '
        'cbxFechaCalculoDesde
        '
        Me.cbxFechaCalculoDesde.DateFormat = Janus.Windows.CalendarCombo.DateFormat.DateTime
        Me.cbxFechaCalculoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCalculoDesde.Location = New System.Drawing.Point(95, 25)
        Me.cbxFechaCalculoDesde.Name = "cbxFechaCalculoDesde"
        Me.cbxFechaCalculoDesde.Size = New System.Drawing.Size(130, 21)
        Me.cbxFechaCalculoDesde.TabIndex = 0
        '
        'cbxFechaCalculoHasta
        '
        Me.cbxFechaCalculoHasta.DateFormat = Janus.Windows.CalendarCombo.DateFormat.DateTime
        Me.cbxFechaCalculoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCalculoHasta.Location = New System.Drawing.Point(353, 25)
        Me.cbxFechaCalculoHasta.Name = "cbxFechaCalculoHasta"
        Me.cbxFechaCalculoHasta.Size = New System.Drawing.Size(130, 21)
        Me.cbxFechaCalculoHasta.TabIndex = 1
        '
        'BdgCIHistoricoCosteArticulo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 524)
        Me.EntityName = "BdgHistoricoCosteArticulo"
        Me.KeyField = "IDCosteArticulo"
        Me.Name = "BdgCIHistoricoCosteArticulo"
        Me.ViewName = "frmBdgCIHistoricoCosteArticulo"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxActivo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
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
    Friend WithEvents lblFecCalcDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFecCalcHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaCalculoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaCalculoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
