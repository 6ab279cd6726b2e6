Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Partial Class CIDiarioContProvisional
#Region " Código generado por el Diseñador de Windows Forms "

    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

  
    Friend WithEvents fwiIDCContableDesde As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiIDCContableHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblIDCContableDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDCContableHasta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout

        Me.lblIDCContableDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDCContableDesde = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDCContableHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDCContableHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(688, 295)
        '
        'Grid
        '
        Me.Grid.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCContable", "PlanContable", "IDCContable")})
        Me.Grid.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.Grid.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""DescApunte" _
            & """><Caption>Descripción Apunte</Caption><DataMember>DescApunte</DataMember><Key>" _
            & "DescApunte</Key><Position>0</Position></Column0><Column1 ID=""FechaApunte""><Cap" _
            & "tion>Fecha Apunte</Caption><DataMember>FechaApunte</DataMember><EditType>Calend" _
            & "arCombo</EditType><Key>FechaApunte</Key><Position>1</Position></Column1><Column" _
            & "2 ID=""IDEjercicio""><Caption>Ejercicio</Caption><DataMember>IDEjercicio</DataM" _
            & "ember><Key>IDEjercicio</Key><Position>2</Position></Column2><Column3 ID=""IDCCo" _
            & "ntable""><Caption>C.Contable</Caption><DataMember>IDCContable</DataMember><Key>" _
            & "IDCContable</Key><Position>3</Position></Column3><Column4 ID=""DH""><Caption>DH" _
            & "</Caption><DataMember>DH</DataMember><Key>DH</Key><Position>4</Position></Colum" _
            & "n4><Column5 ID=""ImpDebeA""><Caption>Imp. Debe A</Caption><DataMember>ImpDebeA<" _
            & "/DataMember><Key>ImpDebeA</Key><Position>5</Position></Column5><Column6 ID=""Im" _
            & "pHaberA""><Caption>Imp. HaberA</Caption><DataMember>ImpHaberA</DataMember><Key>" _
            & "ImpHaberA</Key><Position>6</Position></Column6><Column7 ID=""ImpDebeB""><Captio" _
            & "n>Imp. Debe B</Caption><DataMember>ImpDebeB</DataMember><Key>ImpDebeB</Key><Pos" _
            & "ition>7</Position></Column7><Column8 ID=""ImpHaberB""><Caption>Imp. Haber B</Ca" _
            & "ption><DataMember>ImpHaberB</DataMember><Key>ImpHaberB</Key><Position>8</Positi" _
            & "on></Column8><Column9 ID=""FechaValor""><Caption>Fecha Valor</Caption><DataMembe" _
            & "r>FechaValor</DataMember><EditType>CalendarDropDown</EditType><Key>FechaValor</" _
            & "Key><Position>9</Position></Column9></Columns><GroupCondition ID="""" /></RootT" _
            & "able></GridEXLayoutData>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "DiarioContableProvisional"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(688, 295)
        Me.Grid.ViewName = "vDiarioContableProvisional"
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.lblIDCContableDesde)
        Me.FilterPanel.Controls.Add(Me.fwiIDCContableDesde)
        Me.FilterPanel.Controls.Add(Me.fwiIDCContableHasta)
        Me.FilterPanel.Controls.Add(Me.lblFechaDesde)
        Me.FilterPanel.Controls.Add(Me.fwiFechaDesde)
        Me.FilterPanel.Controls.Add(Me.lblFechaHasta)
        Me.FilterPanel.Controls.Add(Me.fwiFechaHasta)
        Me.FilterPanel.Controls.Add(Me.lblIDCContableHasta)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 295)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(688, 80)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(688, 375)
        '
        'Menubar
        '
        Me.Menubar.Name = "Menubar"
        Me.Menubar.Size = New System.Drawing.Size(81, 26)
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(272, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(688, 375)
        '
        'lblIDCContableDesde
        '
        Me.lblIDCContableDesde.Location = New System.Drawing.Point(16, 24)
        Me.lblIDCContableDesde.Name = "lblIDCContableDesde"
        Me.lblIDCContableDesde.Size = New System.Drawing.Size(89, 17)
        Me.lblIDCContableDesde.TabIndex = 9
        Me.lblIDCContableDesde.Text = "Cuenta Desde:"
        '
        'fwiIDCContableDesde
        '
        Me.fwiIDCContableDesde.EntityName = "DiarioContableProvisional"
        Me.fwiIDCContableDesde.Location = New System.Drawing.Point(128, 20)
        Me.fwiIDCContableDesde.Name = "fwiIDCContableDesde"
        Me.fwiIDCContableDesde.PrimaryDataFields = "IDCContable"
        Me.fwiIDCContableDesde.SecondaryDataFields = "IDCContable"
        Me.fwiIDCContableDesde.Size = New System.Drawing.Size(120, 21)
        Me.fwiIDCContableDesde.TabIndex = 8
        Me.fwiIDCContableDesde.ViewName = "tbDiarioContableProvisional"
        '
        'lblIDCContableHasta
        '
        Me.lblIDCContableHasta.Location = New System.Drawing.Point(16, 48)
        Me.lblIDCContableHasta.Name = "lblIDCContableHasta"
        Me.lblIDCContableHasta.Size = New System.Drawing.Size(86, 17)
        Me.lblIDCContableHasta.TabIndex = 10
        Me.lblIDCContableHasta.Text = "Cuenta Hasta:"
        '
        'fwiIDCContableHasta
        '
        Me.fwiIDCContableHasta.EntityName = "DiarioContableProvisional"
        Me.fwiIDCContableHasta.Location = New System.Drawing.Point(128, 48)
        Me.fwiIDCContableHasta.Name = "fwiIDCContableHasta"
        Me.fwiIDCContableHasta.PrimaryDataFields = "IDCContable"
        Me.fwiIDCContableHasta.SecondaryDataFields = "IDCContable"
        Me.fwiIDCContableHasta.Size = New System.Drawing.Size(120, 21)
        Me.fwiIDCContableHasta.TabIndex = 11
        Me.fwiIDCContableHasta.ViewName = "tbDiarioContableProvisional"
        '
        'lblFechaDesde
        '
        Me.lblFechaDesde.Location = New System.Drawing.Point(400, 24)
        Me.lblFechaDesde.Name = "lblFechaDesde"
        Me.lblFechaDesde.Size = New System.Drawing.Size(82, 17)
        Me.lblFechaDesde.TabIndex = 13
        Me.lblFechaDesde.Text = "Fecha Desde:"
        '
        'fwiFechaDesde
        '
        Me.fwiFechaDesde.Location = New System.Drawing.Point(492, 20)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(128, 21)
        Me.fwiFechaDesde.TabIndex = 12
        '
        'lblFechaHasta
        '
        Me.lblFechaHasta.Location = New System.Drawing.Point(400, 52)
        Me.lblFechaHasta.Name = "lblFechaHasta"
        Me.lblFechaHasta.Size = New System.Drawing.Size(79, 17)
        Me.lblFechaHasta.TabIndex = 14
        Me.lblFechaHasta.Text = "Fecha Hasta:"
        '
        'fwiFechaHasta
        '
        Me.fwiFechaHasta.Location = New System.Drawing.Point(492, 48)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(128, 21)
        Me.fwiFechaHasta.TabIndex = 15
        '
        'CIDiarioContProvisional
        '
        Me.AllowUpdate = True
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 461)
        Me.EntityName = "DiarioContableProvisional"
        Me.Name = "CIDiarioContProvisional"
        Me.Text = "CIDiarioContProvisional"
        Me.ViewName = "vDiarioContableProvisional"
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)

    End Sub

#End Region
End Class
