Imports Cyrinex.Expertis.Engine.UI

Partial Class MntoCNAE
    Inherits GridMnto

#Region " Windows Form Designer generated code "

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
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        Grid_DesignTimeLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCNAE"">" & _
        "<Caption>C.N.A.E.</Caption><DataMember>IDCNAE</DataMember><Key>IDCNAE</Key><Posi" & _
        "tion>0</Position><Width>119</Width></Column0><Column1 ID=""DescCNAE""><Caption>D" & _
        "esc. C.N.A.E.</Caption><DataMember>DescCNAE</DataMember><Key>DescCNAE</Key><Posit" & _
        "ion>1</Position><Width>354</Width></Column1><Column2 ID=""FechaCreacionAudi""><Ca" & _
        "ption>FechaCreacionAudi</Caption><DataMember>FechaCreacionAudi</DataMember><Defau" & _
        "ltGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType" & _
        "><FormatString>d</FormatString><Key>FechaCreacionAudi</Key><Position>2</Position>" & _
        "<Visible>False</Visible></Column2><Column3 ID=""FechaModificacionAudi""><Caption" & _
        ">FechaModificacionAudi</Caption><DataMember>FechaModificacionAudi</DataMember><De" & _
        "faultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditT" & _
        "ype><FormatString>d</FormatString><Key>FechaModificacionAudi</Key><Position>3</Po" & _
        "sition><Visible>False</Visible></Column3><Column4 ID=""UsuarioAudi""><Caption>Usu" & _
        "arioAudi</Caption><DataMember>UsuarioAudi</DataMember><Key>UsuarioAudi</Key><Posi" & _
        "tion>4</Position><Visible>False</Visible></Column4></Columns><GroupCondition ID=" & _
        """"" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "CNAE"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(512, 273)
        Me.Grid.ViewName = "tbMaestroCNAE"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(520, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(512, 273)
        '
        'MntoCNAE
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(520, 357)
        Me.EntityName = "CNAE"
        Me.Name = "MntoCNAE"
        Me.NavigationFields = "IDCNAE"
        Me.ViewName = "tbMaestroCNAE"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
