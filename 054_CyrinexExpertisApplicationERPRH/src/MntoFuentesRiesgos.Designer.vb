Option Strict Off
Option Explicit On
Partial Public Class MntoFuentesRiesgos
	Inherits Cyrinex.Expertis.Engine.UI.GridMnto
	
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents GridRiesgos As Cyrinex.Expertis.Engine.UI.Grid
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.GridRiesgos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridRiesgos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdFuente""><Caption>Fuente</Caption><DataMember>IdFuente</DataMember><Key>IdFuente</Key><Position>0</Position><Width>66</Width></Column0><Column1 ID=""DescFuente""><Caption>Desc. Fuente</Caption><DataMember>DescFuente</DataMember><Key>DescFuente</Key><Position>1</Position><Width>141</Width></Column1></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHFuente"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.PrimaryDataFields = ""
        Me.Grid.SecondaryDataFields = ""
        Me.Grid.Size = New System.Drawing.Size(227, 257)
        Me.Grid.ViewName = "vMntoRHFuente"
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(544, 24)
        Me.MainPanel.Controls.Add(Me.Splitter1)
        Me.MainPanel.Controls.Add(Me.GridRiesgos)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(512, 257)
        Me.MainPanel.Controls.SetChildIndex(Me.GridRiesgos, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdRiesgo""><Caption>Riesgo</Caption><DataMember>IdRiesgo</DataMember><Key>IdRiesgo</Key><Position>0</Position></Column0><Column1 ID=""DescRiesgo""><Caption>Desc. Riesgo</Caption><DataMember>DescRiesgo</DataMember><Key>DescRiesgo</Key><Position>1</Position><Width>300</Width></Column1><Column2 ID=""IdFuente""><Caption>IdFuente</Caption><DataMember>IdFuente</DataMember><Key>IdFuente</Key><Position>2</Position><Visible>False</Visible></Column2></Columns><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.GridRiesgos.DesignTimeLayout = GridEXLayout2
        Me.GridRiesgos.Dock = System.Windows.Forms.DockStyle.Right
        Me.GridRiesgos.EntityName = "RHRiesgo"
        Me.GridRiesgos.Location = New System.Drawing.Point(232, 0)
        Me.GridRiesgos.Name = "GridRiesgos"
        Me.GridRiesgos.PrimaryDataFields = Nothing
        Me.GridRiesgos.RelationMode = Cyrinex.Expertis.Engine.RelationMode.OneToMany
        Me.GridRiesgos.RequeryManually = True
        Me.GridRiesgos.SecondaryDataFields = Nothing
        Me.GridRiesgos.Size = New System.Drawing.Size(280, 257)
        Me.GridRiesgos.TabIndex = 1
        Me.GridRiesgos.ViewName = "vMntoRHRiesgo"
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Splitter1.Location = New System.Drawing.Point(227, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(5, 257)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 341)
        Me.EntityName = "RHFuente"
        Me.Name = "MntoFuentesRiesgos"
        Me.NavigationFields = "IdFuente"
        Me.Text = "MntoFuentesRiesgos"
        Me.ViewName = "vMntoRHFuente"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridRiesgos, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
