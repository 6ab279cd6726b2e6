Partial Class MntoClaseAval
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
        GridEXLayout12.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAvalClas" & _
            "e""><Caption>Clase Aval</Caption><DataMember>IDAvalClase</DataMember><Key>IDAvalC" & _
            "lase</Key><Position>0</Position><Width>74</Width></Column0><Column1 ID=""DescAva" & _
            "lClase""><Caption>Descripción</Caption><DataMember>DescAvalClase</DataMember><Key" & _
            ">DescAvalClase</Key><MaxLength>100</MaxLength><Position>1</Position><Width>350</" & _
            "Width></Column1><Column2 ID=""FechaCreacionAudi""><Caption>FechaCreacionAudi</Cap" & _
            "tion><DataMember>FechaCreacionAudi</DataMember><DefaultGroupFormatString>d</Defau" & _
            "ltGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaCreacionAudi</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""FechaMo" & _
            "dificacionAudi""><Caption>FechaModificacionAudi</Caption><DataMember>FechaModifica" & _
            "cionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditT" & _
            "ype>CalendarCombo</EditType><Key>FechaModificacionAudi</Key><Position>3</Position" & _
            "><Visible>False</Visible></Column3><Column4 ID=""UsuarioAudi""><Caption>UsuarioAu" & _
            "di</Caption><DataMember>UsuarioAudi</DataMember><Key>UsuarioAudi</Key><Position>4" & _
            "</Position><Visible>False</Visible></Column4></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout12
        Me.Grid.EntityName = "ClaseAval"
        Me.Grid.Name = "Grid"
        Me.Grid.ViewName = "tbMaestroAvalClase"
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
        'MntoClaseAval
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.EntityName = "ClaseAval"
        Me.Name = "MntoClaseAval"
        Me.Text = "MntoClaseAval"
        Me.NavigationFields = "IDAvalClase"
        Me.ViewName = "tbMaestroAvalClase"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
