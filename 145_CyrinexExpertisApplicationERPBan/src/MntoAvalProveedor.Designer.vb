Partial Class MntoAvalProveedor
#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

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
    Private components As System.ComponentModel.IContainer

    Friend WithEvents FrameProveedor As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents LblProveedor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ulbDescProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.FrameProveedor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ulbDescProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblProveedor = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrameProveedor.SuspendLayout()
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDProveedor", "IDProveedor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}), "tbMaestroProveedor"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NObra", "ObraCabecera", "NObra", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDObra", "IDObra"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescObra", "DescObra")}), "tbObraCabecera")})
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDAvalPro" & _
        "veedor""><Caption>IDAvalProveedor</Caption><DataMember>IDAvalProveedor</DataMember" & _
        "><Key>IDAvalProveedor</Key><Position>0</Position><Visible>False</Visible></Colum" & _
        "n0><Column1 ID=""IDProveedor""><Caption>Proveedor</Caption><DataMember>IDProveedo" & _
        "r</DataMember><Key>IDProveedor</Key><Position>1</Position><Width>64</Width></Col" & _
        "umn1><Column2 ID=""DescProveedor""><Caption>Desc. Proveedor</Caption><DataMember>" & _
        "DescProveedor</DataMember><EditType>NoEdit</EditType><Key>DescProveedor</Key><Po" & _
        "sition>2</Position><Width>111</Width></Column2><Column3 ID=""IDEstado""><Caption" & _
        ">Estado</Caption><DataMember>IDEstado</DataMember><Key>IDEstado</Key><Position>3" & _
        "</Position><Width>73</Width></Column3><Column4 ID=""IDObra""><Caption>IDObra</Cap" & _
        "tion><DataMember>IDObra</DataMember><Key>IDObra</Key><Position>4</Position><Visi" & _
        "ble>False</Visible><Width>69</Width></Column4><Column5 ID=""NObra""><Caption>Obra" & _
        "</Caption><DataMember>NObra</DataMember><Key>NObra</Key><Position>5</Position><W" & _
        "idth>86</Width></Column5><Column6 ID=""DescObra""><Caption>Desc. Obra</Caption><D" & _
        "ataMember>DescObra</DataMember><EditType>NoEdit</EditType><Key>DescObra</Key><Po" & _
        "sition>6</Position><Width>134</Width></Column6><Column7 ID=""Importe""><Caption>Im" & _
        "porte</Caption><DataMember>Importe</DataMember><HeaderAlignment>Far</HeaderAlignm" & _
        "ent><Key>Importe</Key><Position>7</Position><TextAlignment>Far</TextAlignment><W" & _
        "idth>72</Width></Column7><Column8 ID=""FechaVencimiento""><Caption>Fecha Vencimie" & _
        "nto</Caption><DataMember>FechaVencimiento</DataMember><DefaultGroupFormatString>d" & _
        "</DefaultGroupFormatString><EditType>CalendarCombo</EditType><Key>FechaVencimien" & _
        "to</Key><Position>8</Position><Width>72</Width></Column8></Columns><GroupConditi" & _
        "on ID="""" /></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "AvalProveedor"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 56)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(632, 297)
        Me.Grid.ViewName = "vMntoAvalProveedor"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(640, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FrameProveedor)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(632, 353)
        Me.MainPanel.Controls.SetChildIndex(Me.FrameProveedor, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'FrameProveedor
        '
        Me.FrameProveedor.Controls.Add(Me.ulbDescProveedor)
        Me.FrameProveedor.Controls.Add(Me.AdvIDProveedor)
        Me.FrameProveedor.Controls.Add(Me.LblProveedor)
        Me.FrameProveedor.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrameProveedor.Location = New System.Drawing.Point(0, 0)
        Me.FrameProveedor.Name = "FrameProveedor"
        Me.FrameProveedor.Size = New System.Drawing.Size(632, 56)
        Me.FrameProveedor.TabIndex = 1
        Me.FrameProveedor.TabStop = False
        Me.FrameProveedor.Text = "Criterios de Selección"
        '
        'ulbDescProveedor
        '
        Me.TryDataBinding(Me.ulbDescProveedor, New System.Windows.Forms.Binding("Text", Me.AdvIDProveedor, "DescProveedor"))
        Me.ulbDescProveedor.Location = New System.Drawing.Point(192, 24)
        Me.ulbDescProveedor.Name = "ulbDescProveedor"
        Me.ulbDescProveedor.Size = New System.Drawing.Size(432, 23)
        Me.ulbDescProveedor.TabIndex = 2
        '
        'AdvIDProveedor
        '
        Me.AdvIDProveedor.EntityName = "Proveedor"
        Me.AdvIDProveedor.Location = New System.Drawing.Point(80, 24)
        Me.AdvIDProveedor.Name = "AdvIDProveedor"
        Me.AdvIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvIDProveedor.Size = New System.Drawing.Size(104, 21)
        Me.AdvIDProveedor.TabIndex = 1
        Me.AdvIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'LblProveedor
        '
        Me.LblProveedor.Location = New System.Drawing.Point(8, 24)
        Me.LblProveedor.Name = "LblProveedor"
        Me.LblProveedor.Size = New System.Drawing.Size(62, 17)
        Me.LblProveedor.TabIndex = 0
        Me.LblProveedor.Text = "Proveedor"
        Me.LblProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MntoAvalProveedor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(640, 437)
        Me.EntityName = "AvalProveedor"
        Me.Name = "MntoAvalProveedor"
        Me.Text = "MntoAvalProveedor"
        Me.NavigationFields = "IDAvalProveedor"
        Me.ViewName = "vMntoAvalProveedor"
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FrameProveedor.ResumeLayout(False)

    End Sub

#End Region

End Class
