<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIActualizacionPrecio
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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboCriterioValoracion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIActualizacionPrecio))
        Dim cboEstado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cboActivo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.cboCriterioValoracion = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblCriterioValoracion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcboEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblActivo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cboActivo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbStockMenor = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbStockMayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblStockMayor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblAlmacen = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblStockMenor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.AdvAlmacen = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.FrmFecha = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvUDValoracion = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblFechaCalculo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaCalculo = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cboCriterioValoracion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboActivo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmFecha.SuspendLayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cboCriterioValoracion)
        Me.FilterPanel.Controls.Add(Me.lblCriterioValoracion)
        Me.FilterPanel.Controls.Add(Me.lblcboEstado)
        Me.FilterPanel.Controls.Add(Me.cboEstado)
        Me.FilterPanel.Controls.Add(Me.lblActivo)
        Me.FilterPanel.Controls.Add(Me.cboActivo)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.NtbStockMenor)
        Me.FilterPanel.Controls.Add(Me.NtbStockMayor)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.LblStockMayor)
        Me.FilterPanel.Controls.Add(Me.LblAlmacen)
        Me.FilterPanel.Controls.Add(Me.LblStockMenor)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.AdvAlmacen)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 326)
        Me.FilterPanel.Size = New System.Drawing.Size(699, 110)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.FrmFecha)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(699, 326)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FrmFecha, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("PrecioNew", "Nuevo Precio", Cyrinex.Expertis.Engine.UI.CheckFieldType.TextField, "")})
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "ArticuloAlmacen"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDLineaMovimiento"
        Me.Grid.Location = New System.Drawing.Point(0, 51)
        Me.Grid.Size = New System.Drawing.Size(699, 275)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmCIValoracionAlmacenFecha"
        '
        'CheckAll
        '
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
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
        Me.MainPanel.Size = New System.Drawing.Size(699, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(699, 436)
        '
        'cboCriterioValoracion
        '
        cboCriterioValoracion_DesignTimeLayout.LayoutString = resources.GetString("cboCriterioValoracion_DesignTimeLayout.LayoutString")
        Me.cboCriterioValoracion.DesignTimeLayout = cboCriterioValoracion_DesignTimeLayout
        Me.cboCriterioValoracion.DisabledBackColor = System.Drawing.Color.White
        Me.cboCriterioValoracion.Location = New System.Drawing.Point(580, 79)
        Me.cboCriterioValoracion.Name = "cboCriterioValoracion"
        Me.cboCriterioValoracion.SelectedIndex = -1
        Me.cboCriterioValoracion.SelectedItem = Nothing
        Me.cboCriterioValoracion.Size = New System.Drawing.Size(108, 21)
        Me.cboCriterioValoracion.TabIndex = 196
        '
        'lblCriterioValoracion
        '
        Me.lblCriterioValoracion.Location = New System.Drawing.Point(465, 83)
        Me.lblCriterioValoracion.Name = "lblCriterioValoracion"
        Me.lblCriterioValoracion.Size = New System.Drawing.Size(113, 13)
        Me.lblCriterioValoracion.TabIndex = 195
        Me.lblCriterioValoracion.Tag = ""
        Me.lblCriterioValoracion.Text = "Criterio Valoración"
        '
        'lblcboEstado
        '
        Me.lblcboEstado.Location = New System.Drawing.Point(239, 53)
        Me.lblcboEstado.Name = "lblcboEstado"
        Me.lblcboEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblcboEstado.TabIndex = 194
        Me.lblcboEstado.Tag = ""
        Me.lblcboEstado.Text = "Estado"
        '
        'cboEstado
        '
        cboEstado_DesignTimeLayout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_DesignTimeLayout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.DisplayMember = "IDEstado"
        Me.cboEstado.EntityName = "ArticuloEstado"
        Me.cboEstado.Location = New System.Drawing.Point(311, 50)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.SecondaryDataFields = "IDEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(110, 21)
        Me.cboEstado.TabIndex = 185
        Me.cboEstado.ValueMember = "IDEstado"
        Me.cboEstado.ViewName = "tbMaestroArticuloEstado"
        '
        'lblActivo
        '
        Me.lblActivo.Location = New System.Drawing.Point(239, 82)
        Me.lblActivo.Name = "lblActivo"
        Me.lblActivo.Size = New System.Drawing.Size(42, 13)
        Me.lblActivo.TabIndex = 193
        Me.lblActivo.Tag = ""
        Me.lblActivo.Text = "Activo"
        '
        'cboActivo
        '
        cboActivo_DesignTimeLayout.LayoutString = resources.GetString("cboActivo_DesignTimeLayout.LayoutString")
        Me.cboActivo.DesignTimeLayout = cboActivo_DesignTimeLayout
        Me.cboActivo.DisabledBackColor = System.Drawing.Color.White
        Me.cboActivo.Location = New System.Drawing.Point(311, 79)
        Me.cboActivo.Name = "cboActivo"
        Me.cboActivo.SelectedIndex = -1
        Me.cboActivo.SelectedItem = Nothing
        Me.cboActivo.Size = New System.Drawing.Size(110, 21)
        Me.cboActivo.TabIndex = 186
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(75, 78)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(110, 23)
        Me.AdvFamilia.TabIndex = 182
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(75, 49)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(110, 23)
        Me.AdvTipo.TabIndex = 181
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(10, 83)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 192
        Me.LblFamilia.Text = "Familia"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(10, 53)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 191
        Me.LblTipo.Text = "Tipo"
        '
        'NtbStockMenor
        '
        Me.NtbStockMenor.DisabledBackColor = System.Drawing.Color.White
        Me.NtbStockMenor.Location = New System.Drawing.Point(580, 49)
        Me.NtbStockMenor.Name = "NtbStockMenor"
        Me.NtbStockMenor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbStockMenor.Size = New System.Drawing.Size(108, 21)
        Me.NtbStockMenor.TabIndex = 188
        '
        'NtbStockMayor
        '
        Me.NtbStockMayor.DisabledBackColor = System.Drawing.Color.White
        Me.NtbStockMayor.Location = New System.Drawing.Point(580, 21)
        Me.NtbStockMayor.Name = "NtbStockMayor"
        Me.NtbStockMayor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbStockMayor.Size = New System.Drawing.Size(108, 21)
        Me.NtbStockMayor.TabIndex = 187
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(10, 25)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 179
        Me.LblArticulo.Text = "Artículo"
        '
        'LblStockMayor
        '
        Me.LblStockMayor.Location = New System.Drawing.Point(465, 25)
        Me.LblStockMayor.Name = "LblStockMayor"
        Me.LblStockMayor.Size = New System.Drawing.Size(61, 13)
        Me.LblStockMayor.TabIndex = 189
        Me.LblStockMayor.Text = "Stock >="
        '
        'LblAlmacen
        '
        Me.LblAlmacen.Location = New System.Drawing.Point(239, 25)
        Me.LblAlmacen.Name = "LblAlmacen"
        Me.LblAlmacen.Size = New System.Drawing.Size(56, 13)
        Me.LblAlmacen.TabIndex = 183
        Me.LblAlmacen.Text = "Almacén"
        '
        'LblStockMenor
        '
        Me.LblStockMenor.Location = New System.Drawing.Point(465, 53)
        Me.LblStockMenor.Name = "LblStockMenor"
        Me.LblStockMenor.Size = New System.Drawing.Size(61, 13)
        Me.LblStockMenor.TabIndex = 190
        Me.LblStockMenor.Text = "Stock <="
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(75, 20)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(110, 23)
        Me.AdvArticulo.TabIndex = 180
        '
        'AdvAlmacen
        '
        Me.AdvAlmacen.DisabledBackColor = System.Drawing.Color.White
        Me.AdvAlmacen.EntityName = "Almacen"
        Me.AdvAlmacen.Location = New System.Drawing.Point(311, 21)
        Me.AdvAlmacen.Name = "AdvAlmacen"
        Me.AdvAlmacen.SecondaryDataFields = "IDAlmacen"
        Me.AdvAlmacen.Size = New System.Drawing.Size(110, 23)
        Me.AdvAlmacen.TabIndex = 184
        '
        'FrmFecha
        '
        Me.FrmFecha.Controls.Add(Me.Label1)
        Me.FrmFecha.Controls.Add(Me.AdvUDValoracion)
        Me.FrmFecha.Controls.Add(Me.LblFechaCalculo)
        Me.FrmFecha.Controls.Add(Me.ClbFechaCalculo)
        Me.FrmFecha.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmFecha.Location = New System.Drawing.Point(0, 0)
        Me.FrmFecha.Name = "FrmFecha"
        Me.FrmFecha.Size = New System.Drawing.Size(699, 51)
        Me.FrmFecha.TabIndex = 3
        Me.FrmFecha.TabStop = False
        Me.FrmFecha.Text = "Fecha"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(249, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 13)
        Me.Label1.TabIndex = 99
        Me.Label1.Tag = ""
        Me.Label1.Text = "Ud. Valoración"
        '
        'AdvUDValoracion
        '
        Me.AdvUDValoracion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvUDValoracion.EntityName = "UdMedida"
        Me.AdvUDValoracion.Location = New System.Drawing.Point(339, 22)
        Me.AdvUDValoracion.Name = "AdvUDValoracion"
        Me.AdvUDValoracion.SecondaryDataFields = "IDUdMedida"
        Me.AdvUDValoracion.Size = New System.Drawing.Size(124, 23)
        Me.AdvUDValoracion.TabIndex = 1
        '
        'LblFechaCalculo
        '
        Me.LblFechaCalculo.Location = New System.Drawing.Point(8, 27)
        Me.LblFechaCalculo.Name = "LblFechaCalculo"
        Me.LblFechaCalculo.Size = New System.Drawing.Size(86, 13)
        Me.LblFechaCalculo.TabIndex = 11
        Me.LblFechaCalculo.Text = "Fecha Cálculo"
        '
        'ClbFechaCalculo
        '
        Me.ClbFechaCalculo.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCalculo.Location = New System.Drawing.Point(98, 22)
        Me.ClbFechaCalculo.Name = "ClbFechaCalculo"
        Me.ClbFechaCalculo.Size = New System.Drawing.Size(124, 21)
        Me.ClbFechaCalculo.TabIndex = 0
        '
        'CIActualizacionPrecio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CheckFields = New Cyrinex.Expertis.Engine.UI.CheckFields(New Cyrinex.Expertis.Engine.UI.CheckField() {New Cyrinex.Expertis.Engine.UI.CheckField("PrecioNew", "Nuevo Precio", Cyrinex.Expertis.Engine.UI.CheckFieldType.TextField, "")})
        Me.ClientSize = New System.Drawing.Size(707, 524)
        Me.EntityName = "ArticuloAlmacen"
        Me.KeyField = "IDLineaMovimiento"
        Me.Name = "CIActualizacionPrecio"
        Me.UseCheck = True
        Me.ViewName = "vFrmCIValoracionAlmacenFecha"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.cboCriterioValoracion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboActivo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrmFecha.ResumeLayout(False)
        Me.FrmFecha.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboCriterioValoracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblCriterioValoracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcboEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cboActivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbStockMenor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbStockMayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblStockMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblAlmacen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblStockMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FrmFecha As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvUDValoracion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFechaCalculo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaCalculo As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
