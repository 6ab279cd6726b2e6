Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoCalificacion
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
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.MainPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(576, 273)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDCalificacion""><Caption>Calificación</Caption><DataMember>IDCalificacion</DataMember><Key>IDCalificacion</Key><Position>0</Position></Column0><Column1 ID=""DescCalificacion""><Caption>Descripción</Caption><DataMember>DescCalificacion</DataMember><Key>DescCalificacion</Key><Position>1</Position><Width>297</Width></Column1><Column2 ID=""FrecuenciaControl""><Caption>Frecuencia de Control</Caption><DataMember>FrecuenciaControl</DataMember><Key>FrecuenciaControl</Key><Position>2</Position><TextAlignment>Far</TextAlignment><Width>145</Width></Column2><Column3 ID=""FechaCreacionAudi""><Caption>FechaCreacionAudi</Caption><DataMember>FechaCreacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaCreacionAudi</Key><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""FechaModificacionAudi""><Caption>FechaModificacionAudi</Caption><DataMember>FechaModificacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaModificacionAudi</Key><Position>4</Position><Visible>False</Visible></Column4><Column5 ID=""UsuarioAudi""><Caption>UsuarioAudi</Caption><DataMember>UsuarioAudi</DataMember><Key>UsuarioAudi</Key><Position>5</Position><Visible>False</Visible></Column5></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EntityName = "Calificacion"
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(576, 273)
        Me.Grid.ViewName = "tbMaestroCalificacion"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(584, 24)
        '
        'MntoCalificacion
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(584, 357)
        Me.EntityName = "Calificacion"
        Me.Name = "MntoCalificacion"
        Me.NavigationFields = "IDCalificacion"
        Me.ViewName = "tbMaestroCalificacion"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
