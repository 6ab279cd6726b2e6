Partial Public Class MntoModeloFactoring
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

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
        Dim GridEXLayout2 As New Janus.Windows.GridEX.GridEXLayout
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        '
        'Grid
        '
        Me.Grid.DataSource = Nothing

        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Tipo""><Caption>Tipo</Caption><DataMember>Tipo</DataMember><Key>Tipo</Key><Position>0</Position><Width>50</Width></Column0><Column1 ID=""Descripcion""><Caption>Descripción</Caption><DataMember>Descripcion</DataMember><Key>Descripcion</Key><Position>1</Position><Width>300</Width></Column1><Column2 ID=""FechaCreacionAudi""><Caption>FechaCreacionAudi</Caption><DataMember>FechaCreacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaCreacionAudi</Key><Position>2</Position><Visible>False</Visible></Column2><Column3 ID=""FechaModificacionAudi""><Caption>FechaModificacionAudi</Caption><DataMember>FechaModificacionAudi</DataMember><DefaultGroupFormatString>d</DefaultGroupFormatString><EditType>CalendarCombo</EditType><FormatString>d</FormatString><Key>FechaModificacionAudi</Key><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""UsuarioAudi""><Caption>UsuarioAudi</Caption><DataMember>UsuarioAudi</DataMember><Key>UsuarioAudi</Key><Position>4</Position><Visible>False</Visible></Column4></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout2
        Me.Grid.EntityName = "ModeloFactoring"
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.ViewName = "tbModeloFactoring"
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
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        '
        'MntoModeloFactoring
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 357)
        Me.EntityName = "ModeloFactoring"
        Me.Name = "MntoModeloFactoring"
        Me.NavigationFields = "Tipo"
        Me.Text = "MntoModeloFactoring"
        Me.ViewName = "tbModeloFactoring"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)

    End Sub

#End Region

End Class
