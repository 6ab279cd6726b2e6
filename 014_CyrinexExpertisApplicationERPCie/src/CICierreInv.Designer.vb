Partial Class CICierreInv
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Descripción: Procedimiento para limpiar todos los recursos utilizados.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblStockFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPrecioDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFechaCalculoDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblStockHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPrecioHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbStockFechaDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbPrecioAlmacenDesde As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbStockFechaHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbPrecioAlmacenHasta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvPeriodo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescFamilia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblPeriodo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents TxtDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblPropuestaCorrecta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblPropuestaCorrecta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblCerrado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblCerrado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ULblContabilizado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxFechaCalculo As Cyrinex.Expertis.Engine.UI.CalendarBox

    ' NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    ' Puede modificarse utilizando el Diseñador de Windows Forms. 
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEX1_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim cbxEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CICierreInv))
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAlmacen = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPeriodo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblStockFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPrecioDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCalculoDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblStockHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblPrecioHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaCalculo = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.NtbStockFechaDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbPrecioAlmacenDesde = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbStockFechaHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbPrecioAlmacenHasta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescFamilia = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvPeriodo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblPeriodo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TxtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPropuestaCorrecta = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblPropuestaCorrecta = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCerrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCerrado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblContabilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblContabilizado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ULblContabilizado)
        Me.FilterPanel.Controls.Add(Me.LblContabilizado)
        Me.FilterPanel.Controls.Add(Me.LblCerrado)
        Me.FilterPanel.Controls.Add(Me.LblPropuestaCorrecta)
        Me.FilterPanel.Controls.Add(Me.LblPrecioHasta)
        Me.FilterPanel.Controls.Add(Me.LblStockHasta)
        Me.FilterPanel.Controls.Add(Me.LblFechaCalculoDesde)
        Me.FilterPanel.Controls.Add(Me.LblPrecioDesde)
        Me.FilterPanel.Controls.Add(Me.LblStockFechaDesde)
        Me.FilterPanel.Controls.Add(Me.LblEstado)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.LblPeriodo)
        Me.FilterPanel.Controls.Add(Me.LblAlmacen)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.LblEjercicio)
        Me.FilterPanel.Controls.Add(Me.ULblCerrado)
        Me.FilterPanel.Controls.Add(Me.ULblPropuestaCorrecta)
        Me.FilterPanel.Controls.Add(Me.TxtDescArticulo)
        Me.FilterPanel.Controls.Add(Me.ULblDescFamilia)
        Me.FilterPanel.Controls.Add(Me.ULblPeriodo)
        Me.FilterPanel.Controls.Add(Me.AdvEjercicio)
        Me.FilterPanel.Controls.Add(Me.AdvPeriodo)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.NtbPrecioAlmacenHasta)
        Me.FilterPanel.Controls.Add(Me.NtbStockFechaHasta)
        Me.FilterPanel.Controls.Add(Me.NtbPrecioAlmacenDesde)
        Me.FilterPanel.Controls.Add(Me.NtbStockFechaDesde)
        Me.FilterPanel.Controls.Add(Me.cbxFechaCalculo)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.AdvAlmacen)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 245)
        Me.FilterPanel.Size = New System.Drawing.Size(768, 120)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(768, 245)
        '
        'Grid
        '
        GridEX1_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX1_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "CierreInventarioDetalle"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.FrozenColumns = 5
        Me.Grid.KeyField = "IDEjercicio;IDMesCierre;IDArticulo;IDAlmacen"
        Me.Grid.Size = New System.Drawing.Size(768, 245)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vCICierreInventario"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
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
        Me.MainPanel.Size = New System.Drawing.Size(768, 365)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(768, 365)
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(8, 16)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(55, 13)
        Me.LblEjercicio.TabIndex = 0
        Me.LblEjercicio.Text = "Ejercicio"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(8, 40)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 2
        Me.LblArticulo.Text = "Artículo"
        Me.LblArticulo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(8, 64)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 3
        Me.LblTipo.Text = "Tipo"
        Me.LblTipo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblAlmacen
        '
        Me.LblAlmacen.Location = New System.Drawing.Point(8, 88)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacen.TabIndex = 4
        Me.LblAlmacen.Text = "Almacén"
        Me.LblAlmacen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPeriodo
        '
        Me.LblPeriodo.Location = New System.Drawing.Point(176, 16)
        Me.LblPeriodo.Name = "LblPeriodo"
        Me.LblPeriodo.Size = New System.Drawing.Size(50, 13)
        Me.LblPeriodo.TabIndex = 5
        Me.LblPeriodo.Text = "Período"
        Me.LblPeriodo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(72, 40)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(88, 23)
        Me.AdvArticulo.TabIndex = 2
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(72, 64)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(88, 23)
        Me.AdvTipo.TabIndex = 4
        '
        'AdvAlmacen
        '
        Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacen.EntityName = "Almacen"
        Me.AdvAlmacen.Location = New System.Drawing.Point(72, 88)
        Me.AdvAlmacen.Name = "AdvAlmacen"
        Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.Size = New System.Drawing.Size(88, 23)
        Me.AdvAlmacen.TabIndex = 6
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(176, 64)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(47, 13)
        Me.LblFamilia.TabIndex = 9
        Me.LblFamilia.Text = "Familia"
        Me.LblFamilia.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(176, 88)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblEstado.TabIndex = 10
        Me.LblEstado.Text = "Estado"
        Me.LblEstado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxEstado
        '
        cbxEstado_DesignTimeLayout.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = cbxEstado_DesignTimeLayout
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.EntityName = "ArticuloEstado"
        Me.cbxEstado.Location = New System.Drawing.Point(229, 88)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SecondaryDataFields = "IDEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(88, 21)
        Me.cbxEstado.TabIndex = 7
        Me.cbxEstado.ViewName = "tbMaestroArticuloEstado"
        '
        'LblStockFechaDesde
        '
        Me.LblStockFechaDesde.Location = New System.Drawing.Point(440, 40)
        Me.LblStockFechaDesde.Name = "LblStockFechaDesde"
        Me.LblStockFechaDesde.Size = New System.Drawing.Size(109, 13)
        Me.LblStockFechaDesde.TabIndex = 17
        Me.LblStockFechaDesde.Text = "Stock a Fecha >="
        Me.LblStockFechaDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPrecioDesde
        '
        Me.LblPrecioDesde.Location = New System.Drawing.Point(440, 64)
        Me.LblPrecioDesde.Name = "LblPrecioDesde"
        Me.LblPrecioDesde.Size = New System.Drawing.Size(117, 13)
        Me.LblPrecioDesde.TabIndex = 18
        Me.LblPrecioDesde.Text = "Precio Almacén >="
        Me.LblPrecioDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFechaCalculoDesde
        '
        Me.LblFechaCalculoDesde.Location = New System.Drawing.Point(440, 88)
        Me.LblFechaCalculoDesde.Name = "LblFechaCalculoDesde"
        Me.LblFechaCalculoDesde.Size = New System.Drawing.Size(108, 13)
        Me.LblFechaCalculoDesde.TabIndex = 19
        Me.LblFechaCalculoDesde.Text = "Fecha Cálculo >="
        Me.LblFechaCalculoDesde.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblStockHasta
        '
        Me.LblStockHasta.Location = New System.Drawing.Point(648, 40)
        Me.LblStockHasta.Name = "LblStockHasta"
        Me.LblStockHasta.Size = New System.Drawing.Size(25, 13)
        Me.LblStockHasta.TabIndex = 20
        Me.LblStockHasta.Text = "<="
        Me.LblStockHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblPrecioHasta
        '
        Me.LblPrecioHasta.Location = New System.Drawing.Point(648, 64)
        Me.LblPrecioHasta.Name = "LblPrecioHasta"
        Me.LblPrecioHasta.Size = New System.Drawing.Size(25, 13)
        Me.LblPrecioHasta.TabIndex = 21
        Me.LblPrecioHasta.Text = "<="
        Me.LblPrecioHasta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cbxFechaCalculo
        '
        Me.cbxFechaCalculo.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaCalculo.Location = New System.Drawing.Point(560, 88)
        Me.cbxFechaCalculo.Name = "cbxFechaCalculo"
        Me.cbxFechaCalculo.Size = New System.Drawing.Size(112, 21)
        Me.cbxFechaCalculo.TabIndex = 12
        '
        'NtbStockFechaDesde
        '
        Me.NtbStockFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbStockFechaDesde.Location = New System.Drawing.Point(560, 40)
        Me.NtbStockFechaDesde.Name = "NtbStockFechaDesde"
        Me.NtbStockFechaDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbStockFechaDesde.Size = New System.Drawing.Size(88, 21)
        Me.NtbStockFechaDesde.TabIndex = 8
        '
        'NtbPrecioAlmacenDesde
        '
        Me.NtbPrecioAlmacenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecioAlmacenDesde.Location = New System.Drawing.Point(560, 64)
        Me.NtbPrecioAlmacenDesde.Name = "NtbPrecioAlmacenDesde"
        Me.NtbPrecioAlmacenDesde.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbPrecioAlmacenDesde.Size = New System.Drawing.Size(88, 21)
        Me.NtbPrecioAlmacenDesde.TabIndex = 10
        '
        'NtbStockFechaHasta
        '
        Me.NtbStockFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbStockFechaHasta.Location = New System.Drawing.Point(672, 40)
        Me.NtbStockFechaHasta.Name = "NtbStockFechaHasta"
        Me.NtbStockFechaHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbStockFechaHasta.Size = New System.Drawing.Size(88, 21)
        Me.NtbStockFechaHasta.TabIndex = 9
        '
        'NtbPrecioAlmacenHasta
        '
        Me.NtbPrecioAlmacenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPrecioAlmacenHasta.Location = New System.Drawing.Point(672, 64)
        Me.NtbPrecioAlmacenHasta.Name = "NtbPrecioAlmacenHasta"
        Me.NtbPrecioAlmacenHasta.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbPrecioAlmacenHasta.Size = New System.Drawing.Size(88, 21)
        Me.NtbPrecioAlmacenHasta.TabIndex = 11
        '
        'AdvFamilia
        '
        Me.AdvFamilia.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescFamilia", Me.ULblDescFamilia)})
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(229, 64)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(88, 23)
        Me.AdvFamilia.TabIndex = 5
        '
        'ULblDescFamilia
        '
        Me.ULblDescFamilia.Location = New System.Drawing.Point(322, 64)
        Me.ULblDescFamilia.Name = "ULblDescFamilia"
        Me.ULblDescFamilia.Size = New System.Drawing.Size(102, 21)
        Me.ULblDescFamilia.TabIndex = 27
        '
        'AdvPeriodo
        '
        Me.AdvPeriodo.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("FechaHasta", Me.ULblPeriodo)})
        Me.AdvPeriodo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvPeriodo.EntityName = "Cierre"
        Me.AdvPeriodo.Location = New System.Drawing.Point(229, 16)
        Me.AdvPeriodo.Name = "AdvPeriodo"
        Me.AdvPeriodo.SecondaryDataFields = "IDMesCierre"
        Me.AdvPeriodo.Size = New System.Drawing.Size(88, 23)
        Me.AdvPeriodo.TabIndex = 1
        '
        'ULblPeriodo
        '
        Me.ULblPeriodo.Location = New System.Drawing.Point(322, 16)
        Me.ULblPeriodo.Name = "ULblPeriodo"
        Me.ULblPeriodo.Size = New System.Drawing.Size(102, 21)
        Me.ULblPeriodo.TabIndex = 26
        '
        'AdvEjercicio
        '
        Me.AdvEjercicio.DisabledBackColor = System.Drawing.Color.White
        Me.AdvEjercicio.EntityName = "EjercicioContable"
        Me.AdvEjercicio.Location = New System.Drawing.Point(72, 16)
        Me.AdvEjercicio.Name = "AdvEjercicio"
        Me.AdvEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjercicio.Size = New System.Drawing.Size(88, 23)
        Me.AdvEjercicio.TabIndex = 0
        '
        'TxtDescArticulo
        '
        Me.TxtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescArticulo.Location = New System.Drawing.Point(168, 40)
        Me.TxtDescArticulo.Name = "TxtDescArticulo"
        Me.TxtDescArticulo.Size = New System.Drawing.Size(256, 21)
        Me.TxtDescArticulo.TabIndex = 3
        '
        'LblPropuestaCorrecta
        '
        Me.LblPropuestaCorrecta.Location = New System.Drawing.Point(440, 16)
        Me.LblPropuestaCorrecta.Name = "LblPropuestaCorrecta"
        Me.LblPropuestaCorrecta.Size = New System.Drawing.Size(91, 13)
        Me.LblPropuestaCorrecta.TabIndex = 28
        Me.LblPropuestaCorrecta.Text = "Prop. Correcta"
        Me.LblPropuestaCorrecta.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblPropuestaCorrecta
        '
        Me.ULblPropuestaCorrecta.Location = New System.Drawing.Point(528, 17)
        Me.ULblPropuestaCorrecta.Name = "ULblPropuestaCorrecta"
        Me.ULblPropuestaCorrecta.Size = New System.Drawing.Size(24, 15)
        Me.ULblPropuestaCorrecta.TabIndex = 29
        '
        'LblCerrado
        '
        Me.LblCerrado.Location = New System.Drawing.Point(560, 16)
        Me.LblCerrado.Name = "LblCerrado"
        Me.LblCerrado.Size = New System.Drawing.Size(54, 13)
        Me.LblCerrado.TabIndex = 30
        Me.LblCerrado.Text = "Cerrado"
        Me.LblCerrado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblCerrado
        '
        Me.ULblCerrado.Location = New System.Drawing.Point(616, 16)
        Me.ULblCerrado.Name = "ULblCerrado"
        Me.ULblCerrado.Size = New System.Drawing.Size(24, 16)
        Me.ULblCerrado.TabIndex = 31
        '
        'LblContabilizado
        '
        Me.LblContabilizado.Location = New System.Drawing.Point(648, 16)
        Me.LblContabilizado.Name = "LblContabilizado"
        Me.LblContabilizado.Size = New System.Drawing.Size(84, 13)
        Me.LblContabilizado.TabIndex = 32
        Me.LblContabilizado.Text = "Contabilizado"
        Me.LblContabilizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblContabilizado
        '
        Me.ULblContabilizado.Location = New System.Drawing.Point(736, 16)
        Me.ULblContabilizado.Name = "ULblContabilizado"
        Me.ULblContabilizado.Size = New System.Drawing.Size(24, 16)
        Me.ULblContabilizado.TabIndex = 33
        '
        'CICierreInv
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(776, 453)
        Me.EntityName = "CierreInventarioDetalle"
        Me.KeyField = "IDEjercicio;IDMesCierre;IDArticulo;IDAlmacen"
        Me.Name = "CICierreInv"
        Me.UseCheck = True
        Me.ViewName = "vCICierreInventario"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
