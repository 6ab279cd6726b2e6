Partial Public Class MntoDiarioContableProvisional
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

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

    Friend WithEvents AdvSearch1 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvSearch2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents CalendarBox1 As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents CalendarBox2 As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FilterPanel As Cyrinex.Expertis.Engine.UI.Frame

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.CalendarBox2 = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.CalendarBox1 = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.AdvSearch2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvSearch1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.FilterPanel = New Cyrinex.Expertis.Engine.UI.Frame
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.FilterPanel)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(672, 361)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCContable", "PlanContable", "IDCContable")})
        Me.Grid.DataSource = Nothing
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDApunte""" & _
        "><Caption>IDApunte</Caption><DataMember>IDApunte</DataMember><Key>IDApunte</Key><" & _
        "Position>0</Position><Visible>False</Visible></Column0><Column1 ID=""DescApunte""" & _
        "><Caption>Descripción Apunte</Caption><DataMember>DescApunte</DataMember><Key>Des" & _
        "cApunte</Key><Position>1</Position><Width>156</Width></Column1><Column2 ID=""Fec" & _
        "haApunte""><Caption>Fecha Apunte</Caption><DataMember>FechaApunte</DataMember><Ed" & _
        "itType>CalendarDropDown</EditType><Key>FechaApunte</Key><Position>2</Position><W" & _
        "idth>91</Width></Column2><Column3 ID=""IDEjercicio""><Caption>Ejercicio</Caption>" & _
        "<DataMember>IDEjercicio</DataMember><EditType>NoEdit</EditType><Key>IDEjercicio</" & _
        "Key><Position>3</Position><Width>65</Width></Column3><Column4 ID=""IDCContable""><" & _
        "Caption>C. Contable</Caption><DataMember>IDCContable</DataMember><Key>IDCContable" & _
        "</Key><Position>4</Position></Column4><Column5 ID=""DH""><Caption>DH</Caption><Da" & _
        "taMember>DH</DataMember><Key>DH</Key><Position>5</Position><Width>63</Width></Co" & _
        "lumn5><Column6 ID=""ImpApunteA""><Caption>ImpApunteA</Caption><DataMember>ImpApun" & _
        "teA</DataMember><Key>ImpApunteA</Key><Position>6</Position><Visible>False</Visib" & _
        "le><Width>92</Width></Column6><Column7 ID=""ImpApunteB""><Caption>ImpApunteB</Capt" & _
        "ion><DataMember>ImpApunteB</DataMember><Key>ImpApunteB</Key><Position>7</Position" & _
        "><Visible>False</Visible><Width>92</Width></Column7><Column8 ID=""ImpDebeA""><Capt" & _
        "ion>Imp. Debe A</Caption><DataMember>ImpDebeA</DataMember><InputMask>Number</Inpu" & _
        "tMask><Key>ImpDebeA</Key><Position>8</Position><TextAlignment>Far</TextAlignment>" & _
        "<Width>92</Width></Column8><Column9 ID=""ImpHaberA""><Caption>Imp. Haber A</Caption" & _
        "><DataMember>ImpHaberA</DataMember><EditType>NoEdit</EditType><InputMask>Number</" & _
        "InputMask><Key>ImpHaberA</Key><Position>9</Position><Width>92</Width></Column9><C" & _
        "olumn10 ID=""ImpDebeB""><Caption>Imp. Debe B</Caption><DataMember>ImpDebeB</DataMe" & _
        "mber><EditType>NoEdit</EditType><InputMask>Number</InputMask><Key>ImpDebeB</Key>" & _
        "<Position>10</Position><Width>92</Width></Column10><Column11 ID=""ImpHaberB""><Cap" & _
        "tion>Imp. Haber B</Caption><DataMember>ImpHaberB</DataMember><EditType>NoEdit</Ed" & _
        "itType><InputMask>Number</InputMask><Key>ImpHaberB</Key><Position>11</Position><" & _
        "Width>92</Width></Column11><Column12 ID=""FechaValor""><Caption>FechaValor</Captio" & _
        "n><DataMember>FechaValor</DataMember><EditType>CalendarDropDown</EditType><Key>Fe" & _
        "chaValor</Key><Position>12</Position><Width>78</Width></Column12></Columns><Group" & _
        "Condition ID="""" /><SortKeys Collection=""true""><SortKey0 ID=""SortKey0""><ColIndex>" & _
        "5</ColIndex></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "DiarioContableProvisional"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(672, 273)
        Me.Grid.ViewName = "vDiarioContableProvisional"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(680, 24)
        '
        'CalendarBox2
        '
        Me.CalendarBox2.Location = New System.Drawing.Point(432, 56)
        Me.CalendarBox2.Name = "CalendarBox2"
        Me.CalendarBox2.Size = New System.Drawing.Size(128, 21)
        Me.CalendarBox2.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(344, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 17)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "FechaHasta:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(336, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Fecha Desde:"
        '
        'CalendarBox1
        '
        Me.CalendarBox1.Location = New System.Drawing.Point(432, 24)
        Me.CalendarBox1.Name = "CalendarBox1"
        Me.CalendarBox1.Size = New System.Drawing.Size(128, 21)
        Me.CalendarBox1.TabIndex = 4
        '
        'AdvSearch2
        '
        Me.AdvSearch2.EntityName = "DiarioContableProvisional"
        Me.AdvSearch2.Location = New System.Drawing.Point(104, 56)
        Me.AdvSearch2.Name = "AdvSearch2"
        Me.AdvSearch2.PrimaryDataFields = "IDCContable"
        Me.AdvSearch2.SecondaryDataFields = "IDCContable"
        Me.AdvSearch2.Size = New System.Drawing.Size(120, 21)
        Me.AdvSearch2.TabIndex = 3
        Me.AdvSearch2.ViewName = "tbDiarioContableProvisional"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Cuenta Hasta:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Cuenta Desde:"
        '
        'AdvSearch1
        '
        Me.AdvSearch1.EntityName = "DiarioContableProvisional"
        Me.AdvSearch1.Location = New System.Drawing.Point(104, 24)
        Me.AdvSearch1.Name = "AdvSearch1"
        Me.AdvSearch1.PrimaryDataFields = "IDCContable"
        Me.AdvSearch1.SecondaryDataFields = "IDCContable"
        Me.AdvSearch1.Size = New System.Drawing.Size(120, 21)
        Me.AdvSearch1.TabIndex = 0
        Me.AdvSearch1.ViewName = "tbDiarioContableProvisional"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.AdvSearch1)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.AdvSearch2)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.CalendarBox1)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.CalendarBox2)
        Me.FilterPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.FilterPanel.Location = New System.Drawing.Point(0, 273)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(672, 88)
        Me.FilterPanel.TabIndex = 2
        Me.FilterPanel.TabStop = False
        Me.FilterPanel.Text = "Criterios de Selección"
        '
        'MntoDiarioContableProvisional
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(680, 445)
        Me.EntityName = "DiarioContableProvisional"
        Me.Name = "MntoDiarioContableProvisional"
        Me.NavigationFields = "IDApunte"
        Me.ViewName = "vDiarioContableProvisional"
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)

    End Sub

End Class
