Partial Public Class MntoRangosEdad
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Limpiar los recursos que se estén utilizando.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Código generado por el Diseñador de Windows Forms "
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdRango""><" & _
    "Caption>Rango</Caption><DataMember>IdRango</DataMember><Key>IdRango</Key><Positio" & _
    "n>0</Position><Width>101</Width></Column0><Column1 ID=""DescRango""><Caption>Desc" & _
    ". Rango</Caption><DataMember>DescRango</DataMember><Key>DescRango</Key><Position" & _
    ">1</Position><Width>156</Width></Column1><Column2 ID=""EdadMinima""><Caption>Edad" & _
    " Mínima</Caption><DataMember>EdadMinima</DataMember><Key>EdadMinima</Key><Positio" & _
    "n>2</Position><Width>117</Width></Column2><Column3 ID=""EdadMaxima""><Caption>Eda" & _
    "d Máxima</Caption><DataMember>EdadMaxima</DataMember><Key>EdadMaxima</Key><Positi" & _
    "on>3</Position><Width>118</Width></Column3></Columns><GroupCondition ID="""" /></R" & _
    "ootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "RHRangoEdad"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(512, 257)
        Me.Grid.ViewName = "vMntoRHRangoEdad"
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
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MntoRangosEdad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(544, 341)
        Me.EntityName = "RHRangoEdad"
        Me.Name = "MntoRangosEdad"
        Me.Text = "MntoRangosEdad"
        Me.ViewName = "vMntoRHRangoEdad"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
