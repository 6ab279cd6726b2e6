Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FwPais
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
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
        Dim ObjLayOut As Janus.Windows.GridEX.GridEXLayout

        ObjLayOut = New Janus.Windows.GridEX.GridEXLayout

        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Grid
        '
        ObjLayOut.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDPa" & _
            "is""><Caption>Pais</Caption><DataMember>IDPais</DataMember><Key>IDPais</Key><Max" & _
            "Length>10</MaxLength><Position>0</Position><Width>90</Width></Column0><Column1 " & _
            "ID=""DescPais""><Caption>Desc. Pais</Caption><DataMember>DescPais</DataMember><Ke" & _
            "y>DescPais</Key><MaxLength>100</MaxLength><Position>1</Position><Width>149</Wid" & _
            "th></Column1><Column2 ID=""Abreviatura""><Caption>Abreviatura</Caption><DataMembe" & _
            "r>Abreviatura</DataMember><Key>Abreviatura</Key><MaxLength>10</MaxLength><Positi" & _
            "on>2</Position><Width>77</Width></Column2><Column3 ID=""Extranjero""><Caption>Ex" & _
            "tranjero</Caption><ColumnType>CheckBox</ColumnType><DataMember>Extranjero</DataM" & _
            "ember><EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAlignment><Key" & _
            ">Extranjero</Key><Position>3</Position><Width>68</Width></Column3><Column4 ID=""" & _
            "CEE""><Caption>U.E.</Caption><ColumnType>CheckBox</ColumnType><DataMember>CEE</D" & _
            "ataMember><EditType>CheckBox</EditType><HeaderAlignment>Center</HeaderAlignment>" & _
            "<Key>CEE</Key><Position>4</Position><Width>44</Width></Column4><Column5 ID=""Can" & _
            "ariasCeutaMelilla""><Caption>Canarias Ceuta Melilla</Caption><ColumnType>CheckBo" & _
            "x</ColumnType><DataMember>CanariasCeutaMelilla</DataMember><EditType>CheckBox</E" & _
            "ditType><HeaderAlignment>Center</HeaderAlignment><Key>CanariasCeutaMelilla</Key>" & _
            "<Position>5</Position><Width>128</Width></Column5><Column6 ID=""CodigoISO""><Capt" & _
            "ion>Código ISO</Caption><DataMember>CodigoISO</DataMember><HeaderAlignment>Cente" & _
            "r</HeaderAlignment><Key>CodigoISO</Key><Position>6</Position><Width>88</Width></" & _
            "Column6></Columns><GroupCondition ID="""" /><SortKeys Collection=""true""><SortKe" & _
            "y0 ID=""SortKey0""><ColIndex>0</ColIndex></SortKey0></SortKeys></RootTable></Grid" & _
            "EXLayoutData>"
        Me.Grid.DesignTimeLayout = ObjLayOut
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.SecondaryDataFields = "IDPais"
        Me.Grid.Size = New System.Drawing.Size(664, 273)
        Me.Grid.ViewName = ""
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(664, 273)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(696, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'FwPais
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 357)
        Me.EntityName = ""
        Me.Name = "FwPais"
        Me.NavigationFields = "IDPais"
        Me.ViewName = ""
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
