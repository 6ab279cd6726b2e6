Partial Class MntoContratoSS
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
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDContra"& _
            "toSS""><Caption>Código</Caption><DataMember>IDContratoSS</DataMember><Key>IDCont"& _
            "ratoSS</Key><Position>0</Position><Width>55</Width></Column0><Column1 ID=""DescC"& _
            "ontratoSS""><Caption>Descripción</Caption><DataMember>DescContratoSS</DataMember>"& _
            "<Key>DescContratoSS</Key><Position>1</Position><Width>210</Width></Column1><Col"& _
            "umn2 ID=""RealDecreto""><Caption>Real Decreto</Caption><DataMember>RealDecreto</"& _
            "DataMember><Key>RealDecreto</Key><Position>2</Position><Width>95</Width></Column"& _
            "2><Column3 ID=""Vigente""><Caption>Vigente</Caption><ColumnType>CheckBox</ColumnT"& _
            "ype><DataMember>Vigente</DataMember><EditType>CheckBox</EditType><HeaderAlignmen"& _
            "t>Center</HeaderAlignment><Key>Vigente</Key><Position>3</Position><TextAlignment"& _
            ">Center</TextAlignment><Width>64</Width></Column3><Column4 ID=""Temporal""><Capti"& _
            "on>Temporal</Caption><ColumnType>CheckBox</ColumnType><DataMember>Temporal</Data"& _
            "Member><EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAlignment><Ke"& _
            "y>Temporal</Key><Position>4</Position><Width>68</Width></Column4></Columns><Grou"& _
            "pCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHContratoSS"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(512, 257)
        Me.Grid.ViewName = "vRHMntoContratoSS"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(512, 257)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(544, 24)
        '
        'ToolBar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MntoContratoSS
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 341)
        Me.EntityName = "RHContratoSS"
        Me.Name = "MntoContratoSS"
        Me.NavigationFields = "IdContratoSS"
        Me.ViewName = "vRHMntoContratoSS"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(false)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
