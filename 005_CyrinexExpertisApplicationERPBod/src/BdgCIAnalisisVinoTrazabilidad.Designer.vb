Partial Public Class BdgCIAnalisisVinoTrazabilidad

#Region " Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    Friend WithEvents frmPanel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblIDVinoAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDVinoAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoFoss As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advCodigoFoss As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents clbFechaVinoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaVinoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblIDEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoDep As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advIDNave As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDMadera As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDBarrica As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIDBarrica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDMadera As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSubfamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advIDSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents advArticuloActual As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advDepositoActual As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxAnalisisPlantilla As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents cbxAnalisis As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxUltimoAnalisis As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtValorVariableHasta4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableHasta1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label14 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtValorVariableDesde4 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorVariableDesde1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label13 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label12 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblVariable4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable4 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable3 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable1 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaAnalisisDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaAnalisisHasta As Cyrinex.Expertis.Engine.UI.CalendarBox

    'Limpia los recursos que se están utilizando.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    'No se puede modificar utilizando el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIAnalisisVinoTrazabilidad))
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxUltimoAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxAnalisisPlantilla_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxTipoDep_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.frmPanel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxUltimoAnalisis = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxAnalisisPlantilla = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtValorVariableHasta4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableHasta1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label14 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtValorVariableDesde4 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde3 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde2 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.txtValorVariableDesde1 = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label13 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label12 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label11 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVariable4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable4 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable3 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCodigoFoss = New Cyrinex.Expertis.Engine.UI.Label
        Me.advCodigoFoss = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaAnalisisHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaAnalisisDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblIDVinoAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDVinoAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxAnalisis = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advArticuloActual = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advDepositoActual = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSubfamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDMadera = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDBarrica = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDBarrica = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDMadera = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoDep = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advIDNave = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaVinoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaVinoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.frmPanel.SuspendLayout()
        CType(Me.cbxUltimoAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxAnalisisPlantilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCriterios.SuspendLayout()
        CType(Me.cbxAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.cbxTipoDep, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.Frame2)
        Me.FilterPanel.Controls.Add(Me.FraCriterios)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 166)
        Me.FilterPanel.Size = New System.Drawing.Size(752, 216)
        Me.FilterPanel.Text = ""
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.frmPanel)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(752, 166)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.frmPanel, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.Location = New System.Drawing.Point(0, 44)
        Me.Grid.Size = New System.Drawing.Size(752, 122)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(245, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Size = New System.Drawing.Size(752, 382)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(752, 382)
        '
        'frmPanel
        '
        Me.frmPanel.Controls.Add(Me.Label5)
        Me.frmPanel.Controls.Add(Me.cbxUltimoAnalisis)
        Me.frmPanel.Controls.Add(Me.cbxAnalisisPlantilla)
        Me.frmPanel.Controls.Add(Me.Label10)
        Me.frmPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmPanel.Location = New System.Drawing.Point(0, 0)
        Me.frmPanel.Name = "frmPanel"
        Me.frmPanel.Size = New System.Drawing.Size(752, 44)
        Me.frmPanel.TabIndex = 0
        Me.frmPanel.TabStop = False
        Me.frmPanel.Text = "Plantilla"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(360, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(107, 13)
        Me.Label5.TabIndex = 94
        Me.Label5.Text = "Es Último Análisis"
        '
        'cbxUltimoAnalisis
        '
        cbxUltimoAnalisis_DesignTimeLayout.LayoutString = resources.GetString("cbxUltimoAnalisis_DesignTimeLayout.LayoutString")
        Me.cbxUltimoAnalisis.DesignTimeLayout = cbxUltimoAnalisis_DesignTimeLayout
        Me.cbxUltimoAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.cbxUltimoAnalisis.Location = New System.Drawing.Point(472, 15)
        Me.cbxUltimoAnalisis.Name = "cbxUltimoAnalisis"
        Me.cbxUltimoAnalisis.SelectedIndex = -1
        Me.cbxUltimoAnalisis.SelectedItem = Nothing
        Me.cbxUltimoAnalisis.Size = New System.Drawing.Size(104, 21)
        Me.cbxUltimoAnalisis.TabIndex = 2
        '
        'cbxAnalisisPlantilla
        '
        cbxAnalisisPlantilla_DesignTimeLayout.LayoutString = resources.GetString("cbxAnalisisPlantilla_DesignTimeLayout.LayoutString")
        Me.cbxAnalisisPlantilla.DesignTimeLayout = cbxAnalisisPlantilla_DesignTimeLayout
        Me.cbxAnalisisPlantilla.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAnalisisPlantilla.Location = New System.Drawing.Point(224, 15)
        Me.cbxAnalisisPlantilla.Name = "cbxAnalisisPlantilla"
        Me.cbxAnalisisPlantilla.SelectedIndex = -1
        Me.cbxAnalisisPlantilla.SelectedItem = Nothing
        Me.cbxAnalisisPlantilla.Size = New System.Drawing.Size(88, 21)
        Me.cbxAnalisisPlantilla.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(176, 17)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Análisis"
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.txtValorVariableHasta4)
        Me.FraCriterios.Controls.Add(Me.txtValorVariableHasta3)
        Me.FraCriterios.Controls.Add(Me.txtValorVariableHasta2)
        Me.FraCriterios.Controls.Add(Me.txtValorVariableHasta1)
        Me.FraCriterios.Controls.Add(Me.Label14)
        Me.FraCriterios.Controls.Add(Me.Label15)
        Me.FraCriterios.Controls.Add(Me.Label16)
        Me.FraCriterios.Controls.Add(Me.Label17)
        Me.FraCriterios.Controls.Add(Me.txtValorVariableDesde4)
        Me.FraCriterios.Controls.Add(Me.txtValorVariableDesde3)
        Me.FraCriterios.Controls.Add(Me.txtValorVariableDesde2)
        Me.FraCriterios.Controls.Add(Me.txtValorVariableDesde1)
        Me.FraCriterios.Controls.Add(Me.Label13)
        Me.FraCriterios.Controls.Add(Me.Label12)
        Me.FraCriterios.Controls.Add(Me.Label11)
        Me.FraCriterios.Controls.Add(Me.Label2)
        Me.FraCriterios.Controls.Add(Me.lblVariable4)
        Me.FraCriterios.Controls.Add(Me.AdvIdVariable4)
        Me.FraCriterios.Controls.Add(Me.lblVariable3)
        Me.FraCriterios.Controls.Add(Me.AdvIdVariable3)
        Me.FraCriterios.Controls.Add(Me.lblVariable2)
        Me.FraCriterios.Controls.Add(Me.AdvIdVariable2)
        Me.FraCriterios.Controls.Add(Me.lblVariable1)
        Me.FraCriterios.Controls.Add(Me.AdvIdVariable1)
        Me.FraCriterios.Controls.Add(Me.lblCodigoFoss)
        Me.FraCriterios.Controls.Add(Me.advCodigoFoss)
        Me.FraCriterios.Controls.Add(Me.Label1)
        Me.FraCriterios.Controls.Add(Me.lblFechaAnalisis)
        Me.FraCriterios.Controls.Add(Me.clbFechaAnalisisHasta)
        Me.FraCriterios.Controls.Add(Me.clbFechaAnalisisDesde)
        Me.FraCriterios.Controls.Add(Me.lblIDVinoAnalisis)
        Me.FraCriterios.Controls.Add(Me.lblIDAnalisis)
        Me.FraCriterios.Controls.Add(Me.advIDVinoAnalisis)
        Me.FraCriterios.Controls.Add(Me.cbxAnalisis)
        Me.FraCriterios.Dock = System.Windows.Forms.DockStyle.Left
        Me.FraCriterios.Location = New System.Drawing.Point(3, 17)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(365, 196)
        Me.FraCriterios.TabIndex = 3
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Selección Análisis  "
        '
        'txtValorVariableHasta4
        '
        Me.txtValorVariableHasta4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta4.DecimalDigits = 4
        Me.txtValorVariableHasta4.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta4.Location = New System.Drawing.Point(276, 166)
        Me.txtValorVariableHasta4.Name = "txtValorVariableHasta4"
        Me.txtValorVariableHasta4.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta4.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta4.TabIndex = 20
        '
        'txtValorVariableHasta3
        '
        Me.txtValorVariableHasta3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta3.DecimalDigits = 4
        Me.txtValorVariableHasta3.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta3.Location = New System.Drawing.Point(276, 142)
        Me.txtValorVariableHasta3.Name = "txtValorVariableHasta3"
        Me.txtValorVariableHasta3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta3.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta3.TabIndex = 17
        '
        'txtValorVariableHasta2
        '
        Me.txtValorVariableHasta2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta2.DecimalDigits = 4
        Me.txtValorVariableHasta2.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta2.Location = New System.Drawing.Point(276, 118)
        Me.txtValorVariableHasta2.Name = "txtValorVariableHasta2"
        Me.txtValorVariableHasta2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta2.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta2.TabIndex = 14
        '
        'txtValorVariableHasta1
        '
        Me.txtValorVariableHasta1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta1.DecimalDigits = 4
        Me.txtValorVariableHasta1.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableHasta1.Location = New System.Drawing.Point(276, 94)
        Me.txtValorVariableHasta1.Name = "txtValorVariableHasta1"
        Me.txtValorVariableHasta1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableHasta1.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta1.TabIndex = 11
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(251, 166)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(25, 13)
        Me.Label14.TabIndex = 114
        Me.Label14.Text = "<="
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(251, 142)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 13)
        Me.Label15.TabIndex = 113
        Me.Label15.Text = "<="
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(251, 118)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 13)
        Me.Label16.TabIndex = 112
        Me.Label16.Text = "<="
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(251, 94)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(25, 13)
        Me.Label17.TabIndex = 111
        Me.Label17.Text = "<="
        '
        'txtValorVariableDesde4
        '
        Me.txtValorVariableDesde4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde4.DecimalDigits = 4
        Me.txtValorVariableDesde4.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde4.Location = New System.Drawing.Point(165, 166)
        Me.txtValorVariableDesde4.Name = "txtValorVariableDesde4"
        Me.txtValorVariableDesde4.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde4.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde4.TabIndex = 19
        '
        'txtValorVariableDesde3
        '
        Me.txtValorVariableDesde3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde3.DecimalDigits = 4
        Me.txtValorVariableDesde3.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde3.Location = New System.Drawing.Point(165, 142)
        Me.txtValorVariableDesde3.Name = "txtValorVariableDesde3"
        Me.txtValorVariableDesde3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde3.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde3.TabIndex = 16
        '
        'txtValorVariableDesde2
        '
        Me.txtValorVariableDesde2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde2.DecimalDigits = 4
        Me.txtValorVariableDesde2.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde2.Location = New System.Drawing.Point(165, 118)
        Me.txtValorVariableDesde2.Name = "txtValorVariableDesde2"
        Me.txtValorVariableDesde2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde2.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde2.TabIndex = 13
        '
        'txtValorVariableDesde1
        '
        Me.txtValorVariableDesde1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde1.DecimalDigits = 4
        Me.txtValorVariableDesde1.DisabledBackColor = System.Drawing.Color.White
        Me.txtValorVariableDesde1.Location = New System.Drawing.Point(165, 94)
        Me.txtValorVariableDesde1.Name = "txtValorVariableDesde1"
        Me.txtValorVariableDesde1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.AllowDBNull
        Me.txtValorVariableDesde1.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde1.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(137, 166)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 110
        Me.Label13.Text = ">="
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(137, 142)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(25, 13)
        Me.Label12.TabIndex = 109
        Me.Label12.Text = ">="
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(137, 118)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 108
        Me.Label11.Text = ">="
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(137, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 107
        Me.Label2.Text = ">="
        '
        'lblVariable4
        '
        Me.lblVariable4.Location = New System.Drawing.Point(8, 166)
        Me.lblVariable4.Name = "lblVariable4"
        Me.lblVariable4.Size = New System.Drawing.Size(28, 13)
        Me.lblVariable4.TabIndex = 106
        Me.lblVariable4.Text = "Var."
        '
        'AdvIdVariable4
        '
        Me.AdvIdVariable4.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable4.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable4.Location = New System.Drawing.Point(41, 166)
        Me.AdvIdVariable4.Name = "AdvIdVariable4"
        Me.AdvIdVariable4.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable4.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable4.TabIndex = 18
        '
        'lblVariable3
        '
        Me.lblVariable3.Location = New System.Drawing.Point(8, 142)
        Me.lblVariable3.Name = "lblVariable3"
        Me.lblVariable3.Size = New System.Drawing.Size(28, 13)
        Me.lblVariable3.TabIndex = 104
        Me.lblVariable3.Text = "Var."
        '
        'AdvIdVariable3
        '
        Me.AdvIdVariable3.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable3.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable3.Location = New System.Drawing.Point(41, 142)
        Me.AdvIdVariable3.Name = "AdvIdVariable3"
        Me.AdvIdVariable3.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable3.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable3.TabIndex = 15
        '
        'lblVariable2
        '
        Me.lblVariable2.Location = New System.Drawing.Point(8, 118)
        Me.lblVariable2.Name = "lblVariable2"
        Me.lblVariable2.Size = New System.Drawing.Size(28, 13)
        Me.lblVariable2.TabIndex = 102
        Me.lblVariable2.Text = "Var."
        '
        'AdvIdVariable2
        '
        Me.AdvIdVariable2.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable2.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable2.Location = New System.Drawing.Point(41, 118)
        Me.AdvIdVariable2.Name = "AdvIdVariable2"
        Me.AdvIdVariable2.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable2.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable2.TabIndex = 12
        '
        'lblVariable1
        '
        Me.lblVariable1.Location = New System.Drawing.Point(8, 94)
        Me.lblVariable1.Name = "lblVariable1"
        Me.lblVariable1.Size = New System.Drawing.Size(28, 13)
        Me.lblVariable1.TabIndex = 98
        Me.lblVariable1.Text = "Var."
        '
        'AdvIdVariable1
        '
        Me.AdvIdVariable1.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIdVariable1.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable1.Location = New System.Drawing.Point(41, 94)
        Me.AdvIdVariable1.Name = "AdvIdVariable1"
        Me.AdvIdVariable1.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable1.Size = New System.Drawing.Size(88, 23)
        Me.AdvIdVariable1.TabIndex = 9
        '
        'lblCodigoFoss
        '
        Me.lblCodigoFoss.Location = New System.Drawing.Point(8, 70)
        Me.lblCodigoFoss.Name = "lblCodigoFoss"
        Me.lblCodigoFoss.Size = New System.Drawing.Size(88, 13)
        Me.lblCodigoFoss.TabIndex = 90
        Me.lblCodigoFoss.Text = "Cód Foss Vino"
        '
        'advCodigoFoss
        '
        Me.TryDataBinding(Me.advCodigoFoss, New System.Windows.Forms.Binding("Text", Me, "CodigoFoss", True))
        Me.advCodigoFoss.DisabledBackColor = System.Drawing.Color.White
        Me.advCodigoFoss.DisplayField = "CodigoFoss"
        Me.advCodigoFoss.EntityName = "bdgVinoAnalisis"
        Me.advCodigoFoss.Location = New System.Drawing.Point(114, 70)
        Me.advCodigoFoss.Name = "advCodigoFoss"
        Me.advCodigoFoss.PrimaryDataFields = "CodigoFoss"
        Me.advCodigoFoss.SecondaryDataFields = "CodigoFoss"
        Me.advCodigoFoss.Size = New System.Drawing.Size(92, 23)
        Me.advCodigoFoss.TabIndex = 8
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(212, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "- Hasta"
        '
        'lblFechaAnalisis
        '
        Me.lblFechaAnalisis.Location = New System.Drawing.Point(8, 46)
        Me.lblFechaAnalisis.Name = "lblFechaAnalisis"
        Me.lblFechaAnalisis.Size = New System.Drawing.Size(102, 13)
        Me.lblFechaAnalisis.TabIndex = 87
        Me.lblFechaAnalisis.Text = "F. Análisis Desde"
        '
        'clbFechaAnalisisHasta
        '
        Me.TryDataBinding(Me.clbFechaAnalisisHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAnalisis", True))
        Me.clbFechaAnalisisHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAnalisisHasta.Location = New System.Drawing.Point(264, 46)
        Me.clbFechaAnalisisHasta.Name = "clbFechaAnalisisHasta"
        Me.clbFechaAnalisisHasta.Size = New System.Drawing.Size(92, 21)
        Me.clbFechaAnalisisHasta.TabIndex = 7
        '
        'clbFechaAnalisisDesde
        '
        Me.TryDataBinding(Me.clbFechaAnalisisDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAnalisis", True))
        Me.clbFechaAnalisisDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaAnalisisDesde.Location = New System.Drawing.Point(114, 46)
        Me.clbFechaAnalisisDesde.Name = "clbFechaAnalisisDesde"
        Me.clbFechaAnalisisDesde.Size = New System.Drawing.Size(92, 21)
        Me.clbFechaAnalisisDesde.TabIndex = 6
        '
        'lblIDVinoAnalisis
        '
        Me.lblIDVinoAnalisis.Location = New System.Drawing.Point(8, 22)
        Me.lblIDVinoAnalisis.Name = "lblIDVinoAnalisis"
        Me.lblIDVinoAnalisis.Size = New System.Drawing.Size(79, 13)
        Me.lblIDVinoAnalisis.TabIndex = 81
        Me.lblIDVinoAnalisis.Text = "Análisis Vino"
        '
        'lblIDAnalisis
        '
        Me.lblIDAnalisis.Location = New System.Drawing.Point(212, 22)
        Me.lblIDAnalisis.Name = "lblIDAnalisis"
        Me.lblIDAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblIDAnalisis.TabIndex = 83
        Me.lblIDAnalisis.Text = "Análisis"
        '
        'advIDVinoAnalisis
        '
        Me.TryDataBinding(Me.advIDVinoAnalisis, New System.Windows.Forms.Binding("Text", Me, "IDVinoAnalisis", True))
        Me.advIDVinoAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.advIDVinoAnalisis.DisplayField = "NVinoAnalisis"
        Me.advIDVinoAnalisis.EntityName = "BdgVinoAnalisis"
        Me.advIDVinoAnalisis.Location = New System.Drawing.Point(114, 22)
        Me.advIDVinoAnalisis.Name = "advIDVinoAnalisis"
        Me.advIDVinoAnalisis.PrimaryDataFields = "IDVinoAnalisis"
        Me.advIDVinoAnalisis.Size = New System.Drawing.Size(92, 23)
        Me.advIDVinoAnalisis.TabIndex = 4
        '
        'cbxAnalisis
        '
        cbxAnalisis_DesignTimeLayout.LayoutString = resources.GetString("cbxAnalisis_DesignTimeLayout.LayoutString")
        Me.cbxAnalisis.DesignTimeLayout = cbxAnalisis_DesignTimeLayout
        Me.cbxAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.cbxAnalisis.Location = New System.Drawing.Point(264, 22)
        Me.cbxAnalisis.Name = "cbxAnalisis"
        Me.cbxAnalisis.SelectedIndex = -1
        Me.cbxAnalisis.SelectedItem = Nothing
        Me.cbxAnalisis.Size = New System.Drawing.Size(92, 21)
        Me.cbxAnalisis.TabIndex = 5
        '
        'Frame2
        '
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Controls.Add(Me.txtLote)
        Me.Frame2.Controls.Add(Me.Label8)
        Me.Frame2.Controls.Add(Me.advArticuloActual)
        Me.Frame2.Controls.Add(Me.advDepositoActual)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Controls.Add(Me.lblIDTipo)
        Me.Frame2.Controls.Add(Me.lblIDFamilia)
        Me.Frame2.Controls.Add(Me.lblIDSubfamilia)
        Me.Frame2.Controls.Add(Me.advIDSubfamilia)
        Me.Frame2.Controls.Add(Me.advIDFamilia)
        Me.Frame2.Controls.Add(Me.advIDTipo)
        Me.Frame2.Controls.Add(Me.advIDMadera)
        Me.Frame2.Controls.Add(Me.advIDBarrica)
        Me.Frame2.Controls.Add(Me.lblIDBarrica)
        Me.Frame2.Controls.Add(Me.lblIDMadera)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Controls.Add(Me.lblIDNave)
        Me.Frame2.Controls.Add(Me.cbxTipoDep)
        Me.Frame2.Controls.Add(Me.advIDNave)
        Me.Frame2.Controls.Add(Me.lblIDEstadoVino)
        Me.Frame2.Controls.Add(Me.advIDEstadoVino)
        Me.Frame2.Controls.Add(Me.Label3)
        Me.Frame2.Controls.Add(Me.lblFechaVino)
        Me.Frame2.Controls.Add(Me.clbFechaVinoHasta)
        Me.Frame2.Controls.Add(Me.clbFechaVinoDesde)
        Me.Frame2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Frame2.Location = New System.Drawing.Point(368, 17)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Size = New System.Drawing.Size(381, 196)
        Me.Frame2.TabIndex = 21
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Criterios de Selección del Vino Actual"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(208, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(31, 13)
        Me.Label6.TabIndex = 98
        Me.Label6.Text = "Lote"
        '
        'txtLote
        '
        Me.txtLote.DisabledBackColor = System.Drawing.Color.White
        Me.txtLote.Location = New System.Drawing.Point(280, 46)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(92, 21)
        Me.txtLote.TabIndex = 29
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(208, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 13)
        Me.Label8.TabIndex = 96
        Me.Label8.Text = "Vino Actual"
        '
        'advArticuloActual
        '
        Me.TryDataBinding(Me.advArticuloActual, New System.Windows.Forms.Binding("Text", Me, "IDArticulo", True))
        Me.advArticuloActual.DisabledBackColor = System.Drawing.Color.White
        Me.advArticuloActual.EntityName = "Articulo"
        Me.advArticuloActual.Location = New System.Drawing.Point(280, 22)
        Me.advArticuloActual.Name = "advArticuloActual"
        Me.advArticuloActual.PrimaryDataFields = "IDArticulo"
        Me.advArticuloActual.SecondaryDataFields = "IDArticulo"
        Me.advArticuloActual.Size = New System.Drawing.Size(92, 23)
        Me.advArticuloActual.TabIndex = 28
        '
        'advDepositoActual
        '
        Me.TryDataBinding(Me.advDepositoActual, New System.Windows.Forms.Binding("Text", Me, "IDDeposito", True))
        Me.advDepositoActual.DisabledBackColor = System.Drawing.Color.White
        Me.advDepositoActual.EntityName = "BdgDeposito"
        Me.advDepositoActual.Location = New System.Drawing.Point(104, 22)
        Me.advDepositoActual.Name = "advDepositoActual"
        Me.advDepositoActual.PrimaryDataFields = "idDeposito"
        Me.advDepositoActual.SecondaryDataFields = "IdDeposito"
        Me.advDepositoActual.Size = New System.Drawing.Size(92, 23)
        Me.advDepositoActual.TabIndex = 22
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 13)
        Me.Label7.TabIndex = 94
        Me.Label7.Text = "Depósito Actual"
        '
        'lblIDTipo
        '
        Me.lblIDTipo.Location = New System.Drawing.Point(208, 70)
        Me.lblIDTipo.Name = "lblIDTipo"
        Me.lblIDTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblIDTipo.TabIndex = 90
        Me.lblIDTipo.Text = "Tipo"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(208, 94)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblIDFamilia.TabIndex = 91
        Me.lblIDFamilia.Text = "Familia"
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(208, 118)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(67, 13)
        Me.lblIDSubfamilia.TabIndex = 92
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'advIDSubfamilia
        '
        Me.TryDataBinding(Me.advIDSubfamilia, New System.Windows.Forms.Binding("Text", Me, "IDSubfamilia", True))
        Me.advIDSubfamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(280, 118)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.PrimaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(92, 23)
        Me.advIDSubfamilia.TabIndex = 32
        '
        'advIDFamilia
        '
        Me.TryDataBinding(Me.advIDFamilia, New System.Windows.Forms.Binding("Text", Me, "IDFamilia", True))
        Me.advIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFamilia.DisplayField = "IDFamilia"
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(280, 94)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(92, 23)
        Me.advIDFamilia.TabIndex = 31
        '
        'advIDTipo
        '
        Me.TryDataBinding(Me.advIDTipo, New System.Windows.Forms.Binding("Text", Me, "IDTipo", True))
        Me.advIDTipo.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipo.DisplayField = "IDTipo"
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(280, 70)
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.PrimaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(92, 23)
        Me.advIDTipo.TabIndex = 30
        '
        'advIDMadera
        '
        Me.advIDMadera.DisabledBackColor = System.Drawing.Color.White
        Me.advIDMadera.DisplayField = "IDMadera"
        Me.advIDMadera.EntityName = "bdgMadera"
        Me.advIDMadera.Location = New System.Drawing.Point(280, 166)
        Me.advIDMadera.Name = "advIDMadera"
        Me.advIDMadera.Size = New System.Drawing.Size(92, 23)
        Me.advIDMadera.TabIndex = 34
        '
        'advIDBarrica
        '
        Me.advIDBarrica.DisabledBackColor = System.Drawing.Color.White
        Me.advIDBarrica.DisplayField = "IDBarrica"
        Me.advIDBarrica.EntityName = "BdgBarrica"
        Me.advIDBarrica.Location = New System.Drawing.Point(280, 142)
        Me.advIDBarrica.Name = "advIDBarrica"
        Me.advIDBarrica.Size = New System.Drawing.Size(92, 23)
        Me.advIDBarrica.TabIndex = 33
        '
        'lblIDBarrica
        '
        Me.lblIDBarrica.Location = New System.Drawing.Point(208, 142)
        Me.lblIDBarrica.Name = "lblIDBarrica"
        Me.lblIDBarrica.Size = New System.Drawing.Size(48, 13)
        Me.lblIDBarrica.TabIndex = 85
        Me.lblIDBarrica.Text = "Barrica"
        '
        'lblIDMadera
        '
        Me.lblIDMadera.Location = New System.Drawing.Point(208, 166)
        Me.lblIDMadera.Name = "lblIDMadera"
        Me.lblIDMadera.Size = New System.Drawing.Size(49, 13)
        Me.lblIDMadera.TabIndex = 86
        Me.lblIDMadera.Text = "Madera"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 70)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 82
        Me.Label4.Text = "Tipo Depósito"
        '
        'lblIDNave
        '
        Me.lblIDNave.Location = New System.Drawing.Point(8, 46)
        Me.lblIDNave.Name = "lblIDNave"
        Me.lblIDNave.Size = New System.Drawing.Size(36, 13)
        Me.lblIDNave.TabIndex = 81
        Me.lblIDNave.Text = "Nave"
        '
        'cbxTipoDep
        '
        cbxTipoDep_DesignTimeLayout.LayoutString = resources.GetString("cbxTipoDep_DesignTimeLayout.LayoutString")
        Me.cbxTipoDep.DesignTimeLayout = cbxTipoDep_DesignTimeLayout
        Me.cbxTipoDep.DisabledBackColor = System.Drawing.Color.White
        Me.cbxTipoDep.Location = New System.Drawing.Point(104, 70)
        Me.cbxTipoDep.Name = "cbxTipoDep"
        Me.cbxTipoDep.SelectedIndex = -1
        Me.cbxTipoDep.SelectedItem = Nothing
        Me.cbxTipoDep.Size = New System.Drawing.Size(92, 21)
        Me.cbxTipoDep.TabIndex = 24
        '
        'advIDNave
        '
        Me.TryDataBinding(Me.advIDNave, New System.Windows.Forms.Binding("Text", Me, "IDNave", True))
        Me.advIDNave.DisabledBackColor = System.Drawing.Color.White
        Me.advIDNave.DisplayField = "IDNave"
        Me.advIDNave.EntityName = "BdgNave"
        Me.advIDNave.Location = New System.Drawing.Point(104, 46)
        Me.advIDNave.Name = "advIDNave"
        Me.advIDNave.PrimaryDataFields = "IDNave"
        Me.advIDNave.Size = New System.Drawing.Size(92, 23)
        Me.advIDNave.TabIndex = 23
        '
        'lblIDEstadoVino
        '
        Me.lblIDEstadoVino.Location = New System.Drawing.Point(8, 94)
        Me.lblIDEstadoVino.Name = "lblIDEstadoVino"
        Me.lblIDEstadoVino.Size = New System.Drawing.Size(74, 13)
        Me.lblIDEstadoVino.TabIndex = 77
        Me.lblIDEstadoVino.Text = "Estado Vino"
        '
        'advIDEstadoVino
        '
        Me.TryDataBinding(Me.advIDEstadoVino, New System.Windows.Forms.Binding("Text", Me, "IDEstadoVino", True))
        Me.advIDEstadoVino.DisabledBackColor = System.Drawing.Color.White
        Me.advIDEstadoVino.EntityName = "bdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(104, 94)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.PrimaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IdEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(92, 23)
        Me.advIDEstadoVino.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 75
        Me.Label3.Text = "F. Vino Hasta"
        '
        'lblFechaVino
        '
        Me.lblFechaVino.Location = New System.Drawing.Point(8, 118)
        Me.lblFechaVino.Name = "lblFechaVino"
        Me.lblFechaVino.Size = New System.Drawing.Size(84, 13)
        Me.lblFechaVino.TabIndex = 74
        Me.lblFechaVino.Text = "F. Vino Desde"
        '
        'clbFechaVinoHasta
        '
        Me.TryDataBinding(Me.clbFechaVinoHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino", True))
        Me.clbFechaVinoHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaVinoHasta.Location = New System.Drawing.Point(104, 142)
        Me.clbFechaVinoHasta.Name = "clbFechaVinoHasta"
        Me.clbFechaVinoHasta.Size = New System.Drawing.Size(92, 21)
        Me.clbFechaVinoHasta.TabIndex = 27
        '
        'clbFechaVinoDesde
        '
        Me.TryDataBinding(Me.clbFechaVinoDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino", True))
        Me.clbFechaVinoDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaVinoDesde.Location = New System.Drawing.Point(104, 118)
        Me.clbFechaVinoDesde.Name = "clbFechaVinoDesde"
        Me.clbFechaVinoDesde.Size = New System.Drawing.Size(92, 21)
        Me.clbFechaVinoDesde.TabIndex = 26
        '
        'BdgCIAnalisisVinoTrazabilidad
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(760, 470)
        Me.Name = "BdgCIAnalisisVinoTrazabilidad"
        Me.Text = ""
        Me.FilterPanel.ResumeLayout(False)
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.frmPanel.ResumeLayout(False)
        Me.frmPanel.PerformLayout()
        CType(Me.cbxUltimoAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbxAnalisisPlantilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.cbxAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        CType(Me.cbxTipoDep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region

End Class
