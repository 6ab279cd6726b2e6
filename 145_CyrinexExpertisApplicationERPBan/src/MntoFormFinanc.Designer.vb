Partial Class MntoFormFinanc
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EXGridLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.MainPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(683, 352)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDBancoPropio", "BancoPropio", "IDBancoPropio", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescBancoPropio", "DescBancoPropio")}))})
        Me.Grid.DataSource = Nothing
        EXGridLayout.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IDBancoPro" & _
            "pio""><Caption>Banco Propio</Caption><DataMember>IDBancoPropio</DataMember><EditTy" & _
            "pe>NoEdit</EditType><Key>IDBancoPropio</Key><Position>0</Position><Width>91</Wid" & _
            "th></Column0><Column1 ID=""DescBancoPropio""><Caption>Desc. Banco Propio</Caption" & _
            "><DataMember>DescBancoPropio</DataMember><EditType>NoEdit</EditType><Key>DescBanc" & _
            "oPropio</Key><Position>1</Position><Width>138</Width></Column1><Column2 ID=""fCal" & _
            "culoInteresAplicado""><Caption>Met. Cálculo Interés Aplicado</Caption><DataMember" & _
            ">fCalculoInteresAplicado</DataMember><Key>fCalculoInteresAplicado</Key><Position" & _
            ">2</Position><Width>180</Width></Column2><Column3 ID=""fCalculoCuota""><Caption>M" & _
            "et. Cálculo Cuota</Caption><DataMember>fCalculoCuota</DataMember><Key>fCalculoCuo" & _
            "ta</Key><Position>3</Position><Width>127</Width></Column3><Column4 ID=""fDesgloseP" & _
            "rimeraCuota""><Caption>Met. Desglose Primera Cuota</Caption><DataMember>fDesglose" & _
            "PrimeraCuota</DataMember><Key>fDesglosePrimeraCuota</Key><Position>4</Position><W" & _
            "idth>178</Width></Column4><Column5 ID=""fDesgloseSucesivasCuotas""><Caption>Met. " & _
            "Desglose Sucesivas Cuotas</Caption><DataMember>fDesgloseSucesivasCuotas</DataMembe" & _
            "r><Key>fDesgloseSucesivasCuotas</Key><Position>5</Position><Width>202</Width></Co" & _
            "lumn5><Column6 ID=""fActualizacionpagos""><Caption>Met. Actualización Pagos</Capti" & _
            "on><DataMember>fActualizacionpagos</DataMember><Key>fActualizacionpagos</Key><Pos" & _
            "ition>6</Position><Width>156</Width></Column6></Columns><GroupCondition ID="""" /><" & _
            "/RootTable></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = EXGridLayout
        Me.Grid.EntityName = "BancoPropioFormFinanc"
        Me.Grid.FrozenColumns = 1
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(683, 352)
        Me.Grid.ViewName = "vFrmBancoPropioFormulasFinancieras"
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 26)
        Me.MenuBar.Name = "MenuBar"
        Me.MenuBar.Size = New System.Drawing.Size(691, 24)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(408, 26)
        '
        'MntoFormFinanc
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(691, 436)
        Me.EntityName = "BancoPropioFormFinanc"
        Me.Name = "MntoFormFinanc"
        Me.NavigationFields = "IDBancoPropio"
        Me.Text = "MntoFormFinanc"
        Me.ViewName = "vFrmBancoPropioFormulasFinancieras"
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
