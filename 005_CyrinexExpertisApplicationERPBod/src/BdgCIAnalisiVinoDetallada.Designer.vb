Partial Class BdgCIAnalisiVinoDetallada
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents frmPanel As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents advIDMadera As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDBarrica As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDDeposito As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDEstadoVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodigoFoss As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaVino As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDVinoAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDNave As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDBarrica As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDMadera As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDTipo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblIDSubfamilia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxUltimoAna As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advIDSubfamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDTipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents cbxTipoDep As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advIDNave As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDDeposito As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDEstadoVino As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advCodigoFoss As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaVinoHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaVinoDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents advIdArticuloHasta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents clbFechaAnalisishasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents clbFechaAnalisis As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents advIDVinoAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents txtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxAnalisis As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxAnalisis2 As Cyrinex.Expertis.Engine.UI.ComboBox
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
    Friend WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblVariable4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable4 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable3 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable2 As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblVariable1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIdVariable1 As Cyrinex.Expertis.Engine.UI.AdvSearch

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout3 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout4 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridEXLayout5 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.frmPanel = New Cyrinex.Expertis.Engine.UI.Frame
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
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblVariable4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable4 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable3 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable2 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblVariable1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIdVariable1 = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxAnalisis = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label10 = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDMadera = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDBarrica = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDDeposito = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDEstadoVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblCodigoFoss = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaVino = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDVinoAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFechaAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDNave = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDBarrica = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDMadera = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDFamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDSubfamilia = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxUltimoAna = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advIDSubfamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDTipo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.cbxTipoDep = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.advIDNave = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDDeposito = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDEstadoVino = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advCodigoFoss = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechaVinoHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaVinoDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advIdArticuloHasta = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.advIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.clbFechaAnalisishasta = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaAnalisis = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.advIDVinoAnalisis = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtLote = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxAnalisis2 = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.CIMntoGridPanel.suspendlayout()
        Me.FilterPanel.SuspendLayout()
        DirectCast(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        DirectCast(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        DirectCast(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmPanel.SuspendLayout()
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.frmPanel)
        Me.CIMntoGridPanel.Name = "CIMntoGridPanel"
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(888, 277)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.frmPanel, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.cbxAnalisis2)
        Me.FilterPanel.Controls.Add(Me.Label6)
        Me.FilterPanel.Controls.Add(Me.Label5)
        Me.FilterPanel.Controls.Add(Me.Label4)
        Me.FilterPanel.Controls.Add(Me.lblIDDeposito)
        Me.FilterPanel.Controls.Add(Me.lblIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.lblCodigoFoss)
        Me.FilterPanel.Controls.Add(Me.Label3)
        Me.FilterPanel.Controls.Add(Me.lblFechaVino)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.lblIDArticulo)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Controls.Add(Me.lblIDVinoAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblIDAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblFechaAnalisis)
        Me.FilterPanel.Controls.Add(Me.lblIDNave)
        Me.FilterPanel.Controls.Add(Me.lblIDBarrica)
        Me.FilterPanel.Controls.Add(Me.lblIDMadera)
        Me.FilterPanel.Controls.Add(Me.lblIDTipo)
        Me.FilterPanel.Controls.Add(Me.lblIDFamilia)
        Me.FilterPanel.Controls.Add(Me.lblIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.txtLote)
        Me.FilterPanel.Controls.Add(Me.advIDMadera)
        Me.FilterPanel.Controls.Add(Me.advIDBarrica)
        Me.FilterPanel.Controls.Add(Me.cbxUltimoAna)
        Me.FilterPanel.Controls.Add(Me.advIDSubfamilia)
        Me.FilterPanel.Controls.Add(Me.advIDFamilia)
        Me.FilterPanel.Controls.Add(Me.advIDTipo)
        Me.FilterPanel.Controls.Add(Me.cbxTipoDep)
        Me.FilterPanel.Controls.Add(Me.advIDNave)
        Me.FilterPanel.Controls.Add(Me.advIDDeposito)
        Me.FilterPanel.Controls.Add(Me.advIDEstadoVino)
        Me.FilterPanel.Controls.Add(Me.advCodigoFoss)
        Me.FilterPanel.Controls.Add(Me.clbFechaVinoHasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaVinoDesde)
        Me.FilterPanel.Controls.Add(Me.advIdArticuloHasta)
        Me.FilterPanel.Controls.Add(Me.advIDArticulo)
        Me.FilterPanel.Controls.Add(Me.clbFechaAnalisishasta)
        Me.FilterPanel.Controls.Add(Me.clbFechaAnalisis)
        Me.FilterPanel.Controls.Add(Me.advIDVinoAnalisis)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 277)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Size = New System.Drawing.Size(888, 125)
        '
        'Grid
        '
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable></GridEXLayoutD" & _
            "ata>"
        Me.Grid.DesignTimeLayout = GridEXLayout1
        Me.Grid.Location = New System.Drawing.Point(0, 120)
        Me.Grid.Name = "Grid"
        Me.Grid.Size = New System.Drawing.Size(888, 157)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.Default
        '
        'MainPanel
        '
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(888, 402)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 26)
        Me.Menubar.Name = "Menubar"
        '
        'Toolbar
        '
        Me.Toolbar.Name = "Toolbar"
        Me.Toolbar.Size = New System.Drawing.Size(224, 26)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Name = "MainPanelCIMntoContainer"
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(888, 402)
        '
        'frmPanel
        '
        Me.frmPanel.Controls.Add(Me.txtValorVariableHasta4)
        Me.frmPanel.Controls.Add(Me.txtValorVariableHasta3)
        Me.frmPanel.Controls.Add(Me.txtValorVariableHasta2)
        Me.frmPanel.Controls.Add(Me.txtValorVariableHasta1)
        Me.frmPanel.Controls.Add(Me.Label14)
        Me.frmPanel.Controls.Add(Me.Label15)
        Me.frmPanel.Controls.Add(Me.Label16)
        Me.frmPanel.Controls.Add(Me.Label17)
        Me.frmPanel.Controls.Add(Me.txtValorVariableDesde4)
        Me.frmPanel.Controls.Add(Me.txtValorVariableDesde3)
        Me.frmPanel.Controls.Add(Me.txtValorVariableDesde2)
        Me.frmPanel.Controls.Add(Me.txtValorVariableDesde1)
        Me.frmPanel.Controls.Add(Me.Label13)
        Me.frmPanel.Controls.Add(Me.Label12)
        Me.frmPanel.Controls.Add(Me.Label11)
        Me.frmPanel.Controls.Add(Me.Label7)
        Me.frmPanel.Controls.Add(Me.lblVariable4)
        Me.frmPanel.Controls.Add(Me.AdvIdVariable4)
        Me.frmPanel.Controls.Add(Me.lblVariable3)
        Me.frmPanel.Controls.Add(Me.AdvIdVariable3)
        Me.frmPanel.Controls.Add(Me.lblVariable2)
        Me.frmPanel.Controls.Add(Me.AdvIdVariable2)
        Me.frmPanel.Controls.Add(Me.lblVariable1)
        Me.frmPanel.Controls.Add(Me.AdvIdVariable1)
        Me.frmPanel.Controls.Add(Me.cbxAnalisis)
        Me.frmPanel.Controls.Add(Me.Label10)
        Me.frmPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.frmPanel.Location = New System.Drawing.Point(0, 0)
        Me.frmPanel.Name = "frmPanel"
        Me.frmPanel.Size = New System.Drawing.Size(888, 120)
        Me.frmPanel.TabIndex = 0
        Me.frmPanel.TabStop = False
        Me.frmPanel.Text = "Plantilla"
        '
        'txtValorVariableHasta4
        '
        Me.txtValorVariableHasta4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta4.DecimalDigits = 4
        Me.txtValorVariableHasta4.Location = New System.Drawing.Point(555, 88)
        Me.txtValorVariableHasta4.Name = "txtValorVariableHasta4"
        Me.txtValorVariableHasta4.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Null
        Me.txtValorVariableHasta4.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta4.TabIndex = 13
        '
        'txtValorVariableHasta3
        '
        Me.txtValorVariableHasta3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta3.DecimalDigits = 4
        Me.txtValorVariableHasta3.Location = New System.Drawing.Point(555, 64)
        Me.txtValorVariableHasta3.Name = "txtValorVariableHasta3"
        Me.txtValorVariableHasta3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Null
        Me.txtValorVariableHasta3.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta3.TabIndex = 10
        '
        'txtValorVariableHasta2
        '
        Me.txtValorVariableHasta2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta2.DecimalDigits = 4
        Me.txtValorVariableHasta2.Location = New System.Drawing.Point(555, 40)
        Me.txtValorVariableHasta2.Name = "txtValorVariableHasta2"
        Me.txtValorVariableHasta2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Null
        Me.txtValorVariableHasta2.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta2.TabIndex = 7
        '
        'txtValorVariableHasta1
        '
        Me.txtValorVariableHasta1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableHasta1.DecimalDigits = 4
        Me.txtValorVariableHasta1.Location = New System.Drawing.Point(555, 16)
        Me.txtValorVariableHasta1.Name = "txtValorVariableHasta1"
        Me.txtValorVariableHasta1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Null
        Me.txtValorVariableHasta1.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableHasta1.TabIndex = 4
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(531, 88)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(23, 17)
        Me.Label14.TabIndex = 162
        Me.Label14.Text = "<="
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(531, 64)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 17)
        Me.Label15.TabIndex = 161
        Me.Label15.Text = "<="
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(531, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(23, 17)
        Me.Label16.TabIndex = 160
        Me.Label16.Text = "<="
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(531, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 17)
        Me.Label17.TabIndex = 159
        Me.Label17.Text = "<="
        '
        'txtValorVariableDesde4
        '
        Me.txtValorVariableDesde4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde4.DecimalDigits = 4
        Me.txtValorVariableDesde4.Location = New System.Drawing.Point(443, 88)
        Me.txtValorVariableDesde4.Name = "txtValorVariableDesde4"
        Me.txtValorVariableDesde4.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Null
        Me.txtValorVariableDesde4.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde4.TabIndex = 12
        '
        'txtValorVariableDesde3
        '
        Me.txtValorVariableDesde3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde3.DecimalDigits = 4
        Me.txtValorVariableDesde3.Location = New System.Drawing.Point(443, 64)
        Me.txtValorVariableDesde3.Name = "txtValorVariableDesde3"
        Me.txtValorVariableDesde3.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Null
        Me.txtValorVariableDesde3.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde3.TabIndex = 9
        '
        'txtValorVariableDesde2
        '
        Me.txtValorVariableDesde2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde2.DecimalDigits = 4
        Me.txtValorVariableDesde2.Location = New System.Drawing.Point(443, 40)
        Me.txtValorVariableDesde2.Name = "txtValorVariableDesde2"
        Me.txtValorVariableDesde2.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Null
        Me.txtValorVariableDesde2.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde2.TabIndex = 6
        '
        'txtValorVariableDesde1
        '
        Me.txtValorVariableDesde1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValorVariableDesde1.DecimalDigits = 4
        Me.txtValorVariableDesde1.Location = New System.Drawing.Point(443, 16)
        Me.txtValorVariableDesde1.Name = "txtValorVariableDesde1"
        Me.txtValorVariableDesde1.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.Null
        Me.txtValorVariableDesde1.Size = New System.Drawing.Size(80, 21)
        Me.txtValorVariableDesde1.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(411, 88)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 17)
        Me.Label13.TabIndex = 158
        Me.Label13.Text = ">="
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(411, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(23, 17)
        Me.Label12.TabIndex = 157
        Me.Label12.Text = ">="
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(411, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 17)
        Me.Label11.TabIndex = 156
        Me.Label11.Text = ">="
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(411, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 17)
        Me.Label7.TabIndex = 155
        Me.Label7.Text = ">="
        '
        'lblVariable4
        '
        Me.lblVariable4.Location = New System.Drawing.Point(283, 88)
        Me.lblVariable4.Name = "lblVariable4"
        Me.lblVariable4.Size = New System.Drawing.Size(28, 17)
        Me.lblVariable4.TabIndex = 154
        Me.lblVariable4.Text = "Var."
        '
        'AdvIdVariable4
        '
        Me.AdvIdVariable4.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable4.Location = New System.Drawing.Point(315, 88)
        Me.AdvIdVariable4.Name = "AdvIdVariable4"
        Me.AdvIdVariable4.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable4.Size = New System.Drawing.Size(88, 21)
        Me.AdvIdVariable4.TabIndex = 11
        '
        'lblVariable3
        '
        Me.lblVariable3.Location = New System.Drawing.Point(283, 64)
        Me.lblVariable3.Name = "lblVariable3"
        Me.lblVariable3.Size = New System.Drawing.Size(28, 17)
        Me.lblVariable3.TabIndex = 153
        Me.lblVariable3.Text = "Var."
        '
        'AdvIdVariable3
        '
        Me.AdvIdVariable3.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable3.Location = New System.Drawing.Point(315, 64)
        Me.AdvIdVariable3.Name = "AdvIdVariable3"
        Me.AdvIdVariable3.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable3.Size = New System.Drawing.Size(88, 21)
        Me.AdvIdVariable3.TabIndex = 8
        '
        'lblVariable2
        '
        Me.lblVariable2.Location = New System.Drawing.Point(283, 40)
        Me.lblVariable2.Name = "lblVariable2"
        Me.lblVariable2.Size = New System.Drawing.Size(28, 17)
        Me.lblVariable2.TabIndex = 152
        Me.lblVariable2.Text = "Var."
        '
        'AdvIdVariable2
        '
        Me.AdvIdVariable2.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable2.Location = New System.Drawing.Point(315, 40)
        Me.AdvIdVariable2.Name = "AdvIdVariable2"
        Me.AdvIdVariable2.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable2.Size = New System.Drawing.Size(88, 21)
        Me.AdvIdVariable2.TabIndex = 5
        '
        'lblVariable1
        '
        Me.lblVariable1.Location = New System.Drawing.Point(283, 16)
        Me.lblVariable1.Name = "lblVariable1"
        Me.lblVariable1.Size = New System.Drawing.Size(28, 17)
        Me.lblVariable1.TabIndex = 151
        Me.lblVariable1.Text = "Var."
        '
        'AdvIdVariable1
        '
        Me.AdvIdVariable1.EntityName = "BdgAnalisisVariable"
        Me.AdvIdVariable1.Location = New System.Drawing.Point(315, 16)
        Me.AdvIdVariable1.Name = "AdvIdVariable1"
        Me.AdvIdVariable1.SecondaryDataFields = "IdVariable"
        Me.AdvIdVariable1.Size = New System.Drawing.Size(88, 21)
        Me.AdvIdVariable1.TabIndex = 2
        '
        'cbxAnalisis
        '
        GridEXLayout2.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdAnalisi" & _
            "s""><Caption>Análisis</Caption><DataMember>IdAnalisis</DataMember><Key>IdAnalisis" & _
            "</Key><Position>0</Position></Column0><Column1 ID=""DescAnalisis""><Caption>Desc" & _
            ". Análisis</Caption><DataMember>DescAnalisis</DataMember><Key>DescAnalisis</Key>" & _
            "<Position>1</Position></Column1></Columns><GroupCondition ID="""" /></RootTable><" & _
            "RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedSty" & _
            "le></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle<" & _
            "/PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardC" & _
            "aptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormat" & _
            "Style><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInf" & _
            "oFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Predefine" & _
            "dStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyl" & _
            "e</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>Pr" & _
            "eviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Pre" & _
            "definedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyl" & _
            "e><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Se" & _
            "lectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefine" & _
            "dStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderS" & _
            "tyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppeara" & _
            "nce>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><All" & _
            "owEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisi" & _
            "ble>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayo" & _
            "utData>"
        Me.cbxAnalisis.DesignTimeLayout = GridEXLayout2
        Me.cbxAnalisis.Location = New System.Drawing.Point(152, 18)
        Me.cbxAnalisis.Name = "cbxAnalisis"
        Me.cbxAnalisis.SelectedIndex = -1
        Me.cbxAnalisis.SelectedItem = Nothing
        Me.cbxAnalisis.Size = New System.Drawing.Size(88, 21)
        Me.cbxAnalisis.TabIndex = 1
        Me.cbxAnalisis.Value = Nothing
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(96, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(47, 17)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Análisis"
        '
        'advIDMadera
        '
        Me.advIDMadera.DisplayField = "IDMadera"
        Me.advIDMadera.EntityName = "bdgMadera"
        Me.advIDMadera.Location = New System.Drawing.Point(791, 72)
        Me.advIDMadera.Name = "advIDMadera"
        Me.advIDMadera.Size = New System.Drawing.Size(86, 21)
        Me.advIDMadera.TabIndex = 32
        '
        'advIDBarrica
        '
        Me.advIDBarrica.DisplayField = "IDBarrica"
        Me.advIDBarrica.EntityName = "BdgBarrica"
        Me.advIDBarrica.Location = New System.Drawing.Point(603, 72)
        Me.advIDBarrica.Name = "advIDBarrica"
        Me.advIDBarrica.Size = New System.Drawing.Size(88, 21)
        Me.advIDBarrica.TabIndex = 27
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(552, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(105, 17)
        Me.Label5.TabIndex = 82
        Me.Label5.Text = "Es Último Análisis"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(187, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(82, 17)
        Me.Label4.TabIndex = 78
        Me.Label4.Text = "Tipo Depósito"
        '
        'lblIDDeposito
        '
        Me.lblIDDeposito.Location = New System.Drawing.Point(7, 72)
        Me.lblIDDeposito.Name = "lblIDDeposito"
        Me.lblIDDeposito.Size = New System.Drawing.Size(54, 17)
        Me.lblIDDeposito.TabIndex = 74
        Me.lblIDDeposito.Text = "Depósito"
        '
        'lblIDEstadoVino
        '
        Me.lblIDEstadoVino.Location = New System.Drawing.Point(700, 48)
        Me.lblIDEstadoVino.Name = "lblIDEstadoVino"
        Me.lblIDEstadoVino.Size = New System.Drawing.Size(71, 17)
        Me.lblIDEstadoVino.TabIndex = 73
        Me.lblIDEstadoVino.Text = "Estado Vino"
        '
        'lblCodigoFoss
        '
        Me.lblCodigoFoss.Location = New System.Drawing.Point(700, 24)
        Me.lblCodigoFoss.Name = "lblCodigoFoss"
        Me.lblCodigoFoss.Size = New System.Drawing.Size(84, 17)
        Me.lblCodigoFoss.TabIndex = 72
        Me.lblCodigoFoss.Text = "Cód Foss Vino"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(545, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(46, 17)
        Me.Label3.TabIndex = 71
        Me.Label3.Text = "- Hasta"
        '
        'lblFechaVino
        '
        Me.lblFechaVino.Location = New System.Drawing.Point(344, 48)
        Me.lblFechaVino.Name = "lblFechaVino"
        Me.lblFechaVino.Size = New System.Drawing.Size(83, 17)
        Me.lblFechaVino.TabIndex = 68
        Me.lblFechaVino.Text = "F. Vino Desde"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(187, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 17)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "- Hasta"
        '
        'lblIDArticulo
        '
        Me.lblIDArticulo.Location = New System.Drawing.Point(7, 48)
        Me.lblIDArticulo.Name = "lblIDArticulo"
        Me.lblIDArticulo.Size = New System.Drawing.Size(68, 17)
        Me.lblIDArticulo.TabIndex = 57
        Me.lblIDArticulo.Text = "Vino Desde"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(545, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(46, 17)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "- Hasta"
        '
        'lblIDVinoAnalisis
        '
        Me.lblIDVinoAnalisis.Location = New System.Drawing.Point(7, 24)
        Me.lblIDVinoAnalisis.Name = "lblIDVinoAnalisis"
        Me.lblIDVinoAnalisis.Size = New System.Drawing.Size(76, 17)
        Me.lblIDVinoAnalisis.TabIndex = 45
        Me.lblIDVinoAnalisis.Text = "Análisis Vino"
        '
        'lblIDAnalisis
        '
        Me.lblIDAnalisis.Location = New System.Drawing.Point(187, 24)
        Me.lblIDAnalisis.Name = "lblIDAnalisis"
        Me.lblIDAnalisis.Size = New System.Drawing.Size(47, 17)
        Me.lblIDAnalisis.TabIndex = 47
        Me.lblIDAnalisis.Text = "Análisis"
        '
        'lblFechaAnalisis
        '
        Me.lblFechaAnalisis.Location = New System.Drawing.Point(344, 24)
        Me.lblFechaAnalisis.Name = "lblFechaAnalisis"
        Me.lblFechaAnalisis.Size = New System.Drawing.Size(101, 17)
        Me.lblFechaAnalisis.TabIndex = 51
        Me.lblFechaAnalisis.Text = "F. Análisis Desde"
        '
        'lblIDNave
        '
        Me.lblIDNave.Location = New System.Drawing.Point(403, 72)
        Me.lblIDNave.Name = "lblIDNave"
        Me.lblIDNave.Size = New System.Drawing.Size(33, 17)
        Me.lblIDNave.TabIndex = 75
        Me.lblIDNave.Text = "Nave"
        '
        'lblIDBarrica
        '
        Me.lblIDBarrica.Location = New System.Drawing.Point(552, 72)
        Me.lblIDBarrica.Name = "lblIDBarrica"
        Me.lblIDBarrica.Size = New System.Drawing.Size(44, 17)
        Me.lblIDBarrica.TabIndex = 76
        Me.lblIDBarrica.Text = "Barrica"
        '
        'lblIDMadera
        '
        Me.lblIDMadera.Location = New System.Drawing.Point(732, 72)
        Me.lblIDMadera.Name = "lblIDMadera"
        Me.lblIDMadera.Size = New System.Drawing.Size(46, 17)
        Me.lblIDMadera.TabIndex = 77
        Me.lblIDMadera.Text = "Madera"
        '
        'lblIDTipo
        '
        Me.lblIDTipo.Location = New System.Drawing.Point(7, 96)
        Me.lblIDTipo.Name = "lblIDTipo"
        Me.lblIDTipo.Size = New System.Drawing.Size(28, 17)
        Me.lblIDTipo.TabIndex = 79
        Me.lblIDTipo.Text = "Tipo"
        '
        'lblIDFamilia
        '
        Me.lblIDFamilia.Location = New System.Drawing.Point(187, 96)
        Me.lblIDFamilia.Name = "lblIDFamilia"
        Me.lblIDFamilia.Size = New System.Drawing.Size(45, 17)
        Me.lblIDFamilia.TabIndex = 80
        Me.lblIDFamilia.Text = "Familia"
        '
        'lblIDSubfamilia
        '
        Me.lblIDSubfamilia.Location = New System.Drawing.Point(379, 96)
        Me.lblIDSubfamilia.Name = "lblIDSubfamilia"
        Me.lblIDSubfamilia.Size = New System.Drawing.Size(64, 17)
        Me.lblIDSubfamilia.TabIndex = 81
        Me.lblIDSubfamilia.Text = "Subfamilia"
        '
        'cbxUltimoAna
        '
        GridEXLayout3.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
            "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
            "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
            "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSty" & _
            "le</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predefin" & _
            "edStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><G" & _
            "roupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupR" & _
            "owFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedSt" & _
            "yle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatS" & _
            "tyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>Ro" & _
            "wFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedSt" & _
            "yle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveF" & _
            "ormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Select" & _
            "edInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorder" & _
            "Color>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</Button" & _
            "Appearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</Al" & _
            "lowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupB" & _
            "yBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cbxUltimoAna.DesignTimeLayout = GridEXLayout3
        Me.cbxUltimoAna.Location = New System.Drawing.Point(664, 96)
        Me.cbxUltimoAna.Name = "cbxUltimoAna"
        Me.cbxUltimoAna.SelectedIndex = -1
        Me.cbxUltimoAna.SelectedItem = Nothing
        Me.cbxUltimoAna.Size = New System.Drawing.Size(77, 21)
        Me.cbxUltimoAna.TabIndex = 29
        Me.cbxUltimoAna.Value = Nothing
        '
        'advIDSubfamilia
        '
        Me.TryDataBinding(Me.advIDSubfamilia, New System.Windows.Forms.Binding("Text", Me, "IDSubfamilia"))
        Me.advIDSubfamilia.EntityName = "Subfamilia"
        Me.advIDSubfamilia.Location = New System.Drawing.Point(452, 96)
        Me.advIDSubfamilia.Name = "advIDSubfamilia"
        Me.advIDSubfamilia.PrimaryDataFields = "IDSubfamilia"
        Me.advIDSubfamilia.Size = New System.Drawing.Size(88, 21)
        Me.advIDSubfamilia.TabIndex = 28
        '
        'advIDFamilia
        '
        Me.TryDataBinding(Me.advIDFamilia, New System.Windows.Forms.Binding("Text", Me, "IDFamilia"))
        Me.advIDFamilia.DisplayField = "IDFamilia"
        Me.advIDFamilia.EntityName = "Familia"
        Me.advIDFamilia.Location = New System.Drawing.Point(275, 96)
        Me.advIDFamilia.Name = "advIDFamilia"
        Me.advIDFamilia.PrimaryDataFields = "IDFamilia"
        Me.advIDFamilia.Size = New System.Drawing.Size(88, 21)
        Me.advIDFamilia.TabIndex = 21
        '
        'advIDTipo
        '
        Me.TryDataBinding(Me.advIDTipo, New System.Windows.Forms.Binding("Text", Me, "IDTipo"))
        Me.advIDTipo.DisplayField = "IDTipo"
        Me.advIDTipo.EntityName = "TipoArticulo"
        Me.advIDTipo.Location = New System.Drawing.Point(90, 96)
        Me.advIDTipo.Name = "advIDTipo"
        Me.advIDTipo.PrimaryDataFields = "IDTipo"
        Me.advIDTipo.Size = New System.Drawing.Size(88, 21)
        Me.advIDTipo.TabIndex = 20
        '
        'cbxTipoDep
        '
        GridEXLayout4.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable><RowWithErrorsF" & _
            "ormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedStyle></RowWithEr" & _
            "rorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle</PredefinedStyl" & _
            "e></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardCaptionFormatSty" & _
            "le</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormatStyle><Predefin" & _
            "edStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInfoFormatStyle><G" & _
            "roupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</PredefinedStyle></GroupR" & _
            "owFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyle</PredefinedSt" & _
            "yle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>PreviewRowFormatS" & _
            "tyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><PredefinedStyle>Ro" & _
            "wFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyle><PredefinedSt" & _
            "yle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><SelectedInactiveF" & _
            "ormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</PredefinedStyle></Select" & _
            "edInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderStyle><FlatBorder" & _
            "Color>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppearance>Flat</Button" & _
            "Appearance></ControlStyle><VisualStyle>Standard</VisualStyle><AllowEdit>False</Al" & _
            "lowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisible>False</GroupB" & _
            "yBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayoutData>"
        Me.cbxTipoDep.DesignTimeLayout = GridEXLayout4
        Me.cbxTipoDep.Location = New System.Drawing.Point(275, 72)
        Me.cbxTipoDep.Name = "cbxTipoDep"
        Me.cbxTipoDep.SelectedIndex = -1
        Me.cbxTipoDep.SelectedItem = Nothing
        Me.cbxTipoDep.Size = New System.Drawing.Size(88, 21)
        Me.cbxTipoDep.TabIndex = 19
        Me.cbxTipoDep.Value = Nothing
        '
        'advIDNave
        '
        Me.TryDataBinding(Me.advIDNave, New System.Windows.Forms.Binding("Text", Me, "IDNave"))
        Me.advIDNave.DisplayField = "IDNave"
        Me.advIDNave.EntityName = "BdgNave"
        Me.advIDNave.Location = New System.Drawing.Point(452, 72)
        Me.advIDNave.Name = "advIDNave"
        Me.advIDNave.PrimaryDataFields = "IDNave"
        Me.advIDNave.Size = New System.Drawing.Size(88, 21)
        Me.advIDNave.TabIndex = 26
        '
        'advIDDeposito
        '
        Me.TryDataBinding(Me.advIDDeposito, New System.Windows.Forms.Binding("Text", Me, "IDDeposito"))
        Me.advIDDeposito.EntityName = "BdgDeposito"
        Me.advIDDeposito.Location = New System.Drawing.Point(90, 72)
        Me.advIDDeposito.Name = "advIDDeposito"
        Me.advIDDeposito.PrimaryDataFields = "idDeposito"
        Me.advIDDeposito.SecondaryDataFields = "IdDeposito"
        Me.advIDDeposito.Size = New System.Drawing.Size(88, 21)
        Me.advIDDeposito.TabIndex = 18
        '
        'advIDEstadoVino
        '
        Me.TryDataBinding(Me.advIDEstadoVino, New System.Windows.Forms.Binding("Text", Me, "IDEstadoVino"))
        Me.advIDEstadoVino.EntityName = "bdgEstadoVino"
        Me.advIDEstadoVino.Location = New System.Drawing.Point(791, 48)
        Me.advIDEstadoVino.Name = "advIDEstadoVino"
        Me.advIDEstadoVino.PrimaryDataFields = "IDEstadoVino"
        Me.advIDEstadoVino.SecondaryDataFields = "IdEstadoVino"
        Me.advIDEstadoVino.Size = New System.Drawing.Size(86, 21)
        Me.advIDEstadoVino.TabIndex = 31
        '
        'advCodigoFoss
        '
        Me.TryDataBinding(Me.advCodigoFoss, New System.Windows.Forms.Binding("Text", Me, "CodigoFoss"))
        Me.advCodigoFoss.DisplayField = "CodigoFoss"
        Me.advCodigoFoss.EntityName = "bdgVinoAnalisis"
        Me.advCodigoFoss.Location = New System.Drawing.Point(791, 24)
        Me.advCodigoFoss.Name = "advCodigoFoss"
        Me.advCodigoFoss.PrimaryDataFields = "CodigoFoss"
        Me.advCodigoFoss.SecondaryDataFields = "CodigoFoss"
        Me.advCodigoFoss.Size = New System.Drawing.Size(86, 21)
        Me.advCodigoFoss.TabIndex = 30
        '
        'clbFechaVinoHasta
        '
        Me.TryDataBinding(Me.clbFechaVinoHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino"))
        Me.clbFechaVinoHasta.Location = New System.Drawing.Point(603, 48)
        Me.clbFechaVinoHasta.Name = "clbFechaVinoHasta"
        Me.clbFechaVinoHasta.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaVinoHasta.TabIndex = 25
        '
        'clbFechaVinoDesde
        '
        Me.TryDataBinding(Me.clbFechaVinoDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaVino"))
        Me.clbFechaVinoDesde.Location = New System.Drawing.Point(452, 48)
        Me.clbFechaVinoDesde.Name = "clbFechaVinoDesde"
        Me.clbFechaVinoDesde.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaVinoDesde.TabIndex = 24
        '
        'advIdArticuloHasta
        '
        Me.TryDataBinding(Me.advIdArticuloHasta, New System.Windows.Forms.Binding("Text", Me, "IDArticulo"))
        Me.advIdArticuloHasta.EntityName = "Articulo"
        Me.advIdArticuloHasta.Location = New System.Drawing.Point(243, 48)
        Me.advIdArticuloHasta.Name = "advIdArticuloHasta"
        Me.advIdArticuloHasta.PrimaryDataFields = "IDArticulo"
        Me.advIdArticuloHasta.SecondaryDataFields = "IDArticulo"
        Me.advIdArticuloHasta.Size = New System.Drawing.Size(88, 21)
        Me.advIdArticuloHasta.TabIndex = 17
        '
        'advIDArticulo
        '
        Me.TryDataBinding(Me.advIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IDArticulo"))
        Me.advIDArticulo.EntityName = "Articulo"
        Me.advIDArticulo.Location = New System.Drawing.Point(90, 48)
        Me.advIDArticulo.Name = "advIDArticulo"
        Me.advIDArticulo.PrimaryDataFields = "IDArticulo"
        Me.advIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.advIDArticulo.Size = New System.Drawing.Size(88, 21)
        Me.advIDArticulo.TabIndex = 16
        '
        'clbFechaAnalisishasta
        '
        Me.TryDataBinding(Me.clbFechaAnalisishasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAnalisis"))
        Me.clbFechaAnalisishasta.Location = New System.Drawing.Point(603, 24)
        Me.clbFechaAnalisishasta.Name = "clbFechaAnalisishasta"
        Me.clbFechaAnalisishasta.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaAnalisishasta.TabIndex = 23
        '
        'clbFechaAnalisis
        '
        Me.TryDataBinding(Me.clbFechaAnalisis, New System.Windows.Forms.Binding("BindableValue", Me, "FechaAnalisis"))
        Me.clbFechaAnalisis.Location = New System.Drawing.Point(452, 24)
        Me.clbFechaAnalisis.Name = "clbFechaAnalisis"
        Me.clbFechaAnalisis.Size = New System.Drawing.Size(88, 21)
        Me.clbFechaAnalisis.TabIndex = 22
        '
        'advIDVinoAnalisis
        '
        Me.TryDataBinding(Me.advIDVinoAnalisis, New System.Windows.Forms.Binding("Text", Me, "IDVinoAnalisis"))
        Me.advIDVinoAnalisis.DisplayField = "NVinoAnalisis"
        Me.advIDVinoAnalisis.EntityName = "BdgVinoAnalisis"
        Me.advIDVinoAnalisis.Location = New System.Drawing.Point(90, 24)
        Me.advIDVinoAnalisis.Name = "advIDVinoAnalisis"
        Me.advIDVinoAnalisis.PrimaryDataFields = "IDVinoAnalisis"
        Me.advIDVinoAnalisis.Size = New System.Drawing.Size(88, 21)
        Me.advIDVinoAnalisis.TabIndex = 14
        '
        'txtLote
        '
        Me.txtLote.Location = New System.Drawing.Point(791, 96)
        Me.txtLote.Name = "txtLote"
        Me.txtLote.Size = New System.Drawing.Size(88, 21)
        Me.txtLote.TabIndex = 33
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(755, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 17)
        Me.Label6.TabIndex = 84
        Me.Label6.Text = "Lote"
        '
        'cbxAnalisis2
        '
        GridEXLayout5.LayoutString = "<GridEXLayoutData><RootTable><Columns Collection=""true""><Column0 ID=""IdAnalisi" & _
            "s""><Caption>Análisis</Caption><DataMember>IdAnalisis</DataMember><Key>IdAnalisis" & _
            "</Key><Position>0</Position></Column0><Column1 ID=""DescAnalisis""><Caption>Desc" & _
            ". Análisis</Caption><DataMember>DescAnalisis</DataMember><Key>DescAnalisis</Key>" & _
            "<Position>1</Position></Column1></Columns><GroupCondition ID="""" /></RootTable><" & _
            "RowWithErrorsFormatStyle><PredefinedStyle>RowWithErrorsFormatStyle</PredefinedSty" & _
            "le></RowWithErrorsFormatStyle><LinkFormatStyle><PredefinedStyle>LinkFormatStyle<" & _
            "/PredefinedStyle></LinkFormatStyle><CardCaptionFormatStyle><PredefinedStyle>CardC" & _
            "aptionFormatStyle</PredefinedStyle></CardCaptionFormatStyle><GroupByBoxInfoFormat" & _
            "Style><PredefinedStyle>GroupByBoxInfoFormatStyle</PredefinedStyle></GroupByBoxInf" & _
            "oFormatStyle><GroupRowFormatStyle><PredefinedStyle>GroupRowFormatStyle</Predefine" & _
            "dStyle></GroupRowFormatStyle><HeaderFormatStyle><PredefinedStyle>HeaderFormatStyl" & _
            "e</PredefinedStyle></HeaderFormatStyle><PreviewRowFormatStyle><PredefinedStyle>Pr" & _
            "eviewRowFormatStyle</PredefinedStyle></PreviewRowFormatStyle><RowFormatStyle><Pre" & _
            "definedStyle>RowFormatStyle</PredefinedStyle></RowFormatStyle><SelectedFormatStyl" & _
            "e><PredefinedStyle>SelectedFormatStyle</PredefinedStyle></SelectedFormatStyle><Se" & _
            "lectedInactiveFormatStyle><PredefinedStyle>SelectedInactiveFormatStyle</Predefine" & _
            "dStyle></SelectedInactiveFormatStyle><WatermarkImage /><BorderStyle>Flat</BorderS" & _
            "tyle><FlatBorderColor>125, 159, 190</FlatBorderColor><ControlStyle><ButtonAppeara" & _
            "nce>Flat</ButtonAppearance></ControlStyle><VisualStyle>Standard</VisualStyle><All" & _
            "owEdit>False</AllowEdit><ExpandableGroups>False</ExpandableGroups><GroupByBoxVisi" & _
            "ble>False</GroupByBoxVisible><HideSelection>Highlight</HideSelection></GridEXLayo" & _
            "utData>"
        Me.cbxAnalisis2.DesignTimeLayout = GridEXLayout5
        Me.cbxAnalisis2.Location = New System.Drawing.Point(243, 24)
        Me.cbxAnalisis2.Name = "cbxAnalisis2"
        Me.cbxAnalisis2.SelectedIndex = -1
        Me.cbxAnalisis2.SelectedItem = Nothing
        Me.cbxAnalisis2.Size = New System.Drawing.Size(88, 21)
        Me.cbxAnalisis2.TabIndex = 15
        Me.cbxAnalisis2.Value = Nothing
        '
        'BdgCIAnalisiVinoDetallada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(896, 486)
        Me.Name = "BdgCIAnalisiVinoDetallada"
        Me.Text = ""
        Me.CIMntoGridPanel.ResumeLayout(False)
        Me.FilterPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmPanel.ResumeLayout(False)

    End Sub

End Class
