Option Compare Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CIInventarioEnCurso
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CIInventarioEnCurso))
        Me.FrmTotales = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTotales = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalSubContratacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbSubContratacion = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalOperaciones = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalOperaciones = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblTotalMateriales = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbTotalMateriales = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblValorReal = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrdenDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvOrdenDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvOrdenHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblOrdenHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicioDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicioHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblSubFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.clbFechaInventario = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaCalculo = New Cyrinex.Expertis.Engine.UI.Label
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.FrmTotales.SuspendLayout()
        Me.pnlCabecera.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.AdvOrdenDesde)
        Me.FilterPanel.Controls.Add(Me.AdvSubFamilia)
        Me.FilterPanel.Controls.Add(Me.LblSubFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvFamilia)
        Me.FilterPanel.Controls.Add(Me.LblFamilia)
        Me.FilterPanel.Controls.Add(Me.AdvTipo)
        Me.FilterPanel.Controls.Add(Me.LblTipo)
        Me.FilterPanel.Controls.Add(Me.AdvArticulo)
        Me.FilterPanel.Controls.Add(Me.LblArticulo)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicioHasta)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.ClbFechaInicioDesde)
        Me.FilterPanel.Controls.Add(Me.LblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.AdvOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblOrdenHasta)
        Me.FilterPanel.Controls.Add(Me.LblOrdenDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 334)
        Me.FilterPanel.Size = New System.Drawing.Size(810, 78)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlCabecera)
        Me.CIMntoGridPanel.Controls.Add(Me.FrmTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(810, 334)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.FrmTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlCabecera, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.Location = New System.Drawing.Point(0, 40)
        Me.Grid.Size = New System.Drawing.Size(810, 234)
        Me.Grid.TabIndex = 1
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(203, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(810, 412)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(810, 412)
        '
        'FrmTotales
        '
        Me.FrmTotales.Controls.Add(Me.LblTotales)
        Me.FrmTotales.Controls.Add(Me.NtbTotales)
        Me.FrmTotales.Controls.Add(Me.LblTotalSubContratacion)
        Me.FrmTotales.Controls.Add(Me.NtbSubContratacion)
        Me.FrmTotales.Controls.Add(Me.LblTotalOperaciones)
        Me.FrmTotales.Controls.Add(Me.NtbTotalOperaciones)
        Me.FrmTotales.Controls.Add(Me.LblTotalMateriales)
        Me.FrmTotales.Controls.Add(Me.NtbTotalMateriales)
        Me.FrmTotales.Controls.Add(Me.LblValorReal)
        Me.FrmTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FrmTotales.Location = New System.Drawing.Point(0, 274)
        Me.FrmTotales.Name = "FrmTotales"
        Me.FrmTotales.Size = New System.Drawing.Size(810, 60)
        Me.FrmTotales.TabIndex = 2
        Me.FrmTotales.TabStop = False
        Me.FrmTotales.Text = "Totales"
        '
        'LblTotales
        '
        Me.LblTotales.AutoSize = False
        Me.LblTotales.Location = New System.Drawing.Point(685, 15)
        Me.LblTotales.Name = "LblTotales"
        Me.LblTotales.Size = New System.Drawing.Size(119, 13)
        Me.LblTotales.TabIndex = 7
        Me.LblTotales.Text = "Total"
        Me.LblTotales.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NtbTotales
        '
        Me.NtbTotales.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotales.Enabled = False
        Me.NtbTotales.Location = New System.Drawing.Point(688, 31)
        Me.NtbTotales.Name = "NtbTotales"
        Me.NtbTotales.Size = New System.Drawing.Size(116, 21)
        Me.NtbTotales.TabIndex = 8
        '
        'LblTotalSubContratacion
        '
        Me.LblTotalSubContratacion.AutoSize = False
        Me.LblTotalSubContratacion.Location = New System.Drawing.Point(558, 15)
        Me.LblTotalSubContratacion.Name = "LblTotalSubContratacion"
        Me.LblTotalSubContratacion.Size = New System.Drawing.Size(119, 13)
        Me.LblTotalSubContratacion.TabIndex = 5
        Me.LblTotalSubContratacion.Text = "SubContratación"
        Me.LblTotalSubContratacion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NtbSubContratacion
        '
        Me.NtbSubContratacion.DisabledBackColor = System.Drawing.Color.White
        Me.NtbSubContratacion.Enabled = False
        Me.NtbSubContratacion.Location = New System.Drawing.Point(561, 31)
        Me.NtbSubContratacion.Name = "NtbSubContratacion"
        Me.NtbSubContratacion.Size = New System.Drawing.Size(116, 21)
        Me.NtbSubContratacion.TabIndex = 6
        '
        'LblTotalOperaciones
        '
        Me.LblTotalOperaciones.AutoSize = False
        Me.LblTotalOperaciones.Location = New System.Drawing.Point(431, 15)
        Me.LblTotalOperaciones.Name = "LblTotalOperaciones"
        Me.LblTotalOperaciones.Size = New System.Drawing.Size(119, 13)
        Me.LblTotalOperaciones.TabIndex = 3
        Me.LblTotalOperaciones.Text = "Operaciones"
        Me.LblTotalOperaciones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NtbTotalOperaciones
        '
        Me.NtbTotalOperaciones.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalOperaciones.Enabled = False
        Me.NtbTotalOperaciones.Location = New System.Drawing.Point(434, 31)
        Me.NtbTotalOperaciones.Name = "NtbTotalOperaciones"
        Me.NtbTotalOperaciones.Size = New System.Drawing.Size(116, 21)
        Me.NtbTotalOperaciones.TabIndex = 4
        '
        'LblTotalMateriales
        '
        Me.LblTotalMateriales.AutoSize = False
        Me.LblTotalMateriales.Location = New System.Drawing.Point(304, 15)
        Me.LblTotalMateriales.Name = "LblTotalMateriales"
        Me.LblTotalMateriales.Size = New System.Drawing.Size(120, 13)
        Me.LblTotalMateriales.TabIndex = 1
        Me.LblTotalMateriales.Text = "Materiales"
        Me.LblTotalMateriales.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NtbTotalMateriales
        '
        Me.NtbTotalMateriales.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalMateriales.Enabled = False
        Me.NtbTotalMateriales.Location = New System.Drawing.Point(307, 31)
        Me.NtbTotalMateriales.Name = "NtbTotalMateriales"
        Me.NtbTotalMateriales.Size = New System.Drawing.Size(117, 21)
        Me.NtbTotalMateriales.TabIndex = 2
        '
        'LblValorReal
        '
        Me.LblValorReal.Location = New System.Drawing.Point(235, 35)
        Me.LblValorReal.Name = "LblValorReal"
        Me.LblValorReal.Size = New System.Drawing.Size(65, 13)
        Me.LblValorReal.TabIndex = 0
        Me.LblValorReal.Text = "Valor Real"
        '
        'LblOrdenDesde
        '
        Me.LblOrdenDesde.Location = New System.Drawing.Point(6, 26)
        Me.LblOrdenDesde.Name = "LblOrdenDesde"
        Me.LblOrdenDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblOrdenDesde.TabIndex = 0
        Me.LblOrdenDesde.Text = "Orden desde"
        '
        'AdvOrdenDesde
        '
        Me.AdvOrdenDesde.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenDesde.DisplayField = "NOrden"
        Me.AdvOrdenDesde.EntityName = "OrdenFabricacion"
        Me.AdvOrdenDesde.Location = New System.Drawing.Point(127, 21)
        Me.AdvOrdenDesde.Name = "AdvOrdenDesde"
        Me.AdvOrdenDesde.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenDesde.Size = New System.Drawing.Size(100, 23)
        Me.AdvOrdenDesde.TabIndex = 1
        '
        'AdvOrdenHasta
        '
        Me.AdvOrdenHasta.DisabledBackColor = System.Drawing.Color.White
        Me.AdvOrdenHasta.DisplayField = "NOrden"
        Me.AdvOrdenHasta.EntityName = "OrdenFabricacion"
        Me.AdvOrdenHasta.Location = New System.Drawing.Point(277, 21)
        Me.AdvOrdenHasta.Name = "AdvOrdenHasta"
        Me.AdvOrdenHasta.SecondaryDataFields = "IDOrden"
        Me.AdvOrdenHasta.Size = New System.Drawing.Size(100, 23)
        Me.AdvOrdenHasta.TabIndex = 3
        '
        'LblOrdenHasta
        '
        Me.LblOrdenHasta.Location = New System.Drawing.Point(233, 26)
        Me.LblOrdenHasta.Name = "LblOrdenHasta"
        Me.LblOrdenHasta.Size = New System.Drawing.Size(38, 13)
        Me.LblOrdenHasta.TabIndex = 2
        Me.LblOrdenHasta.Text = "hasta"
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 54)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(113, 13)
        Me.LblFechaDesde.TabIndex = 4
        Me.LblFechaDesde.Text = "Fecha Inicio desde"
        '
        'ClbFechaInicioDesde
        '
        Me.ClbFechaInicioDesde.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicioDesde.Location = New System.Drawing.Point(127, 50)
        Me.ClbFechaInicioDesde.Name = "ClbFechaInicioDesde"
        Me.ClbFechaInicioDesde.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaInicioDesde.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(233, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "hasta"
        '
        'ClbFechaInicioHasta
        '
        Me.ClbFechaInicioHasta.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicioHasta.Location = New System.Drawing.Point(277, 50)
        Me.ClbFechaInicioHasta.Name = "ClbFechaInicioHasta"
        Me.ClbFechaInicioHasta.Size = New System.Drawing.Size(100, 21)
        Me.ClbFechaInicioHasta.TabIndex = 7
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(412, 26)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblArticulo.TabIndex = 8
        Me.LblArticulo.Text = "Artículo"
        '
        'AdvArticulo
        '
        Me.AdvArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvArticulo.EntityName = "Articulo"
        Me.AdvArticulo.Location = New System.Drawing.Point(468, 21)
        Me.AdvArticulo.Name = "AdvArticulo"
        Me.AdvArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvArticulo.Size = New System.Drawing.Size(100, 23)
        Me.AdvArticulo.TabIndex = 9
        '
        'AdvTipo
        '
        Me.AdvTipo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipo.EntityName = "TipoArticulo"
        Me.AdvTipo.Location = New System.Drawing.Point(468, 49)
        Me.AdvTipo.Name = "AdvTipo"
        Me.AdvTipo.SecondaryDataFields = "IDTipo"
        Me.AdvTipo.Size = New System.Drawing.Size(100, 23)
        Me.AdvTipo.TabIndex = 11
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(412, 54)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(31, 13)
        Me.LblTipo.TabIndex = 10
        Me.LblTipo.Text = "Tipo"
        '
        'AdvFamilia
        '
        Me.AdvFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamilia.EntityName = "Familia"
        Me.AdvFamilia.Location = New System.Drawing.Point(662, 21)
        Me.AdvFamilia.Name = "AdvFamilia"
        Me.AdvFamilia.SecondaryDataFields = "IDFamilia"
        Me.AdvFamilia.Size = New System.Drawing.Size(100, 23)
        Me.AdvFamilia.TabIndex = 13
        '
        'LblFamilia
        '
        Me.LblFamilia.Location = New System.Drawing.Point(588, 26)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(46, 13)
        Me.LblFamilia.TabIndex = 12
        Me.LblFamilia.Text = "Familia"
        '
        'AdvSubFamilia
        '
        Me.AdvSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.AdvSubFamilia.EntityName = "SubFamilia"
        Me.AdvSubFamilia.Location = New System.Drawing.Point(662, 49)
        Me.AdvSubFamilia.Name = "AdvSubFamilia"
        Me.AdvSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.AdvSubFamilia.Size = New System.Drawing.Size(100, 23)
        Me.AdvSubFamilia.TabIndex = 15
        '
        'LblSubFamilia
        '
        Me.LblSubFamilia.Location = New System.Drawing.Point(588, 54)
        Me.LblSubFamilia.Name = "LblSubFamilia"
        Me.LblSubFamilia.Size = New System.Drawing.Size(67, 13)
        Me.LblSubFamilia.TabIndex = 14
        Me.LblSubFamilia.Text = "Subfamilia"
        '
        'pnlCabecera
        '
        Me.pnlCabecera.Controls.Add(Me.clbFechaInventario)
        Me.pnlCabecera.Controls.Add(Me.lblFechaCalculo)
        Me.pnlCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlCabecera.Location = New System.Drawing.Point(0, 0)
        Me.pnlCabecera.Name = "pnlCabecera"
        Me.pnlCabecera.Size = New System.Drawing.Size(810, 40)
        Me.pnlCabecera.TabIndex = 0
        '
        'clbFechaInventario
        '
        Me.clbFechaInventario.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaInventario.Location = New System.Drawing.Point(188, 13)
        Me.clbFechaInventario.Name = "clbFechaInventario"
        Me.clbFechaInventario.Size = New System.Drawing.Size(125, 21)
        Me.clbFechaInventario.TabIndex = 1
        '
        'lblFechaCalculo
        '
        Me.lblFechaCalculo.Location = New System.Drawing.Point(33, 17)
        Me.lblFechaCalculo.Name = "lblFechaCalculo"
        Me.lblFechaCalculo.Size = New System.Drawing.Size(149, 13)
        Me.lblFechaCalculo.TabIndex = 0
        Me.lblFechaCalculo.Text = "Fecha Cálculo Inventario"
        '
        'CIInventarioEnCurso
        '
        Me.AllowDynamicFilter = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(818, 500)
        Me.Name = "CIInventarioEnCurso"
        Me.Text = "CIInventarioEnCurso"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.FrmTotales.ResumeLayout(False)
        Me.FrmTotales.PerformLayout()
        Me.pnlCabecera.ResumeLayout(False)
        Me.pnlCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FrmTotales As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents AdvSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaInicioHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFechaInicioDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents LblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOrdenHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOrdenHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOrdenDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOrdenDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblTotales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotales As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotalSubContratacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbSubContratacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotalOperaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalOperaciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblTotalMateriales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NtbTotalMateriales As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents LblValorReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFechaCalculo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaInventario As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
