Partial Public Class EstadoHomologacion
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout_Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(592, 273)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(600, 24)
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout_Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEstadoH" & _
        "omologacion""><Caption>Código </Caption><DataMember>IDEstadoHomologacion</DataMem" & _
        "ber><Key>IDEstadoHomologacion</Key><Position>0</Position></Column0><Column1 ID=""" & _
        "DescEstadoHomologacion""><Caption>Estado Homologación</Caption><DataMember>DescE" & _
        "stadoHomologacion</DataMember><Key>DescEstadoHomologacion</Key><Position>1</Posit" & _
        "ion><Width>319</Width></Column1><Column2 ID=""Expedible""><Caption>Expedible</Cap" & _
        "tion><ColumnType>CheckBox</ColumnType><DataMember>Expedible</DataMember><EditType" & _
        ">CheckBox</EditType><Key>Expedible</Key><Position>2</Position><Width>73</Width></" & _
        "Column2><Column3 ID=""FechaCreacionAudi""><Caption>FechaCreacionAudi</Caption><Da" & _
        "taMember>FechaCreacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupF" & _
        "ormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>" & _
        "FechaCreacionAudi</Key><Position>3</Position><Visible>False</Visible></Column3><C" & _
        "olumn4 ID=""FechaModificacionAudi""><Caption>FechaModificacionAudi</Caption><Data" & _
        "Member>FechaModificacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroup" & _
        "FormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>" & _
        "FechaModificacionAudi</Key><Position>4</Position><Visible>False</Visible></Column" & _
        "4><Column5 ID=""UsuarioAudi""><Caption>UsuarioAudi</Caption><DataMember>UsuarioAu" & _
        "di</DataMember><Key>UsuarioAudi</Key><Position>5</Position><Visible>False</Visibl" & _
        "e></Column5></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout_Grid_DesignTimeLayout
        Me.Grid.EntityName = "EstadoHomologacion"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(592, 273)
        Me.Grid.ViewName = "tbMaestroEstadoHomologacion"
        '
        'EstadoHomologacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(600, 357)
        Me.EntityName = "EstadoHomologacion"
        Me.Name = "EstadoHomologacion"
        Me.NavigationFields = "IDEstadoHomologacion"
        Me.ViewName = "tbMaestroEstadoHomologacion"
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
