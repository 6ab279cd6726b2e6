Partial Class MntoEstadoAval
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout12 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout12.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAvalEsta" & _
            "do""><Caption>Estado Aval</Caption><DataMember>IDAvalEstado</DataMember><Key>IDAv" & _
            "alEstado</Key><Position>0</Position><Width>82</Width></Column0><Column1 ID=""Des" & _
            "cAvalEstado""><Caption>Descripción</Caption><DataMember>DescAvalEstado</DataMembe" & _
            "r><Key>DescAvalEstado</Key><MaxLength>100</MaxLength><Position>1</Position><Widt" & _
            "h>350</Width></Column1></Columns><GroupCondition ID="""" /></RootTable></GridEXLay" & _
            "outData>"
        Me.Grid.DesignTimeLayout = GridEXLayout12
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "EstadoAval"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.ViewName = "tbMaestroAvalEstado"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(544, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MntoEstadoAval
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.EntityName = "EstadoAval"
        Me.Name = "MntoEstadoAval"
        Me.Text = "MntoEstadoAval"
        Me.NavigationFields = "IDAvalEstado"
        Me.ViewName = "tbMaestroAvalEstado"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
