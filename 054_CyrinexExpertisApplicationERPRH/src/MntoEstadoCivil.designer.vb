Partial Class MntoEstadoCivil
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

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
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEstadoC" & _
            "ivil""><Caption>Código</Caption><DataMember>IDEstadoCivil</DataMember><Key>IDEsta" & _
            "doCivil</Key><Position>0</Position><Width>70</Width></Column0><Column1 ID=""Desc" & _
            "EstadoCivil""><Caption>Descripción</Caption><DataMember>DescEstadoCivil</DataMemb" & _
            "er><Key>DescEstadoCivil</Key><Position>1</Position><Width>228</Width></Column1></" & _
            "Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""Sor" & _
            "tKey0""><ColIndex>0</ColIndex><SortOrder>Descending</SortOrder></SortKey0></SortK" & _
            "eys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "RHEstadoCivil"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(318, 202)
        Me.Grid.ViewName = "vRHMntoEstadoCivil"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(350, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(318, 202)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(350, 26)
        '
        'MntoEstadoCivil
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(350, 286)
        Me.EntityName = "RHEstadoCivil"
        Me.Name = "MntoEstadoCivil"
        Me.NavigationFields = "IDEstadoCivil"
        Me.Text = "MntoEstadoCivil"
        Me.ViewName = "vRHMntoEstadoCivil"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
