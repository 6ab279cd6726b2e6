<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BdgCIDeclarado
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto


    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'Descartar invalidaciones de Dispose mientras el Diseñador componentes no libera ni limpia todo

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Public WithEvents advIDCartillista As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblIDCartillista As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxMaxB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblMaxB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxMaxT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblMaxT As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxDeclaradoB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDeclaradoB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxDeclaradoT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDeclaradoT As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents pnlTotales As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblVendimia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxVendimia As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LbTipoCartillista As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbTipoCartillista As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lbKgTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lbKgTotalHl As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxHlTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDeclaradoTHl As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxDeclaradoTHl As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDeclaradoBHl As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxDeclaradoBHl As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lbKgTotalQm As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxQmTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDeclaradoTQm As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxDeclaradoTQm As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDeclaradoBQm As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxDeclaradoBQm As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents FraTotales As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblTotalSuperficieHaT As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalSuperficieHaT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblRendimientoB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxRendimientoB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblRendimientoT As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxRendimientoT As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotalSuperficieHaB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents nbxTotalSuperficieHaB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents nbxKgTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim Grid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cbxVendimia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbTipoCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCIDeclarado))
        Me.advIDCartillista = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDCartillista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.advIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblIDProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxMaxB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblMaxB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxMaxT = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblMaxT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxDeclaradoB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDeclaradoB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxDeclaradoT = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDeclaradoT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.pnlTotales = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraTotales = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lbKgTotalHl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxHlTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDeclaradoTHl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxDeclaradoTHl = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDeclaradoBHl = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxDeclaradoBHl = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lbKgTotalQm = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxQmTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxKgTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDeclaradoTQm = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lbKgTotal = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxDeclaradoTQm = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.nbxDeclaradoBQm = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblDeclaradoBQm = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblVendimia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.cbxVendimia = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.CmbTipoCartillista = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LbTipoCartillista = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblTotalSuperficieHaT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxTotalSuperficieHaT = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblRendimientoT = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxRendimientoT = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblRendimientoB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxRendimientoB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.lblTotalSuperficieHaB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.nbxTotalSuperficieHaB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        Me.pnlTotales.suspendlayout()
        Me.FraTotales.SuspendLayout()
        CType(Me.cbxVendimia, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.LbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.CmbTipoCartillista)
        Me.FilterPanel.Controls.Add(Me.cbxVendimia)
        Me.FilterPanel.Controls.Add(Me.lblVendimia)
        Me.FilterPanel.Controls.Add(Me.lblIDCartillista)
        Me.FilterPanel.Controls.Add(Me.lblIDProveedor)
        Me.FilterPanel.Controls.Add(Me.advIDCartillista)
        Me.FilterPanel.Controls.Add(Me.advIDProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 390)
        Me.FilterPanel.Size = New System.Drawing.Size(868, 53)
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Controls.Add(Me.pnlTotales)
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(868, 390)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.pnlTotales, 0)
        Me.CIMntoGridPanel.Controls.SetChildIndex(Me.Grid, 0)
        '
        'Grid
        '
        Grid_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = Grid_DesignTimeLayout
        Me.Grid.EntityName = "BdgCartillistaVendimia"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.Grid.KeyField = "IDCartillista"
        Me.Grid.Size = New System.Drawing.Size(868, 265)
        Me.Grid.UpdateMode = CType(1, Janus.Windows.GridEX.UpdateMode)
        Me.Grid.ViewName = "frmBdgCIDeclarado"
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
        Me.MainPanel.Size = New System.Drawing.Size(868, 443)
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(868, 443)
        '
        'advIDCartillista
        '
        Me.advIDCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.advIDCartillista.EntityName = "BdgCartillista"
        Me.advIDCartillista.Location = New System.Drawing.Point(289, 20)
        Me.advIDCartillista.Name = "advIDCartillista"
        Me.advIDCartillista.PrimaryDataFields = "IDCartillista"
        Me.advIDCartillista.SecondaryDataFields = "IDCartillista"
        Me.advIDCartillista.Size = New System.Drawing.Size(112, 23)
        Me.advIDCartillista.TabIndex = 1
        Me.advIDCartillista.ViewName = "tbBdgCartillista"
        '
        'lblIDCartillista
        '
        Me.lblIDCartillista.Location = New System.Drawing.Point(228, 24)
        Me.lblIDCartillista.Name = "lblIDCartillista"
        Me.lblIDCartillista.Size = New System.Drawing.Size(61, 13)
        Me.lblIDCartillista.TabIndex = 5
        Me.lblIDCartillista.Text = "Cartillista"
        '
        'advIDProveedor
        '
        Me.advIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.advIDProveedor.EntityName = "Proveedor"
        Me.advIDProveedor.Location = New System.Drawing.Point(499, 20)
        Me.advIDProveedor.Name = "advIDProveedor"
        Me.advIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.advIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.advIDProveedor.Size = New System.Drawing.Size(120, 23)
        Me.advIDProveedor.TabIndex = 2
        Me.advIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'lblIDProveedor
        '
        Me.lblIDProveedor.Location = New System.Drawing.Point(420, 24)
        Me.lblIDProveedor.Name = "lblIDProveedor"
        Me.lblIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblIDProveedor.TabIndex = 7
        Me.lblIDProveedor.Text = "Proveedor"
        '
        'nbxMaxB
        '
        Me.nbxMaxB.DisabledBackColor = System.Drawing.Color.White
        Me.nbxMaxB.Enabled = False
        Me.nbxMaxB.Location = New System.Drawing.Point(333, 45)
        Me.nbxMaxB.Name = "nbxMaxB"
        Me.nbxMaxB.Size = New System.Drawing.Size(67, 21)
        Me.nbxMaxB.TabIndex = 8
        '
        'lblMaxB
        '
        Me.lblMaxB.Location = New System.Drawing.Point(285, 49)
        Me.lblMaxB.Name = "lblMaxB"
        Me.lblMaxB.Size = New System.Drawing.Size(46, 13)
        Me.lblMaxB.TabIndex = 9
        Me.lblMaxB.Text = "Max. B"
        '
        'nbxMaxT
        '
        Me.nbxMaxT.DisabledBackColor = System.Drawing.Color.White
        Me.nbxMaxT.Enabled = False
        Me.nbxMaxT.Location = New System.Drawing.Point(333, 21)
        Me.nbxMaxT.Name = "nbxMaxT"
        Me.nbxMaxT.Size = New System.Drawing.Size(67, 21)
        Me.nbxMaxT.TabIndex = 7
        '
        'lblMaxT
        '
        Me.lblMaxT.Location = New System.Drawing.Point(285, 25)
        Me.lblMaxT.Name = "lblMaxT"
        Me.lblMaxT.Size = New System.Drawing.Size(45, 13)
        Me.lblMaxT.TabIndex = 10
        Me.lblMaxT.Text = "Max. T"
        '
        'nbxDeclaradoB
        '
        Me.nbxDeclaradoB.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDeclaradoB.Enabled = False
        Me.nbxDeclaradoB.Location = New System.Drawing.Point(486, 45)
        Me.nbxDeclaradoB.Name = "nbxDeclaradoB"
        Me.nbxDeclaradoB.Size = New System.Drawing.Size(67, 21)
        Me.nbxDeclaradoB.TabIndex = 6
        '
        'lblDeclaradoB
        '
        Me.lblDeclaradoB.Location = New System.Drawing.Point(406, 49)
        Me.lblDeclaradoB.Name = "lblDeclaradoB"
        Me.lblDeclaradoB.Size = New System.Drawing.Size(80, 13)
        Me.lblDeclaradoB.TabIndex = 11
        Me.lblDeclaradoB.Text = "Declr. B (Kg)"
        '
        'nbxDeclaradoT
        '
        Me.nbxDeclaradoT.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDeclaradoT.Enabled = False
        Me.nbxDeclaradoT.Location = New System.Drawing.Point(486, 21)
        Me.nbxDeclaradoT.Name = "nbxDeclaradoT"
        Me.nbxDeclaradoT.Size = New System.Drawing.Size(67, 21)
        Me.nbxDeclaradoT.TabIndex = 5
        '
        'lblDeclaradoT
        '
        Me.lblDeclaradoT.Location = New System.Drawing.Point(406, 25)
        Me.lblDeclaradoT.Name = "lblDeclaradoT"
        Me.lblDeclaradoT.Size = New System.Drawing.Size(79, 13)
        Me.lblDeclaradoT.TabIndex = 12
        Me.lblDeclaradoT.Text = "Declr. T (Kg)"
        '
        'pnlTotales
        '
        Me.pnlTotales.Controls.Add(Me.FraTotales)
        Me.pnlTotales.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlTotales.Location = New System.Drawing.Point(0, 265)
        Me.pnlTotales.Name = "pnlTotales"
        Me.pnlTotales.Size = New System.Drawing.Size(868, 125)
        Me.pnlTotales.TabIndex = 1
        '
        'FraTotales
        '
        Me.FraTotales.Controls.Add(Me.lblTotalSuperficieHaB)
        Me.FraTotales.Controls.Add(Me.nbxTotalSuperficieHaB)
        Me.FraTotales.Controls.Add(Me.lblRendimientoB)
        Me.FraTotales.Controls.Add(Me.nbxRendimientoB)
        Me.FraTotales.Controls.Add(Me.lblRendimientoT)
        Me.FraTotales.Controls.Add(Me.nbxRendimientoT)
        Me.FraTotales.Controls.Add(Me.lblTotalSuperficieHaT)
        Me.FraTotales.Controls.Add(Me.nbxTotalSuperficieHaT)
        Me.FraTotales.Controls.Add(Me.lblMaxT)
        Me.FraTotales.Controls.Add(Me.lbKgTotalHl)
        Me.FraTotales.Controls.Add(Me.nbxMaxB)
        Me.FraTotales.Controls.Add(Me.nbxHlTotal)
        Me.FraTotales.Controls.Add(Me.lblMaxB)
        Me.FraTotales.Controls.Add(Me.lblDeclaradoTHl)
        Me.FraTotales.Controls.Add(Me.nbxMaxT)
        Me.FraTotales.Controls.Add(Me.nbxDeclaradoTHl)
        Me.FraTotales.Controls.Add(Me.nbxDeclaradoB)
        Me.FraTotales.Controls.Add(Me.lblDeclaradoBHl)
        Me.FraTotales.Controls.Add(Me.lblDeclaradoB)
        Me.FraTotales.Controls.Add(Me.nbxDeclaradoBHl)
        Me.FraTotales.Controls.Add(Me.nbxDeclaradoT)
        Me.FraTotales.Controls.Add(Me.lbKgTotalQm)
        Me.FraTotales.Controls.Add(Me.lblDeclaradoT)
        Me.FraTotales.Controls.Add(Me.nbxQmTotal)
        Me.FraTotales.Controls.Add(Me.nbxKgTotal)
        Me.FraTotales.Controls.Add(Me.lblDeclaradoTQm)
        Me.FraTotales.Controls.Add(Me.lbKgTotal)
        Me.FraTotales.Controls.Add(Me.nbxDeclaradoTQm)
        Me.FraTotales.Controls.Add(Me.nbxDeclaradoBQm)
        Me.FraTotales.Controls.Add(Me.lblDeclaradoBQm)
        Me.FraTotales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraTotales.Location = New System.Drawing.Point(0, 0)
        Me.FraTotales.Name = "FraTotales"
        Me.FraTotales.Size = New System.Drawing.Size(868, 125)
        Me.FraTotales.TabIndex = 27
        Me.FraTotales.TabStop = False
        Me.FraTotales.Text = "Totales"
        '
        'lbKgTotalHl
        '
        Me.lbKgTotalHl.Location = New System.Drawing.Point(715, 74)
        Me.lbKgTotalHl.Name = "lbKgTotalHl"
        Me.lbKgTotalHl.Size = New System.Drawing.Size(62, 13)
        Me.lbKgTotalHl.TabIndex = 26
        Me.lbKgTotalHl.Text = "Hl Totales"
        '
        'nbxHlTotal
        '
        Me.nbxHlTotal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxHlTotal.Enabled = False
        Me.nbxHlTotal.Location = New System.Drawing.Point(795, 70)
        Me.nbxHlTotal.Name = "nbxHlTotal"
        Me.nbxHlTotal.Size = New System.Drawing.Size(67, 21)
        Me.nbxHlTotal.TabIndex = 25
        '
        'lblDeclaradoTHl
        '
        Me.lblDeclaradoTHl.Location = New System.Drawing.Point(715, 25)
        Me.lblDeclaradoTHl.Name = "lblDeclaradoTHl"
        Me.lblDeclaradoTHl.Size = New System.Drawing.Size(75, 13)
        Me.lblDeclaradoTHl.TabIndex = 24
        Me.lblDeclaradoTHl.Text = "Declr. T (Hl)"
        '
        'nbxDeclaradoTHl
        '
        Me.nbxDeclaradoTHl.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDeclaradoTHl.Enabled = False
        Me.nbxDeclaradoTHl.Location = New System.Drawing.Point(795, 21)
        Me.nbxDeclaradoTHl.Name = "nbxDeclaradoTHl"
        Me.nbxDeclaradoTHl.Size = New System.Drawing.Size(67, 21)
        Me.nbxDeclaradoTHl.TabIndex = 21
        '
        'lblDeclaradoBHl
        '
        Me.lblDeclaradoBHl.Location = New System.Drawing.Point(715, 49)
        Me.lblDeclaradoBHl.Name = "lblDeclaradoBHl"
        Me.lblDeclaradoBHl.Size = New System.Drawing.Size(76, 13)
        Me.lblDeclaradoBHl.TabIndex = 23
        Me.lblDeclaradoBHl.Text = "Declr. B (Hl)"
        '
        'nbxDeclaradoBHl
        '
        Me.nbxDeclaradoBHl.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDeclaradoBHl.Enabled = False
        Me.nbxDeclaradoBHl.Location = New System.Drawing.Point(795, 45)
        Me.nbxDeclaradoBHl.Name = "nbxDeclaradoBHl"
        Me.nbxDeclaradoBHl.Size = New System.Drawing.Size(67, 21)
        Me.nbxDeclaradoBHl.TabIndex = 22
        '
        'lbKgTotalQm
        '
        Me.lbKgTotalQm.Location = New System.Drawing.Point(558, 74)
        Me.lbKgTotalQm.Name = "lbKgTotalQm"
        Me.lbKgTotalQm.Size = New System.Drawing.Size(71, 13)
        Me.lbKgTotalQm.TabIndex = 20
        Me.lbKgTotalQm.Text = "Qm Totales"
        '
        'nbxQmTotal
        '
        Me.nbxQmTotal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxQmTotal.Enabled = False
        Me.nbxQmTotal.Location = New System.Drawing.Point(642, 70)
        Me.nbxQmTotal.Name = "nbxQmTotal"
        Me.nbxQmTotal.Size = New System.Drawing.Size(67, 21)
        Me.nbxQmTotal.TabIndex = 19
        '
        'nbxKgTotal
        '
        Me.nbxKgTotal.DisabledBackColor = System.Drawing.Color.White
        Me.nbxKgTotal.Enabled = False
        Me.nbxKgTotal.Location = New System.Drawing.Point(486, 70)
        Me.nbxKgTotal.Name = "nbxKgTotal"
        Me.nbxKgTotal.Size = New System.Drawing.Size(67, 21)
        Me.nbxKgTotal.TabIndex = 13
        '
        'lblDeclaradoTQm
        '
        Me.lblDeclaradoTQm.Location = New System.Drawing.Point(558, 25)
        Me.lblDeclaradoTQm.Name = "lblDeclaradoTQm"
        Me.lblDeclaradoTQm.Size = New System.Drawing.Size(84, 13)
        Me.lblDeclaradoTQm.TabIndex = 18
        Me.lblDeclaradoTQm.Text = "Declr. T (Qm)"
        '
        'lbKgTotal
        '
        Me.lbKgTotal.Location = New System.Drawing.Point(406, 74)
        Me.lbKgTotal.Name = "lbKgTotal"
        Me.lbKgTotal.Size = New System.Drawing.Size(66, 13)
        Me.lbKgTotal.TabIndex = 14
        Me.lbKgTotal.Text = "Kg Totales"
        '
        'nbxDeclaradoTQm
        '
        Me.nbxDeclaradoTQm.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDeclaradoTQm.Enabled = False
        Me.nbxDeclaradoTQm.Location = New System.Drawing.Point(642, 21)
        Me.nbxDeclaradoTQm.Name = "nbxDeclaradoTQm"
        Me.nbxDeclaradoTQm.Size = New System.Drawing.Size(67, 21)
        Me.nbxDeclaradoTQm.TabIndex = 15
        '
        'nbxDeclaradoBQm
        '
        Me.nbxDeclaradoBQm.DisabledBackColor = System.Drawing.Color.White
        Me.nbxDeclaradoBQm.Enabled = False
        Me.nbxDeclaradoBQm.Location = New System.Drawing.Point(642, 45)
        Me.nbxDeclaradoBQm.Name = "nbxDeclaradoBQm"
        Me.nbxDeclaradoBQm.Size = New System.Drawing.Size(67, 21)
        Me.nbxDeclaradoBQm.TabIndex = 16
        '
        'lblDeclaradoBQm
        '
        Me.lblDeclaradoBQm.Location = New System.Drawing.Point(558, 49)
        Me.lblDeclaradoBQm.Name = "lblDeclaradoBQm"
        Me.lblDeclaradoBQm.Size = New System.Drawing.Size(85, 13)
        Me.lblDeclaradoBQm.TabIndex = 17
        Me.lblDeclaradoBQm.Text = "Declr. B (Qm)"
        '
        'lblVendimia
        '
        Me.lblVendimia.Location = New System.Drawing.Point(9, 24)
        Me.lblVendimia.Name = "lblVendimia"
        Me.lblVendimia.Size = New System.Drawing.Size(59, 13)
        Me.lblVendimia.TabIndex = 8
        Me.lblVendimia.Text = "Vendimia"
        '
        'cbxVendimia
        '
        cbxVendimia_DesignTimeLayout.LayoutString = resources.GetString("cbxVendimia_DesignTimeLayout.LayoutString")
        Me.cbxVendimia.DesignTimeLayout = cbxVendimia_DesignTimeLayout
        Me.cbxVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.cbxVendimia.DisplayMember = "Vendimia"
        Me.cbxVendimia.Location = New System.Drawing.Point(100, 20)
        Me.cbxVendimia.Name = "cbxVendimia"
        Me.cbxVendimia.SecondaryDataFields = "Vendimia"
        Me.cbxVendimia.SelectedIndex = -1
        Me.cbxVendimia.SelectedItem = Nothing
        Me.cbxVendimia.Size = New System.Drawing.Size(112, 21)
        Me.cbxVendimia.TabIndex = 0
        Me.cbxVendimia.ValueMember = "Vendimia"
        Me.cbxVendimia.ViewName = "tbBdgVendimia"
        '
        'CmbTipoCartillista
        '
        CmbTipoCartillista_DesignTimeLayout.LayoutString = resources.GetString("CmbTipoCartillista_DesignTimeLayout.LayoutString")
        Me.CmbTipoCartillista.DesignTimeLayout = CmbTipoCartillista_DesignTimeLayout
        Me.CmbTipoCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.CmbTipoCartillista.Location = New System.Drawing.Point(740, 20)
        Me.CmbTipoCartillista.Name = "CmbTipoCartillista"
        Me.CmbTipoCartillista.SelectedIndex = -1
        Me.CmbTipoCartillista.SelectedItem = Nothing
        Me.CmbTipoCartillista.Size = New System.Drawing.Size(120, 21)
        Me.CmbTipoCartillista.TabIndex = 3
        '
        'LbTipoCartillista
        '
        Me.LbTipoCartillista.Location = New System.Drawing.Point(638, 24)
        Me.LbTipoCartillista.Name = "LbTipoCartillista"
        Me.LbTipoCartillista.Size = New System.Drawing.Size(89, 13)
        Me.LbTipoCartillista.TabIndex = 11
        Me.LbTipoCartillista.Text = "Tipo Cartillista"
        '
        'lblTotalSuperficieHaT
        '
        Me.lblTotalSuperficieHaT.Location = New System.Drawing.Point(15, 25)
        Me.lblTotalSuperficieHaT.Name = "lblTotalSuperficieHaT"
        Me.lblTotalSuperficieHaT.Size = New System.Drawing.Size(88, 13)
        Me.lblTotalSuperficieHaT.TabIndex = 28
        Me.lblTotalSuperficieHaT.Text = "Superf. T (Ha)"
        '
        'nbxTotalSuperficieHaT
        '
        Me.nbxTotalSuperficieHaT.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalSuperficieHaT.Enabled = False
        Me.nbxTotalSuperficieHaT.Location = New System.Drawing.Point(145, 21)
        Me.nbxTotalSuperficieHaT.Name = "nbxTotalSuperficieHaT"
        Me.nbxTotalSuperficieHaT.Size = New System.Drawing.Size(109, 21)
        Me.nbxTotalSuperficieHaT.TabIndex = 27
        '
        'lblRendimientoT
        '
        Me.lblRendimientoT.Location = New System.Drawing.Point(15, 74)
        Me.lblRendimientoT.Name = "lblRendimientoT"
        Me.lblRendimientoT.Size = New System.Drawing.Size(48, 13)
        Me.lblRendimientoT.TabIndex = 30
        Me.lblRendimientoT.Text = "Rdto. T"
        '
        'nbxRendimientoT
        '
        Me.nbxRendimientoT.DisabledBackColor = System.Drawing.Color.White
        Me.nbxRendimientoT.Enabled = False
        Me.nbxRendimientoT.Location = New System.Drawing.Point(145, 70)
        Me.nbxRendimientoT.Name = "nbxRendimientoT"
        Me.nbxRendimientoT.Size = New System.Drawing.Size(109, 21)
        Me.nbxRendimientoT.TabIndex = 29
        '
        'lblRendimientoB
        '
        Me.lblRendimientoB.Location = New System.Drawing.Point(15, 98)
        Me.lblRendimientoB.Name = "lblRendimientoB"
        Me.lblRendimientoB.Size = New System.Drawing.Size(49, 13)
        Me.lblRendimientoB.TabIndex = 32
        Me.lblRendimientoB.Text = "Rdto. B"
        '
        'nbxRendimientoB
        '
        Me.nbxRendimientoB.DisabledBackColor = System.Drawing.Color.White
        Me.nbxRendimientoB.Enabled = False
        Me.nbxRendimientoB.Location = New System.Drawing.Point(145, 94)
        Me.nbxRendimientoB.Name = "nbxRendimientoB"
        Me.nbxRendimientoB.Size = New System.Drawing.Size(109, 21)
        Me.nbxRendimientoB.TabIndex = 31
        '
        'lblTotalSuperficieHaB
        '
        Me.lblTotalSuperficieHaB.Location = New System.Drawing.Point(15, 49)
        Me.lblTotalSuperficieHaB.Name = "lblTotalSuperficieHaB"
        Me.lblTotalSuperficieHaB.Size = New System.Drawing.Size(89, 13)
        Me.lblTotalSuperficieHaB.TabIndex = 34
        Me.lblTotalSuperficieHaB.Text = "Superf. B (Ha)"
        '
        'nbxTotalSuperficieHaB
        '
        Me.nbxTotalSuperficieHaB.DisabledBackColor = System.Drawing.Color.White
        Me.nbxTotalSuperficieHaB.Enabled = False
        Me.nbxTotalSuperficieHaB.Location = New System.Drawing.Point(145, 45)
        Me.nbxTotalSuperficieHaB.Name = "nbxTotalSuperficieHaB"
        Me.nbxTotalSuperficieHaB.Size = New System.Drawing.Size(109, 21)
        Me.nbxTotalSuperficieHaB.TabIndex = 33
        '
        'BdgCIDeclarado
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(876, 531)
        Me.EntityName = "BdgCartillistaVendimia"
        Me.KeyField = "IDCartillista"
        Me.Name = "BdgCIDeclarado"
        Me.ViewName = "frmBdgCIDeclarado"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        Me.pnlTotales.ResumeLayout(False)
        Me.FraTotales.ResumeLayout(False)
        Me.FraTotales.PerformLayout()
        CType(Me.cbxVendimia, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbTipoCartillista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
