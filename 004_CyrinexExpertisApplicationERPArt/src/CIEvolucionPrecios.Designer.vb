<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
        Partial Class CIEvolucionPrecios
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    Friend WithEvents Grid As Cyrinex.Expertis.Engine.UI.Grid

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.Grid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.MainPanel.SuspendLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Grid)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(675, 364)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(675, 364)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(210, 26)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'Grid
        '
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""FechaFactura""><Caption>Fecha Factura</Caption><DataMember>FechaFactura</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaFactura</Key><Position>0</Position><Width>98</Width></Column0><Column1 ID=""IDArticulo""><Caption>Artículo</Caption><DataMember>IDArticulo</DataMember><Key>IDArticulo</Key><Position>1</Position></Column1><Column2 ID=""DescArticulo""><Caption>Desc. Artículo</Caption><DataMember>DescArticulo</DataMember><Key>DescArticulo</Key><Position>2</Position><Width>200</Width></Column2><Column3 ID=""PrecioA""><Caption>Precio A</Caption><DataMember>PrecioA</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>PrecioA</Key><Position>3</Position><TextAlignment>Far</TextAlignment><Width>87</Width></Column3><Column4 ID=""Dto1""><Caption>Dto. 1</Caption><DataMember>Dto1</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>Dto1</Key><Position>4</Position><TextAlignment>Far</TextAlignment><Width>50</Width></Column4><Column5 ID=""Dto2""><Caption>Dto. 2</Caption><DataMember>Dto2</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>Dto2</Key><Position>5</Position><TextAlignment>Far</TextAlignment><Width>50</Width></Column5><Column6 ID=""Dto3""><Caption>Dto. 3</Caption><DataMember>Dto3</DataMember><HeaderAlignment>Far</HeaderAlignment><Key>Dto3</Key><Position>6</Position><TextAlignment>Far</TextAlignment><Width>50</Width></Column6></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Grid.EntityName = Nothing
        Me.Grid.Location = New System.Drawing.Point(0, 0)
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = Nothing
        Me.Grid.SecondaryDataFields = Nothing
        Me.Grid.Size = New System.Drawing.Size(675, 364)
        Me.Grid.TabIndex = 0
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'CIEvolucionPrecios
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(683, 448)
        Me.Name = "CIEvolucionPrecios"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
