Partial Public Class MntoSeccion
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Private components As System.ComponentModel.IContainer

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Código generado por el Diseñador de Windows Forms "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(412, 26)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(704, 24)
        '
        'MainPanel
        '
        Me.MainPanel.Location = New System.Drawing.Point(0, 50)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(704, 307)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDSeccion"">" & _
        "<Caption>Seccion</Caption><DataMember>IDSeccion</DataMember><Key>IDSeccion</Key>" & _
        "<Position>0</Position></Column0><Column1 ID=""DescSeccion""><Caption>Desc. Secci" & _
        "on</Caption><DataMember>DescSeccion</DataMember><Key>DescSeccion</Key><Position>" & _
        "1</Position><Width>530</Width></Column1><Column2 ID=""FechaCreacionAudi""><Captio" & _
        "n>FechaCreacionAudi</Caption><DataMember>FechaCreacionAudi</DataMember><DefaultGr" & _
        "oupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Fo" & _
        "rmatString>d</FormatString><Key>FechaCreacionAudi</Key><Position>2</Position><Vi" & _
        "sible>False</Visible></Column2><Column3 ID=""FechaModificacionAudi""><Caption>Fe" & _
        "chaModificacionAudi</Caption><DataMember>FechaModificacionAudi</DataMember><Defau" & _
        "ltGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType" & _
        "><FormatString>d</FormatString><Key>FechaModificacionAudi</Key><Position>3</Posit" & _
        "ion><Visible>False</Visible></Column3><Column4 ID=""UsuarioAudi""><Caption>Usuari" & _
        "oAudi</Caption><DataMember>UsuarioAudi</DataMember><Key>UsuarioAudi</Key><Positio" & _
        "n>4</Position><Visible>False</Visible><Width>121</Width></Column4></Columns><Grou" & _
        "pCondition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColInde" & _
        "x>1</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(704, 307)
        '
        'MntoSeccion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(704, 357)
        Me.EntityName = "Seccion"
        Me.Name = "MntoSeccion"
        Me.NavigationFields = "IDSeccion"
        Me.ViewName = "tbMaestroSeccion"
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
