<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MntoEstados
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDEstado"">" & _
        "<Caption>Estado</Caption><DataMember>IDEstado</DataMember><Key>IDEstado</Key><Max" & _
        "Length>10</MaxLength><Position>0</Position></Column0><Column1 ID=""DescEstado""><" & _
        "Caption>Desc. Estado</Caption><DataMember>DescEstado</DataMember><Key>DescEstado<" & _
        "/Key><MaxLength>100</MaxLength><Position>1</Position><Width>160</Width></Column1" & _
        "><Column2 ID=""Amortizable""><Caption>Amortizable</Caption><ColumnType>CheckBox</" & _
        "ColumnType><DataMember>Amortizable</DataMember><EditType>CheckBox</EditType><Key>" & _
        "Amortizable</Key><Position>2</Position></Column2><Column3 ID=""SujetoAmortizacion" & _
        "Contable""><Caption>Sujeto Amortización Contable</Caption><ColumnType>CheckBox</C" & _
        "olumnType><DataMember>SujetoAmortizacionContable</DataMember><EditType>CheckBox</" & _
        "EditType><Key>SujetoAmortizacionContable</Key><Position>3</Position><Width>180</W" & _
        "idth><DefaultValue>True</DefaultValue></Column3><Column4 ID=""SujetoAmortizacionT" & _
        "ecnica""><Caption>Sujeto Amortización Técnica</Caption><ColumnType>CheckBox</Colu" & _
        "mnType><DataMember>SujetoAmortizacionTecnica</DataMember><EditType>CheckBox</Edit" & _
        "Type><Key>SujetoAmortizacionTecnica</Key><Position>4</Position><Width>173</Width>" & _
        "<DefaultValue>True</DefaultValue></Column4><Column5 ID=""SujetoAmortizacionFiscal" & _
        """><Caption>Sujeto Amortización Fiscal</Caption><ColumnType>CheckBox</ColumnType>" & _
        "<DataMember>SujetoAmortizacionFiscal</DataMember><EditType>CheckBox</EditType><Ke" & _
        "y>SujetoAmortizacionFiscal</Key><Position>5</Position><Width>160</Width><DefaultV" & _
        "alue>True</DefaultValue></Column5></Columns><GroupCondition ID="""" /><SortKeys C" & _
        "ollection=""true""><SortKey0 ID=""SortKey0""><ColIndex>1</ColIndex><SortOrder>Desc" & _
        "ending</SortOrder></SortKey0></SortKeys></RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Standard
        Me.Grid.EntityName = "EstadoAmortizacion"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(744, 273)
        Me.Grid.ViewName = "tbMaestroEstadoAmortizacion"

        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(744, 273)
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(752, 24)

        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 357)
        Me.EntityName = "EstadoAmortizacion"
        Me.Name = "MntoEstados"
        Me.ViewName = "tbMaestroEstadoAmortizacion"
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
