Partial Class MntoColectivo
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
        Me.MainPanel.suspendlayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDC" & _
            "olectivo""><Caption>Código</Caption><DataMember>IDColectivo</DataMember><Key>IDCo" & _
            "lectivo</Key><Position>0</Position><Width>118</Width></Column0><Column1 ID=""Des" & _
            "cColectivo""><Caption>Descripción</Caption><DataMember>DescColectivo</DataMember>" & _
            "<Key>DescColectivo</Key><Position>1</Position><Width>374</Width></Column1></Colu" & _
            "mns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHColectivo"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(512, 257)
        Me.Grid.ViewName = "vRHMntoColectivo"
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
        'MntoColectivo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 341)
        Me.EntityName = "RHColectivo"
        Me.Name = "MntoColectivo"
        Me.NavigationFields = "IDColectivo"
        Me.Text = "MntoColectivo"
        Me.ViewName = "vRHMntoColectivo"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
