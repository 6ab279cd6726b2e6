<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActAlbaranV
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents FwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiAlbaranHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiAlbaranDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FwiIdCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblFwiIdCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblcFwiIdCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim layout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiAlbaranHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiAlbaranDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIdCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIdCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIdCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Grid
        '
        layout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAlbaran" & _
            """><Caption>Albarán</Caption><DataMember>IDAlbaran</DataMember><Key>IDAlbaran</K" & _
            "ey><Position>0</Position><TextAlignment>Near</TextAlignment><Visible>False</Visib" & _
            "le></Column0><Column1 ID=""NAlbaran""><Caption>Albaran</Caption><DataMember>NAlba" & _
            "ran</DataMember><Key>NAlbaran</Key><Position>1</Position></Column1><Column2 ID=""" & _
            "FechaAlbaran""><Caption>Fecha Albarán</Caption><DataMember>FechaAlbaran</DataMembe" & _
            "r><Key>FechaAlbaran</Key><Position>2</Position><TextAlignment>Near</TextAlignment" & _
            "></Column2><Column3 ID=""IDCliente""><Caption>Cliente</Caption><DataMember>IDClien" & _
            "te</DataMember><Key>IDCliente</Key><Position>3</Position><TextAlignment>Near</Tex" & _
            "tAlignment></Column3><Column4 ID=""DescCliente""><Caption>Desc. Cliente</Caption>" & _
            "<DataMember>DescCliente</DataMember><Key>DescCliente</Key><Position>4</Position><" & _
            "TextAlignment>Near</TextAlignment><Width>333</Width></Column4><Column5 ID=""Estado" & _
            "Stock""><Caption>Estado Stock</Caption><DataMember>EstadoStock</DataMember><Key>Es" & _
            "tadoStock</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Visible>F" & _
            "alse</Visible></Column5><Column6 ID=""NMovimiento""><Caption>Nº Movimiento</Capti" & _
            "on><DataMember>NMovimiento</DataMember><Key>NMovimiento</Key><Position>6</Positio" & _
            "n><TextAlignment>Far</TextAlignment><Visible>False</Visible></Column6><Column7 ID" & _
            "=""Marca""><Caption>Marca</Caption><DataMember>Marca</DataMember><Key>Marca</Key>" & _
            "<Position>7</Position><TextAlignment>Far</TextAlignment><Visible>False</Visible><" & _
            "/Column7></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = layout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "AlbaranVentaCabecera"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDAlbaran"
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = "IDAlbaran"
        Me.Grid.SecondaryDataFields = "IDAlbaran"
        Me.Grid.Size = New System.Drawing.Size(696, 361)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "VFrmActualizacionAlbaranVenta"
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(696, 361)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblFwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.lblFwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblfwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.FwiAlbaranHasta)
        Me.FilterPanel.Controls.Add(Me.FwiAlbaranDesde)
        Me.FilterPanel.Controls.Add(Me.lblcFwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.FwiIdCliente)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 361)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(696, 96)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(81, 26)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(266, 26)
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
        'MainPanel
        '
        Me.MainPanel.Location = New System.Drawing.Point(0, 52)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(696, 457)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'FwiAlbaranHasta
        '
        Me.FwiAlbaranHasta.EntityName = "AlbaranVentaCabecera"
        Me.FwiAlbaranHasta.Location = New System.Drawing.Point(74, 68)
        Me.FwiAlbaranHasta.Name = "FwiAlbaranHasta"
        Me.FwiAlbaranHasta.SecondaryDataFields = "NAlbaran"
        Me.FwiAlbaranHasta.Size = New System.Drawing.Size(158, 21)
        Me.FwiAlbaranHasta.TabIndex = 2
        '
        'lblFwiAlbaranHasta
        '
        Me.lblFwiAlbaranHasta.Location = New System.Drawing.Point(8, 68)
        Me.lblFwiAlbaranHasta.Name = "lblFwiAlbaranHasta"
        Me.lblFwiAlbaranHasta.Size = New System.Drawing.Size(61, 17)
        Me.lblFwiAlbaranHasta.TabIndex = 0
        Me.lblFwiAlbaranHasta.Text = "Albarán <"
        '
        'FwiAlbaranDesde
        '
        Me.FwiAlbaranDesde.EntityName = "AlbaranVentaCabecera"
        Me.FwiAlbaranDesde.Location = New System.Drawing.Point(74, 44)
        Me.FwiAlbaranDesde.Name = "FwiAlbaranDesde"
        Me.FwiAlbaranDesde.SecondaryDataFields = "NAlbaran"
        Me.FwiAlbaranDesde.Size = New System.Drawing.Size(158, 21)
        Me.FwiAlbaranDesde.TabIndex = 1
        '
        'lblFwiAlbaranDesde
        '
        Me.lblFwiAlbaranDesde.Location = New System.Drawing.Point(8, 46)
        Me.lblFwiAlbaranDesde.Name = "lblFwiAlbaranDesde"
        Me.lblFwiAlbaranDesde.Size = New System.Drawing.Size(61, 17)
        Me.lblFwiAlbaranDesde.TabIndex = 3
        Me.lblFwiAlbaranDesde.Text = "Albarán >"
        '
        'FwiIdCliente
        '
        Me.FwiIdCliente.EntityName = "Cliente"
        Me.FwiIdCliente.Location = New System.Drawing.Point(74, 19)
        Me.FwiIdCliente.Name = "FwiIdCliente"
        Me.FwiIdCliente.SecondaryDataFields = "IDCliente"
        Me.FwiIdCliente.Size = New System.Drawing.Size(158, 21)
        Me.FwiIdCliente.TabIndex = 0
        '
        'lblFwiIdCliente
        '
        Me.lblFwiIdCliente.Location = New System.Drawing.Point(11, 21)
        Me.lblFwiIdCliente.Name = "lblFwiIdCliente"
        Me.lblFwiIdCliente.Size = New System.Drawing.Size(43, 17)
        Me.lblFwiIdCliente.TabIndex = 5
        Me.lblFwiIdCliente.Text = "Cliente"
        '
        'lblcFwiIdCliente
        '
        Me.TryDataBinding(Me.lblcFwiIdCliente, New System.Windows.Forms.Binding("Text", Me.FwiIdCliente, "DescCliente"))
        Me.lblcFwiIdCliente.Location = New System.Drawing.Point(245, 19)
        Me.lblcFwiIdCliente.Name = "lblcFwiIdCliente"
        Me.lblcFwiIdCliente.Size = New System.Drawing.Size(323, 21)
        Me.lblcFwiIdCliente.TabIndex = 6
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(336, 68)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaHasta.TabIndex = 5
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(248, 68)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(74, 17)
        Me.lblfwiFechaHasta.TabIndex = 7
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(336, 44)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(100, 21)
        Me.fwiFechaDesde.TabIndex = 6
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(248, 46)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(76, 17)
        Me.lblfwiFechaDesde.TabIndex = 8
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'ActAlbaranV
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 509)
        Me.EntityName = "AlbaranVentaCabecera"
        Me.KeyField = "IDAlbaran"
        Me.Name = "ActAlbaranV"
        Me.UseCheck = True
        Me.ViewName = "VFrmActualizacionAlbaranVenta"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
