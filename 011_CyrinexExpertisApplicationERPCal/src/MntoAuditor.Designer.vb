Partial Public Class MntoAuditor
    Inherits Expertis.Engine.UI.GridMnto

#Region " Código generado por el Diseñador de Windows Forms "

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
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
        Dim GridEXLayout1 As New Janus.Windows.GridEX.GridEXLayout
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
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
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAuditor"">" & _
        "<Caption>Auditor</Caption><DataMember>IDAuditor</DataMember><Key>IDAuditor</Key>" & _
        "<Position>0</Position><Width>115</Width></Column0><Column1 ID=""DescAuditor""><Ca" & _
        "ption>Desc. Auditor</Caption><DataMember>DescAuditor</DataMember><Key>DescAudito" & _
        "r</Key><Position>1</Position><Width>314</Width></Column1><Column2 ID=""Interno"">" & _
        "<Caption>Interno</Caption><ColumnType>CheckBox</ColumnType><DataMember>Interno</" & _
        "DataMember><EditType>CheckBox</EditType><Key>Interno</Key><Position>2</Position>" & _
        "<Width>74</Width></Column2><Column3 ID=""FechaCreacionAudi""><Caption>FechaCreaci" & _
        "onAudi</Caption><DataMember>FechaCreacionAudi</DataMember><DefaultGroupFormatStr" & _
        "ing>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>" & _
        "d</FormatString><Key>FechaCreacionAudi</Key><Position>3</Position><Visible>False" & _
        "</Visible></Column3><Column4 ID=""FechaModificacionAudi""><Caption>FechaModifica" & _
        "cionAudi</Caption><DataMember>FechaModificacionAudi</DataMember><DefaultGroupFor" & _
        "matString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatS" & _
        "tring>d</FormatString><Key>FechaModificacionAudi</Key><Position>4</Position><Vis" & _
        "ible>False</Visible></Column4><Column5 ID=""UsuarioAudi""><Caption>UsuarioAudi</" & _
        "Caption><DataMember>UsuarioAudi</DataMember><Key>UsuarioAudi</Key><Position>5</P" & _
        "osition><Visible>False</Visible></Column5></Columns><GroupCondition ID="""" /></R" & _
        "ootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "Auditor"
        Me.Grid.Name = "Grid"
        Me.Grid.ViewName = "tbMaestroAuditor"
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        '
        'MntoAuditor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.EntityName = "Auditor"
        Me.Name = "MntoAuditor"
        Me.NavigationFields = "IDAuditor"
        Me.ViewName = "tbMaestroAuditor"
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)

    End Sub

#End Region

End Class
