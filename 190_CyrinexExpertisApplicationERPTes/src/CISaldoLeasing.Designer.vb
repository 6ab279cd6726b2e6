<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CISaldoLeasing
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Component reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents LblPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblBancoPropio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblFecha As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferenciaMayor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblDiferenciaMenor As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblEjercicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ClbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents NtbDiferenciaMayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents NtbDiferenciaMenor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvEjercicio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ULblDescInmovilizado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents ULblDescBancoPropio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvInmovilizado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvBancoPropio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents TxtDescPago As Cyrinex.Expertis.Engine.UI.TextBox

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.LblPago = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblInmovilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblBancoPropio = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiferenciaMayor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDiferenciaMenor = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEjercicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDescPago = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.AdvInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescInmovilizado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvBancoPropio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblDescBancoPropio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ClbFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.NtbDiferenciaMayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbDiferenciaMenor = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.AdvEjercicio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 237)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.ULblDescBancoPropio)
        Me.FilterPanel.Controls.Add(Me.ULblDescInmovilizado)
        Me.FilterPanel.Controls.Add(Me.AdvEjercicio)
        Me.FilterPanel.Controls.Add(Me.NtbDiferenciaMenor)
        Me.FilterPanel.Controls.Add(Me.NtbDiferenciaMayor)
        Me.FilterPanel.Controls.Add(Me.ClbFecha)
        Me.FilterPanel.Controls.Add(Me.AdvBancoPropio)
        Me.FilterPanel.Controls.Add(Me.AdvInmovilizado)
        Me.FilterPanel.Controls.Add(Me.TxtDescPago)
        Me.FilterPanel.Controls.Add(Me.LblEjercicio)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaMenor)
        Me.FilterPanel.Controls.Add(Me.LblDiferenciaMayor)
        Me.FilterPanel.Controls.Add(Me.LblFecha)
        Me.FilterPanel.Controls.Add(Me.LblBancoPropio)
        Me.FilterPanel.Controls.Add(Me.LblInmovilizado)
        Me.FilterPanel.Controls.Add(Me.LblPago)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 237)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 104)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""Id""><Capt"& _
            "ion>Id</Caption><DataMember>Id</DataMember><Key>Id</Key><Position>0</Position><V"& _
            "isible>False</Visible></Column0><Column1 ID=""DescPago""><Caption>Desc. Pago</Ca"& _
            "ption><DataMember>DescPago</DataMember><Key>DescPago</Key><Position>1</Position>"& _
            "<Width>141</Width></Column1><Column2 ID=""IDInmovilizado""><Caption>Inmovilizado"& _
            "</Caption><DataMember>IDInmovilizado</DataMember><Key>IDInmovilizado</Key><Posit"& _
            "ion>2</Position><Width>85</Width></Column2><Column3 ID=""IdBancoPropio""><Captio"& _
            "n>IdBancoPropio</Caption><DataMember>IdBancoPropio</DataMember><Key>IdBancoPropi"& _
            "o</Key><Position>3</Position><Visible>False</Visible></Column3><Column4 ID=""Des"& _
            "cBancoPropio""><Caption>Desc. Banco Propio</Caption><DataMember>DescBancoPropio<"& _
            "/DataMember><Key>DescBancoPropio</Key><Position>4</Position><Width>262</Width></"& _
            "Column4><Column5 ID=""CCDeudaCorto""><Caption>CCDeudaCorto</Caption><DataMember>"& _
            "CCDeudaCorto</DataMember><Key>CCDeudaCorto</Key><Position>5</Position><Visible>F"& _
            "alse</Visible></Column5><Column6 ID=""CCDeudaLargo""><Caption>CCDeudaLargo</Capt"& _
            "ion><DataMember>CCDeudaLargo</DataMember><Key>CCDeudaLargo</Key><Position>6</Pos"& _
            "ition><Visible>False</Visible></Column6><Column7 ID=""SaldoCartera""><Caption>Sa"& _
            "ldo Cartera</Caption><DataMember>SaldoCartera</DataMember><Key>SaldoCartera</Key"& _
            "><Position>7</Position><TextAlignment>Far</TextAlignment></Column7><Column8 ID="& _
            """DeudaCorto""><Caption>Deuda a Corto</Caption><DataMember>DeudaCorto</DataMember"& _
            "><Key>DeudaCorto</Key><Position>8</Position><TextAlignment>Far</TextAlignment><W"& _
            "idth>95</Width></Column8><Column9 ID=""DeudaLargo""><Caption>Deuda a Largo</Capt"& _
            "ion><DataMember>DeudaLargo</DataMember><Key>DeudaLargo</Key><Position>9</Positio"& _
            "n><TextAlignment>Far</TextAlignment><Width>95</Width></Column9><Column10 ID=""Tot"& _
            "alContA""><Caption>Total Contabilidad</Caption><DataMember>TotalContA</DataMember"& _
            "><Key>TotalContA</Key><Position>10</Position><TextAlignment>Far</TextAlignment><W"& _
            "idth>91</Width></Column10><Column11 ID=""Diferencia""><Caption>Diferencia</Capti"& _
            "on><DataMember>Diferencia</DataMember><Key>Diferencia</Key><Position>11</Positio"& _
            "n><TextAlignment>Far</TextAlignment><Width>85</Width><CellStyle><FontBold>True</"& _
            "FontBold></CellStyle></Column11></Columns><GroupCondition ID="""" /></RootTable><"& _
            "/GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = ""
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 237)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.ViewName = ""
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 341)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(162, 26)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 341)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        '
        'LblPago
        '
        Me.LblPago.Location = New System.Drawing.Point(8, 24)
        Me.LblPago.Name = "LblPago"
        Me.LblPago.Size = New System.Drawing.Size(32, 17)
        Me.LblPago.TabIndex = 0
        Me.LblPago.Text = "Pago"
        Me.LblPago.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(8, 48)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(77, 17)
        Me.LblInmovilizado.TabIndex = 1
        Me.LblInmovilizado.Text = "Inmovilizado"
        Me.LblInmovilizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblBancoPropio
        '
        Me.LblBancoPropio.Location = New System.Drawing.Point(8, 72)
        Me.LblBancoPropio.Name = "LblBancoPropio"
        Me.LblBancoPropio.Size = New System.Drawing.Size(74, 17)
        Me.LblBancoPropio.TabIndex = 2
        Me.LblBancoPropio.Text = "BancoPropio"
        Me.LblBancoPropio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(344, 72)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(37, 17)
        Me.LblFecha.TabIndex = 3
        Me.LblFecha.Text = "Fecha"
        Me.LblFecha.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDiferenciaMayor
        '
        Me.LblDiferenciaMayor.Location = New System.Drawing.Point(512, 24)
        Me.LblDiferenciaMayor.Name = "LblDiferenciaMayor"
        Me.LblDiferenciaMayor.Size = New System.Drawing.Size(75, 17)
        Me.LblDiferenciaMayor.TabIndex = 4
        Me.LblDiferenciaMayor.Text = "Diferencia >"
        Me.LblDiferenciaMayor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDiferenciaMenor
        '
        Me.LblDiferenciaMenor.Location = New System.Drawing.Point(512, 48)
        Me.LblDiferenciaMenor.Name = "LblDiferenciaMenor"
        Me.LblDiferenciaMenor.Size = New System.Drawing.Size(75, 17)
        Me.LblDiferenciaMenor.TabIndex = 5
        Me.LblDiferenciaMenor.Text = "Diferencia <"
        Me.LblDiferenciaMenor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblEjercicio
        '
        Me.LblEjercicio.Location = New System.Drawing.Point(512, 72)
        Me.LblEjercicio.Name = "LblEjercicio"
        Me.LblEjercicio.Size = New System.Drawing.Size(52, 17)
        Me.LblEjercicio.TabIndex = 6
        Me.LblEjercicio.Text = "Ejercicio"
        Me.LblEjercicio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDescPago
        '
        Me.TxtDescPago.Location = New System.Drawing.Point(96, 24)
        Me.TxtDescPago.Name = "TxtDescPago"
        Me.TxtDescPago.Size = New System.Drawing.Size(400, 21)
        Me.TxtDescPago.TabIndex = 0
        '
        'AdvInmovilizado
        '
        Me.AdvInmovilizado.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescInmovilizado", Me.ULblDescInmovilizado)})
        Me.AdvInmovilizado.DisplayField = "IDInmovilizado"
        Me.AdvInmovilizado.EntityName = "Inmovilizado"
        Me.AdvInmovilizado.Location = New System.Drawing.Point(96, 48)
        Me.AdvInmovilizado.Name = "AdvInmovilizado"
        Me.AdvInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.AdvInmovilizado.Size = New System.Drawing.Size(88, 21)
        Me.AdvInmovilizado.TabIndex = 1
        Me.AdvInmovilizado.ViewName = "tbMaestroInmovilizado"
        '
        'ULblDescInmovilizado
        '
        Me.ULblDescInmovilizado.Location = New System.Drawing.Point(192, 48)
        Me.ULblDescInmovilizado.Name = "ULblDescInmovilizado"
        Me.ULblDescInmovilizado.Size = New System.Drawing.Size(144, 23)
        Me.ULblDescInmovilizado.TabIndex = 14
        Me.ULblDescInmovilizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvBancoPropio
        '
        Me.AdvBancoPropio.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescBancoPropio", Me.ULblDescBancoPropio)})
        Me.AdvBancoPropio.DisplayField = "IDBancoPropio"
        Me.AdvBancoPropio.EntityName = "BancoPropio"
        Me.AdvBancoPropio.Location = New System.Drawing.Point(96, 72)
        Me.AdvBancoPropio.Name = "AdvBancoPropio"
        Me.AdvBancoPropio.SecondaryDataFields = "IDBancoPropio"
        Me.AdvBancoPropio.Size = New System.Drawing.Size(88, 21)
        Me.AdvBancoPropio.TabIndex = 2
        Me.AdvBancoPropio.ViewName = "tbMaestroBancoPropio"
        '
        'ULblDescBancoPropio
        '
        Me.ULblDescBancoPropio.Location = New System.Drawing.Point(192, 72)
        Me.ULblDescBancoPropio.Name = "ULblDescBancoPropio"
        Me.ULblDescBancoPropio.Size = New System.Drawing.Size(144, 23)
        Me.ULblDescBancoPropio.TabIndex = 15
        Me.ULblDescBancoPropio.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFecha
        '
        Me.ClbFecha.Location = New System.Drawing.Point(392, 72)
        Me.ClbFecha.Name = "ClbFecha"
        Me.ClbFecha.Size = New System.Drawing.Size(104, 21)
        Me.ClbFecha.TabIndex = 3
        '
        'NtbDiferenciaMayor
        '
        Me.NtbDiferenciaMayor.DecimalDigits = 0
        Me.NtbDiferenciaMayor.Location = New System.Drawing.Point(600, 24)
        Me.NtbDiferenciaMayor.Name = "NtbDiferenciaMayor"
        Me.NtbDiferenciaMayor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDiferenciaMayor.Size = New System.Drawing.Size(80, 21)
        Me.NtbDiferenciaMayor.TabIndex = 4
        '
        'NtbDiferenciaMenor
        '
        Me.NtbDiferenciaMenor.DecimalDigits = 0
        Me.NtbDiferenciaMenor.Location = New System.Drawing.Point(600, 48)
        Me.NtbDiferenciaMenor.Name = "NtbDiferenciaMenor"
        Me.NtbDiferenciaMenor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.NtbDiferenciaMenor.Size = New System.Drawing.Size(80, 21)
        Me.NtbDiferenciaMenor.TabIndex = 5
        '
        'AdvEjercicio
        '
        Me.AdvEjercicio.DisplayField = "IDEjercicio"
        Me.AdvEjercicio.EntityName = "EjercicioContable"
        Me.AdvEjercicio.Location = New System.Drawing.Point(600, 72)
        Me.AdvEjercicio.Name = "AdvEjercicio"
        Me.AdvEjercicio.SecondaryDataFields = "IDEjercicio"
        Me.AdvEjercicio.Size = New System.Drawing.Size(80, 21)
        Me.AdvEjercicio.TabIndex = 6
        Me.AdvEjercicio.ViewName = "tbMaestroEjercicio"
        '
        'CISaldoLeasing
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 427)
        Me.EntityName = ""
        Me.Name = "CISaldoLeasing"
        Me.Text = "CISaldoLeasing"
        Me.ViewName = ""
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
