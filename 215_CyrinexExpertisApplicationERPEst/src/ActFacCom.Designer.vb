<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActFacCom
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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ActFacCom))
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout6 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.lblFacturaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFacturaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxFechaFacturaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxFechaFacturaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advIDFacturaHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFacturaDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblContador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMercado = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblZona = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxEstado = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advIDMercado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDZona = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblPais = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDPais = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblServicio349 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxServicios349 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEnviar349 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEnviar349 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblOpeTriangular = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxOpeTriangular = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblEnviar347 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxEnviar347 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.cbxEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxServicios349, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEnviar349, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxOpeTriangular, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxEnviar347, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxServicios349)
        Me.FilterPanel.Controls.Add(Me.cbxOpeTriangular)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Controls.Add(Me.cbxFechaFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.cbxFechaFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.advIDFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.advIDFacturaDesde)
        Me.FilterPanel.Controls.Add(Me.lblOpeTriangular)
        Me.FilterPanel.Controls.Add(Me.lblEnviar347)
        Me.FilterPanel.Controls.Add(Me.cbxEnviar347)
        Me.FilterPanel.Controls.Add(Me.lblServicio349)
        Me.FilterPanel.Controls.Add(Me.lblEnviar349)
        Me.FilterPanel.Controls.Add(Me.cbxEnviar349)
        Me.FilterPanel.Controls.Add(Me.lblPais)
        Me.FilterPanel.Controls.Add(Me.advIDPais)
        Me.FilterPanel.Controls.Add(Me.lblContador)
        Me.FilterPanel.Controls.Add(Me.lblEstado)
        Me.FilterPanel.Controls.Add(Me.lblMercado)
        Me.FilterPanel.Controls.Add(Me.lblZona)
        Me.FilterPanel.Controls.Add(Me.lblProveedor)
        Me.FilterPanel.Controls.Add(Me.advIDContador)
        Me.FilterPanel.Controls.Add(Me.cbxEstado)
        Me.FilterPanel.Controls.Add(Me.advIDMercado)
        Me.FilterPanel.Controls.Add(Me.advIDZona)
        Me.FilterPanel.Controls.Add(Me.lblFacturaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFacturaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 309)
        Me.FilterPanel.Size = New System.Drawing.Size(771, 127)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(771, 309)
        '
        'Grid
        '
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "FacturaCompraCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDFactura"
        Me.Grid.PrimaryDataFields = "IDFactura"
        Me.Grid.Size = New System.Drawing.Size(771, 309)
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vFrmActualizarFacturaCompra"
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
        Me.Toolbar.Size = New System.Drawing.Size(391, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(771, 436)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(771, 436)
        '
        'lblFacturaHasta
        '
        Me.lblFacturaHasta.Location = New System.Drawing.Point(8, 53)
        Me.lblFacturaHasta.Name = "lblFacturaHasta"
        Me.lblFacturaHasta.Size = New System.Drawing.Size(102, 13)
        Me.lblFacturaHasta.TabIndex = 44
        Me.lblFacturaHasta.Text = "Nº Factura Hasta"
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(8, 103)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(121, 13)
        Me.lblFechaHasta.TabIndex = 41
        Me.lblFechaHasta.Text = "Fecha Factura Hasta"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(8, 79)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(125, 13)
        Me.lblFechaDesde.TabIndex = 42
        Me.lblFechaDesde.Text = "Fecha Factura Desde"
        '
        'lblFacturaDesde
        '
        Me.lblFacturaDesde.Location = New System.Drawing.Point(8, 27)
        Me.lblFacturaDesde.Name = "lblFacturaDesde"
        Me.lblFacturaDesde.Size = New System.Drawing.Size(106, 13)
        Me.lblFacturaDesde.TabIndex = 43
        Me.lblFacturaDesde.Text = "Nº Factura Desde"
        '
        'cbxFechaFacturaHasta
        '
        Me.cbxFechaFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFacturaHasta.Location = New System.Drawing.Point(110, 98)
        Me.cbxFechaFacturaHasta.Name = "cbxFechaFacturaHasta"
        Me.cbxFechaFacturaHasta.Size = New System.Drawing.Size(97, 21)
        Me.cbxFechaFacturaHasta.TabIndex = 3
        '
        'cbxFechaFacturaDesde
        '
        Me.cbxFechaFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.cbxFechaFacturaDesde.Location = New System.Drawing.Point(110, 74)
        Me.cbxFechaFacturaDesde.Name = "cbxFechaFacturaDesde"
        Me.cbxFechaFacturaDesde.Size = New System.Drawing.Size(97, 21)
        Me.cbxFechaFacturaDesde.TabIndex = 2
        '
        'advIDFacturaHasta
        '
        Me.advIDFacturaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFacturaHasta.EntityName = "FacturaCompraCabecera"
        Me.advIDFacturaHasta.Location = New System.Drawing.Point(110, 48)
        Me.advIDFacturaHasta.Name = "advIDFacturaHasta"
        Me.advIDFacturaHasta.SecondaryDataFields = "NFactura"
        Me.advIDFacturaHasta.Size = New System.Drawing.Size(97, 23)
        Me.advIDFacturaHasta.TabIndex = 1
        '
        'advIDFacturaDesde
        '
        Me.advIDFacturaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFacturaDesde.EntityName = "FacturaCompraCabecera"
        Me.advIDFacturaDesde.Location = New System.Drawing.Point(110, 22)
        Me.advIDFacturaDesde.Name = "advIDFacturaDesde"
        Me.advIDFacturaDesde.SecondaryDataFields = "NFactura"
        Me.advIDFacturaDesde.Size = New System.Drawing.Size(97, 23)
        Me.advIDFacturaDesde.TabIndex = 0
        '
        'lblContador
        '
        Me.lblContador.Location = New System.Drawing.Point(403, 53)
        Me.lblContador.Name = "lblContador"
        Me.lblContador.Size = New System.Drawing.Size(60, 13)
        Me.lblContador.TabIndex = 45
        Me.lblContador.Text = "Contador"
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(403, 28)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(84, 13)
        Me.lblEstado.TabIndex = 50
        Me.lblEstado.Text = "Contabilizado"
        '
        'lblMercado
        '
        Me.lblMercado.Location = New System.Drawing.Point(225, 53)
        Me.lblMercado.Name = "lblMercado"
        Me.lblMercado.Size = New System.Drawing.Size(55, 13)
        Me.lblMercado.TabIndex = 52
        Me.lblMercado.Text = "Mercado"
        '
        'lblZona
        '
        Me.lblZona.Location = New System.Drawing.Point(225, 80)
        Me.lblZona.Name = "lblZona"
        Me.lblZona.Size = New System.Drawing.Size(36, 13)
        Me.lblZona.TabIndex = 53
        Me.lblZona.Text = "Zona"
        '
        'lblProveedor
        '
        Me.lblProveedor.Location = New System.Drawing.Point(225, 28)
        Me.lblProveedor.Name = "lblProveedor"
        Me.lblProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblProveedor.TabIndex = 54
        Me.lblProveedor.Text = "Proveedor"
        '
        'advIDContador
        '
        Me.advIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.advIDContador.EntityName = "EntidadContador"
        Me.advIDContador.Location = New System.Drawing.Point(490, 48)
        Me.advIDContador.Name = "advIDContador"
        Me.advIDContador.SecondaryDataFields = "IDContador"
        Me.advIDContador.Size = New System.Drawing.Size(87, 23)
        Me.advIDContador.TabIndex = 9
        '
        'cbxEstado
        '
        Me.cbxEstado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout2.LayoutString = resources.GetString("cbxEstado_DesignTimeLayout.LayoutString")
        Me.cbxEstado.DesignTimeLayout = GridEXLayout2
        Me.cbxEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEstado.Location = New System.Drawing.Point(490, 24)
        Me.cbxEstado.Name = "cbxEstado"
        Me.cbxEstado.SelectedIndex = -1
        Me.cbxEstado.SelectedItem = Nothing
        Me.cbxEstado.Size = New System.Drawing.Size(87, 21)
        Me.cbxEstado.TabIndex = 8
        '
        'advIDMercado
        '
        Me.advIDMercado.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMercado.EntityName = "Mercado"
        Me.advIDMercado.Location = New System.Drawing.Point(289, 48)
        Me.advIDMercado.Name = "advIDMercado"
        Me.advIDMercado.SecondaryDataFields = "IDMercado"
        Me.advIDMercado.Size = New System.Drawing.Size(96, 23)
        Me.advIDMercado.TabIndex = 5
        '
        'advIDZona
        '
        Me.advIDZona.DisabledBackColor = System.Drawing.Color.White
        Me.advIDZona.EntityName = "Zona"
        Me.advIDZona.Location = New System.Drawing.Point(289, 74)
        Me.advIDZona.Name = "advIDZona"
        Me.advIDZona.SecondaryDataFields = "IDZona"
        Me.advIDZona.Size = New System.Drawing.Size(96, 23)
        Me.advIDZona.TabIndex = 6
        '
        'advIDProveedor
        '
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(289, 22)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(96, 23)
        Me.advIDProveedor.TabIndex = 4
        '
        'lblPais
        '
        Me.lblPais.Location = New System.Drawing.Point(225, 105)
        Me.lblPais.Name = "lblPais"
        Me.lblPais.Size = New System.Drawing.Size(30, 13)
        Me.lblPais.TabIndex = 56
        Me.lblPais.Text = "Pais"
        '
        'advIDPais
        '
        Me.advIDPais.DisabledBackColor = System.Drawing.Color.White
        Me.advIDPais.EntityName = "Pais"
        Me.advIDPais.Location = New System.Drawing.Point(289, 100)
        Me.advIDPais.Name = "advIDPais"
        Me.advIDPais.SecondaryDataFields = "IDPais"
        Me.advIDPais.Size = New System.Drawing.Size(96, 23)
        Me.advIDPais.TabIndex = 7
        '
        'lblServicio349
        '
        Me.lblServicio349.Location = New System.Drawing.Point(596, 76)
        Me.lblServicio349.Name = "lblServicio349"
        Me.lblServicio349.Size = New System.Drawing.Size(78, 13)
        Me.lblServicio349.TabIndex = 64
        Me.lblServicio349.Text = "Servicio 349"
        '
        'cbxServicios349
        '
        Me.cbxServicios349.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout3.LayoutString = resources.GetString("cbxServicios349_DesignTimeLayout.LayoutString")
        Me.cbxServicios349.DesignTimeLayout = GridEXLayout3
        Me.cbxServicios349.DisabledBackColor = System.Drawing.Color.White
        Me.cbxServicios349.Location = New System.Drawing.Point(673, 72)
        Me.cbxServicios349.Name = "cbxServicios349"
        Me.cbxServicios349.SelectedIndex = -1
        Me.cbxServicios349.SelectedItem = Nothing
        Me.cbxServicios349.Size = New System.Drawing.Size(87, 21)
        Me.cbxServicios349.TabIndex = 12
        '
        'lblEnviar349
        '
        Me.lblEnviar349.Location = New System.Drawing.Point(596, 52)
        Me.lblEnviar349.Name = "lblEnviar349"
        Me.lblEnviar349.Size = New System.Drawing.Size(68, 13)
        Me.lblEnviar349.TabIndex = 62
        Me.lblEnviar349.Text = "Enviar 349"
        '
        'cbxEnviar349
        '
        Me.cbxEnviar349.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout4.LayoutString = resources.GetString("cbxEnviar349_DesignTimeLayout.LayoutString")
        Me.cbxEnviar349.DesignTimeLayout = GridEXLayout4
        Me.cbxEnviar349.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEnviar349.Location = New System.Drawing.Point(673, 48)
        Me.cbxEnviar349.Name = "cbxEnviar349"
        Me.cbxEnviar349.SelectedIndex = -1
        Me.cbxEnviar349.SelectedItem = Nothing
        Me.cbxEnviar349.Size = New System.Drawing.Size(87, 21)
        Me.cbxEnviar349.TabIndex = 11
        '
        'lblOpeTriangular
        '
        Me.lblOpeTriangular.Location = New System.Drawing.Point(596, 100)
        Me.lblOpeTriangular.Name = "lblOpeTriangular"
        Me.lblOpeTriangular.Size = New System.Drawing.Size(91, 13)
        Me.lblOpeTriangular.TabIndex = 68
        Me.lblOpeTriangular.Text = "Ope Triangular"
        '
        'cbxOpeTriangular
        '
        Me.cbxOpeTriangular.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout5.LayoutString = resources.GetString("cbxOpeTriangular_DesignTimeLayout.LayoutString")
        Me.cbxOpeTriangular.DesignTimeLayout = GridEXLayout5
        Me.cbxOpeTriangular.DisabledBackColor = System.Drawing.Color.White
        Me.cbxOpeTriangular.Location = New System.Drawing.Point(673, 96)
        Me.cbxOpeTriangular.Name = "cbxOpeTriangular"
        Me.cbxOpeTriangular.SelectedIndex = -1
        Me.cbxOpeTriangular.SelectedItem = Nothing
        Me.cbxOpeTriangular.Size = New System.Drawing.Size(87, 21)
        Me.cbxOpeTriangular.TabIndex = 13
        '
        'lblEnviar347
        '
        Me.lblEnviar347.Location = New System.Drawing.Point(596, 28)
        Me.lblEnviar347.Name = "lblEnviar347"
        Me.lblEnviar347.Size = New System.Drawing.Size(68, 13)
        Me.lblEnviar347.TabIndex = 66
        Me.lblEnviar347.Text = "Enviar 347"
        '
        'cbxEnviar347
        '
        Me.cbxEnviar347.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        GridEXLayout6.LayoutString = resources.GetString("cbxEnviar347_DesignTimeLayout.LayoutString")
        Me.cbxEnviar347.DesignTimeLayout = GridEXLayout6
        Me.cbxEnviar347.DisabledBackColor = System.Drawing.Color.White
        Me.cbxEnviar347.Location = New System.Drawing.Point(673, 24)
        Me.cbxEnviar347.Name = "cbxEnviar347"
        Me.cbxEnviar347.SelectedIndex = -1
        Me.cbxEnviar347.SelectedItem = Nothing
        Me.cbxEnviar347.Size = New System.Drawing.Size(87, 21)
        Me.cbxEnviar347.TabIndex = 10
        '
        'ActFacCom
        '
        Me.AllowUpdate = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 524)
        Me.EntityName = "FacturaCompraCabecera"
        Me.KeyField = "IDFactura"
        Me.Name = "ActFacCom"
        Me.Text = "Actualizar Factura de Compras"
        Me.UseCheck = True
        Me.ViewName = "vFrmActualizarFacturaCompra"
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
        CType(Me.cbxServicios349, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEnviar349, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxOpeTriangular, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxEnviar347, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblFacturaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFacturaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFacturaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaFacturaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents advIDFacturaHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFacturaDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblPais As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMercado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblZona As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advIDMercado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDZona As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOpeTriangular As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxOpeTriangular As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEnviar347 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEnviar347 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblServicio349 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxServicios349 As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEnviar349 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEnviar349 As Cyrinex.Expertis.Engine.UI.ComboBox
End Class
