Partial Class MntoContratoInem
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Codigo generado por el Diseñador de Windows Forms "

    'GridMnto reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As New Janus.Windows.GridEX.GridEXLayout
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDContra"& _ 
    "toInem""><Caption>Código</Caption><DataMember>IDContratoInem</DataMember><Key>IDC"& _ 
    "ontratoInem</Key><Position>0</Position><Width>88</Width></Column0><Column1 ID=""D"& _ 
    "escContratoInem""><Caption>Descripción</Caption><DataMember>DescContratoInem</Da"& _ 
    "taMember><Key>DescContratoInem</Key><Position>1</Position><Width>404</Width></Co"& _ 
    "lumn1></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 I"& _ 
    "D=""SortKey0""><ColIndex>0</ColIndex><SortOrder>Descending</SortOrder></SortKey0"& _ 
    "></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHContratoInem"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(512, 257)
        Me.Grid.ViewName = "vRHMntoContratoInem"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(544, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(512, 257)
        '
        'ToolBar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MntoContratoInem
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 341)
        Me.EntityName = "RHContratoInem"
        Me.Name = "MntoContratoInem"
        Me.NavigationFields = "IdContratoInem"
        Me.Text = "MntoContratoInem"
        Me.ViewName = "vRHMntoContratoInem"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(false)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
