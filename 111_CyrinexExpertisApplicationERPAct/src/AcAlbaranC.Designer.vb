<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AcAlbaranC
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Friend WithEvents FwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIdProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAlbaran""><Caption>Albarán</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</Key><Position>0</Position><TextAlignment>Near</TextAlignment><Visible>False</Visible><Width>67</Width></Column0><Column1 ID=""NAlbaran""><Caption>Albaran</Caption><DataMember>NAlbaran</DataMember><Key>NAlbaran</Key><Position>1</Position></Column1><Column2 ID=""FechaAlbaran""><Caption>Fecha</Caption><DataMember>FechaAlbaran</DataMember><Key>FechaAlbaran</Key><Position>2</Position><TextAlignment>Near</TextAlignment></Column2><Column3 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedor</DataMember><Key>IDProveedor</Key><Position>3</Position><TextAlignment>Near</TextAlignment></Column3><Column4 ID=""DescProveedor""><Caption>Desc. Proveedor</Caption><DataMember>DescProveedor</DataMember><Key>DescProveedor</Key><Position>4</Position><TextAlignment>Near</TextAlignment><Width>367</Width></Column4><Column5 ID=""NMovimiento""><Caption>Nº Movimiento</Caption><DataMember>NMovimiento</DataMember><Key>NMovimiento</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column5><Column6 ID=""EstadoStock""><Caption>Estado Stock</Caption><DataMember>EstadoStock</DataMember><Key>EstadoStock</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column6></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>0</ColIndex><SortOrder>Descending</SortOrder></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout2
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "AlbaranCompraCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDAlbaran"
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = "IDAlbaran"
        Me.Grid.SecondaryDataFields = "IDAlbaran"
        Me.Grid.Size = New System.Drawing.Size(688, 329)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmActualizacionAlbaranCompra"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.FwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.FwiIdProveedor)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 329)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 96)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 329)
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 425)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.[False]
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.[True]
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(256, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 425)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'FwiAlbaranHasta
        '
        Me.FwiAlbaranHasta.EntityName = "AlbaranCompraCabecera"
        Me.FwiAlbaranHasta.Location = New System.Drawing.Point(82, 70)
        Me.FwiAlbaranHasta.Name = "FwiAlbaranHasta"
        Me.FwiAlbaranHasta.SecondaryDataFields = "NAlbaran"
        Me.FwiAlbaranHasta.Size = New System.Drawing.Size(150, 21)
        Me.FwiAlbaranHasta.TabIndex = 6
        '
        'lblFwiAlbaranHasta
        '
        Me.lblFwiAlbaranHasta.Location = New System.Drawing.Point(7, 70)
        Me.lblFwiAlbaranHasta.Name = "lblFwiAlbaranHasta"
        Me.lblFwiAlbaranHasta.Size = New System.Drawing.Size(61, 17)
        Me.lblFwiAlbaranHasta.TabIndex = 0
        Me.lblFwiAlbaranHasta.Text = "Albarán <"
        '
        'FwiAlbaranDesde
        '
        Me.FwiAlbaranDesde.EntityName = "AlbaranCompraCabecera"
        Me.FwiAlbaranDesde.Location = New System.Drawing.Point(82, 47)
        Me.FwiAlbaranDesde.Name = "FwiAlbaranDesde"
        Me.FwiAlbaranDesde.SecondaryDataFields = "NAlbaran"
        Me.FwiAlbaranDesde.Size = New System.Drawing.Size(150, 21)
        Me.FwiAlbaranDesde.TabIndex = 1
        '
        'lblFwiAlbaranDesde
        '
        Me.lblFwiAlbaranDesde.Location = New System.Drawing.Point(8, 46)
        Me.lblFwiAlbaranDesde.Name = "lblFwiAlbaranDesde"
        Me.lblFwiAlbaranDesde.Size = New System.Drawing.Size(61, 17)
        Me.lblFwiAlbaranDesde.TabIndex = 7
        Me.lblFwiAlbaranDesde.Text = "Albarán >"
        '
        'FwiIdProveedor
        '
        Me.FwiIdProveedor.EntityName = "Proveedor"
        Me.FwiIdProveedor.Location = New System.Drawing.Point(82, 24)
        Me.FwiIdProveedor.Name = "FwiIdProveedor"
        Me.FwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIdProveedor.Size = New System.Drawing.Size(150, 21)
        Me.FwiIdProveedor.TabIndex = 0
        '
        'lblFwiIdProveedor
        '
        Me.lblFwiIdProveedor.Location = New System.Drawing.Point(8, 24)
        Me.lblFwiIdProveedor.Name = "lblFwiIdProveedor"
        Me.lblFwiIdProveedor.Size = New System.Drawing.Size(62, 17)
        Me.lblFwiIdProveedor.TabIndex = 9
        Me.lblFwiIdProveedor.Text = "Proveedor"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(584, 70)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaHasta.TabIndex = 5
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(499, 70)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.lblfwiFechaHasta.TabIndex = 11
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(584, 47)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaDesde.TabIndex = 2
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(499, 47)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.lblfwiFechaDesde.TabIndex = 12
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'AcAlbaranC
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "AlbaranCompraCabecera"
        Me.KeyField = "IDAlbaran"
        Me.Name = "AcAlbaranC"
        Me.UseCheck = True
        Me.ViewName = "VFrmActualizacionAlbaranCompra"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
