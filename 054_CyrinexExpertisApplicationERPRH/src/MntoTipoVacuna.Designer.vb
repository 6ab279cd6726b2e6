Imports Cyrinex.Expertis.Engine

Partial Public Class MntoTipoVacuna
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.MainPanel.SuspendLayout()
		CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Grid.DataSource = Nothing
		GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDVacuna""><" & _
			"Caption>Código</Caption><DataMember>IDVacuna</DataMember><Key>IDVacuna</Key><Posi" & _
			"tion>0</Position><Width>93</Width></Column0><Column1 ID=""DescVacuna""><Caption>D" & _
			"escipción</Caption><DataMember>DescVacuna</DataMember><Key>DescVacuna</Key><Posit" & _
			"ion>1</Position><Width>316</Width></Column1><Column2 ID=""Recuerdo""><Caption>Rec" & _
			"uerdo</Caption><ColumnType>CheckBox</ColumnType><DataMember>Recuerdo</DataMember>" & _
			"<EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAlignment><Key>Recuer" & _
			"do</Key><Position>2</Position><Width>83</Width></Column2></Columns><GroupConditi" & _
			"on ID="""" /></RootTable></GridEXLayoutData>"
		Me.Grid.DesignTimeLayout = GridEXLayout1
		Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
		Me.Grid.EntityName = "RHTipoVacuna"
		Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Grid.Name = "Grid"
		Me.Grid.Size = New System.Drawing.Size(512, 257)
		Me.Grid.ViewName = "vMntoRHTipoVacuna"
		Me.MenuBar.Location = New System.Drawing.Point(0, 26)
		Me.MenuBar.Name = "MenuBar"
		Me.MenuBar.Size = New System.Drawing.Size(544, 24)
		Me.MainPanel.Name = "MainPanel"
		Me.MainPanel.Size = New System.Drawing.Size(512, 257)
		Me.Toolbar.Name = "Toolbar"
		Me.Toolbar.Size = New System.Drawing.Size(408, 26)
		Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
		Me.ClientSize = New System.Drawing.Size(544, 341)
		Me.EntityName = "RHTipoVacuna"
		Me.Name = "MntoTipoVacuna"
		Me.NavigationFields = "IdVacuna"
		Me.Text = "MntoTipoVacuna"
		Me.ViewName = "vMntoRHTipoVacuna"
		CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MainPanel.ResumeLayout(False)
		CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub

End Class
