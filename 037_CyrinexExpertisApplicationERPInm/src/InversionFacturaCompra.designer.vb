Public Class InversionFacturaCompra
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

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    Public WithEvents lblcFwiIDContador As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents LblImporteMenor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFactMayor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaFactMayor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFactMenor As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaFactMenor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDFactura As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblIDFactura As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblImporteMayor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbInmovilizado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblInmovilizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblIDProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblIDProveedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents RdAgruparNo As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents RdAgruparPyCG As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents RdAgruparCG As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents PnlExtra As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblIDContador As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDContador As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents NtbImporteMenor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbImporteMayor As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbTotalImporteA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbTotalImporteB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblTotalImporteA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTotalImporteB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FrmProcesos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblAgrupProveedor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents PnlAgruparPorProv As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FrmInfo As Cyrinex.Expertis.Engine.UI.Frame
    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridEX_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim CmbInmovilizado_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InversionFacturaCompra))
        Me.LblImporteMenor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaFactMayor = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaFactMayor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ClbFechaFactMenor = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaFactMenor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDFactura = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDFactura = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblImporteMayor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.CmbInmovilizado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.LblInmovilizado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ULblIDProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.LblIDProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.RdAgruparNo = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.RdAgruparPyCG = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.RdAgruparCG = New Cyrinex.Expertis.Engine.UI.RadioButton()
        Me.PnlExtra = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FrmInfo = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.LblTotalImporteA = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblTotalImporteB = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbTotalImporteA = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbTotalImporteB = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FrmProcesos = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.PnlAgruparPorProv = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.LblAgrupProveedor = New Cyrinex.Expertis.Engine.UI.Label()
        Me.AdvIDContador = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.LblIDContador = New Cyrinex.Expertis.Engine.UI.Label()
        Me.NtbImporteMenor = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.NtbImporteMayor = New Cyrinex.Expertis.Engine.UI.NumericTextBox()
        Me.FilterPanel.SuspendLayout()
        Me.CIMntoGridPanel.suspendlayout()
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.MainPanelCIMntoContainer.SuspendLayout()
        CType(Me.CmbInmovilizado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlExtra.suspendlayout()
        Me.FrmInfo.SuspendLayout()
        Me.FrmProcesos.SuspendLayout()
        Me.PnlAgruparPorProv.suspendlayout()
        Me.SuspendLayout()
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.NtbImporteMenor)
        Me.FilterPanel.Controls.Add(Me.NtbImporteMayor)
        Me.FilterPanel.Controls.Add(Me.LblImporteMenor)
        Me.FilterPanel.Controls.Add(Me.LblFechaFactMayor)
        Me.FilterPanel.Controls.Add(Me.LblFechaFactMenor)
        Me.FilterPanel.Controls.Add(Me.LblIDFactura)
        Me.FilterPanel.Controls.Add(Me.LblImporteMayor)
        Me.FilterPanel.Controls.Add(Me.LblInmovilizado)
        Me.FilterPanel.Controls.Add(Me.LblIDProveedor)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFactMayor)
        Me.FilterPanel.Controls.Add(Me.ClbFechaFactMenor)
        Me.FilterPanel.Controls.Add(Me.AdvIDFactura)
        Me.FilterPanel.Controls.Add(Me.CmbInmovilizado)
        Me.FilterPanel.Controls.Add(Me.ULblIDProveedor)
        Me.FilterPanel.Controls.Add(Me.AdvIDProveedor)
        Me.FilterPanel.Location = New System.Drawing.Point(0, 317)
        Me.FilterPanel.Size = New System.Drawing.Size(883, 104)
        Me.FilterPanel.TabIndex = 7
        '
        'CIMntoGridPanel
        '
        Me.CIMntoGridPanel.Size = New System.Drawing.Size(883, 229)
        '
        'Grid
        '
        GridEX_DesignTimeLayout.LayoutString = resources.GetString("Grid_DesignTimeLayout.LayoutString")
        Me.Grid.DesignTimeLayout = GridEX_DesignTimeLayout
        Me.Grid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.Grid.EntityName = "FacturaCompraLinea"
        Me.Grid.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Grid.KeyField = "IDLineaFactura"
        Me.Grid.Size = New System.Drawing.Size(883, 229)
        Me.Grid.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.Grid.UseCheck = True
        Me.Grid.ViewName = "vfrmInversionFacturaCompra"
        '
        'CheckAll
        '
        Me.CheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.CheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'UncheckAll
        '
        Me.UncheckAll.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.UncheckAll.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ShowAllCheckedItems
        '
        Me.ShowAllCheckedItems.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.True
        '
        'ClearFilter
        '
        Me.ClearFilter.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Export
        '
        Me.Export.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Toolbar
        '
        Me.Toolbar.Size = New System.Drawing.Size(320, 28)
        '
        'Menubar
        '
        Me.Menubar.Location = New System.Drawing.Point(0, 28)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PnlExtra)
        Me.MainPanel.Size = New System.Drawing.Size(883, 421)
        Me.MainPanel.Controls.SetChildIndex(Me.FilterPanel, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.PnlExtra, 0)
        Me.MainPanel.Controls.SetChildIndex(Me.CIMntoGridPanel, 0)
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'MainPanelCIMntoContainer
        '
        Me.MainPanelCIMntoContainer.Size = New System.Drawing.Size(883, 421)
        '
        'LblImporteMenor
        '
        Me.LblImporteMenor.Location = New System.Drawing.Point(8, 72)
        Me.LblImporteMenor.Name = "LblImporteMenor"
        Me.LblImporteMenor.Size = New System.Drawing.Size(66, 13)
        Me.LblImporteMenor.TabIndex = 14
        Me.LblImporteMenor.Tag = "IdRec=5208;"
        Me.LblImporteMenor.Text = "Importe <"
        Me.LblImporteMenor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactMayor
        '
        Me.ClbFechaFactMayor.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFactMayor.Location = New System.Drawing.Point(272, 48)
        Me.ClbFechaFactMayor.Name = "ClbFechaFactMayor"
        Me.ClbFechaFactMayor.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaFactMayor.TabIndex = 11
        '
        'LblFechaFactMayor
        '
        Me.LblFechaFactMayor.Location = New System.Drawing.Point(200, 48)
        Me.LblFechaFactMayor.Name = "LblFechaFactMayor"
        Me.LblFechaFactMayor.Size = New System.Drawing.Size(62, 13)
        Me.LblFechaFactMayor.TabIndex = 15
        Me.LblFechaFactMayor.Tag = "IdRec=4727;"
        Me.LblFechaFactMayor.Text = "Fecha >="
        Me.LblFechaFactMayor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaFactMenor
        '
        Me.ClbFechaFactMenor.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFactMenor.Location = New System.Drawing.Point(272, 72)
        Me.ClbFechaFactMenor.Name = "ClbFechaFactMenor"
        Me.ClbFechaFactMenor.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaFactMenor.TabIndex = 12
        '
        'LblFechaFactMenor
        '
        Me.LblFechaFactMenor.Location = New System.Drawing.Point(200, 72)
        Me.LblFechaFactMenor.Name = "LblFechaFactMenor"
        Me.LblFechaFactMenor.Size = New System.Drawing.Size(62, 13)
        Me.LblFechaFactMenor.TabIndex = 16
        Me.LblFechaFactMenor.Tag = "IdRec=4726;"
        Me.LblFechaFactMenor.Text = "Fecha <="
        Me.LblFechaFactMenor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDFactura
        '
        Me.AdvIDFactura.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDFactura.DisplayField = "NFactura"
        Me.AdvIDFactura.EntityName = "FacturaCompraCabecera"
        Me.AdvIDFactura.Location = New System.Drawing.Point(480, 72)
        Me.AdvIDFactura.Name = "AdvIDFactura"
        Me.AdvIDFactura.PrimaryDataFields = "IDFactura"
        Me.AdvIDFactura.SecondaryDataFields = "IDFactura"
        Me.AdvIDFactura.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDFactura.TabIndex = 14
        Me.AdvIDFactura.ViewName = "tbFacturaCompraCabecera"
        '
        'LblIDFactura
        '
        Me.LblIDFactura.Location = New System.Drawing.Point(392, 72)
        Me.LblIDFactura.Name = "LblIDFactura"
        Me.LblIDFactura.Size = New System.Drawing.Size(82, 13)
        Me.LblIDFactura.TabIndex = 17
        Me.LblIDFactura.Tag = "IdRec=4763;"
        Me.LblIDFactura.Text = "Núm. Factura"
        Me.LblIDFactura.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblImporteMayor
        '
        Me.LblImporteMayor.Location = New System.Drawing.Point(8, 48)
        Me.LblImporteMayor.Name = "LblImporteMayor"
        Me.LblImporteMayor.Size = New System.Drawing.Size(66, 13)
        Me.LblImporteMayor.TabIndex = 19
        Me.LblImporteMayor.Tag = "IdRec=5205;"
        Me.LblImporteMayor.Text = "Importe >"
        Me.LblImporteMayor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbInmovilizado
        '
        Me.CmbInmovilizado.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        CmbInmovilizado_DesignTimeLayout.LayoutString = resources.GetString("CmbInmovilizado_DesignTimeLayout.LayoutString")
        Me.CmbInmovilizado.DesignTimeLayout = CmbInmovilizado_DesignTimeLayout
        Me.CmbInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.CmbInmovilizado.DisplayMember = "Text"
        Me.CmbInmovilizado.Location = New System.Drawing.Point(480, 48)
        Me.CmbInmovilizado.Name = "CmbInmovilizado"
        Me.CmbInmovilizado.SelectedIndex = -1
        Me.CmbInmovilizado.SelectedItem = Nothing
        Me.CmbInmovilizado.Size = New System.Drawing.Size(104, 21)
        Me.CmbInmovilizado.TabIndex = 13
        Me.CmbInmovilizado.ValueMember = "Value"
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(392, 48)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblInmovilizado.TabIndex = 20
        Me.LblInmovilizado.Tag = "IdRec=5056;"
        Me.LblInmovilizado.Text = "Inmovilizado"
        Me.LblInmovilizado.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDProveedor
        '
        Me.AdvIDProveedor.ASSelectedFields = New Cyrinex.Expertis.Engine.UI.ASSelectedFields(New Cyrinex.Expertis.Engine.UI.ASSelectedField() {New Cyrinex.Expertis.Engine.UI.ASSelectedField("DescProveedor", Me.ULblIDProveedor)})
        Me.AdvIDProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDProveedor.EntityName = "Proveedor"
        Me.AdvIDProveedor.Location = New System.Drawing.Point(80, 24)
        Me.AdvIDProveedor.Name = "AdvIDProveedor"
        Me.AdvIDProveedor.PrimaryDataFields = "IDProveedor"
        Me.AdvIDProveedor.SecondaryDataFields = "IDProveedor"
        Me.AdvIDProveedor.Size = New System.Drawing.Size(104, 23)
        Me.AdvIDProveedor.TabIndex = 8
        Me.AdvIDProveedor.ViewName = "tbMaestroProveedor"
        '
        'ULblIDProveedor
        '
        Me.ULblIDProveedor.Location = New System.Drawing.Point(592, 72)
        Me.ULblIDProveedor.Name = "ULblIDProveedor"
        Me.ULblIDProveedor.Size = New System.Drawing.Size(160, 21)
        Me.ULblIDProveedor.TabIndex = 22
        Me.ULblIDProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ULblIDProveedor.UseMnemonic = False
        '
        'LblIDProveedor
        '
        Me.LblIDProveedor.Location = New System.Drawing.Point(8, 24)
        Me.LblIDProveedor.Name = "LblIDProveedor"
        Me.LblIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.LblIDProveedor.TabIndex = 21
        Me.LblIDProveedor.Tag = "IdRec=4352;"
        Me.LblIDProveedor.Text = "Proveedor"
        Me.LblIDProveedor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RdAgruparNo
        '
        Me.RdAgruparNo.Checked = True
        Me.RdAgruparNo.Location = New System.Drawing.Point(8, 8)
        Me.RdAgruparNo.Name = "RdAgruparNo"
        Me.RdAgruparNo.Size = New System.Drawing.Size(85, 19)
        Me.RdAgruparNo.TabIndex = 2
        Me.RdAgruparNo.TabStop = True
        Me.RdAgruparNo.Text = "No Agrupar"
        '
        'RdAgruparPyCG
        '
        Me.RdAgruparPyCG.Location = New System.Drawing.Point(103, 8)
        Me.RdAgruparPyCG.Name = "RdAgruparPyCG"
        Me.RdAgruparPyCG.Size = New System.Drawing.Size(205, 21)
        Me.RdAgruparPyCG.TabIndex = 3
        Me.RdAgruparPyCG.Text = "Por Proveedor y Centro Gestión"
        '
        'RdAgruparCG
        '
        Me.RdAgruparCG.Location = New System.Drawing.Point(317, 8)
        Me.RdAgruparCG.Name = "RdAgruparCG"
        Me.RdAgruparCG.Size = New System.Drawing.Size(150, 21)
        Me.RdAgruparCG.TabIndex = 3
        Me.RdAgruparCG.Text = "Por Centro de Gestión"
        '
        'PnlExtra
        '
        Me.PnlExtra.Controls.Add(Me.FrmInfo)
        Me.PnlExtra.Controls.Add(Me.FrmProcesos)
        Me.PnlExtra.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlExtra.Location = New System.Drawing.Point(0, 229)
        Me.PnlExtra.Name = "PnlExtra"
        Me.PnlExtra.Size = New System.Drawing.Size(883, 88)
        Me.PnlExtra.TabIndex = 28
        '
        'FrmInfo
        '
        Me.FrmInfo.Controls.Add(Me.LblTotalImporteA)
        Me.FrmInfo.Controls.Add(Me.LblTotalImporteB)
        Me.FrmInfo.Controls.Add(Me.NtbTotalImporteA)
        Me.FrmInfo.Controls.Add(Me.NtbTotalImporteB)
        Me.FrmInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmInfo.Location = New System.Drawing.Point(578, 0)
        Me.FrmInfo.Name = "FrmInfo"
        Me.FrmInfo.Size = New System.Drawing.Size(305, 88)
        Me.FrmInfo.TabIndex = 4
        Me.FrmInfo.TabStop = False
        Me.FrmInfo.Text = "Información"
        '
        'LblTotalImporteA
        '
        Me.LblTotalImporteA.Location = New System.Drawing.Point(8, 24)
        Me.LblTotalImporteA.Name = "LblTotalImporteA"
        Me.LblTotalImporteA.Size = New System.Drawing.Size(144, 13)
        Me.LblTotalImporteA.TabIndex = 14
        Me.LblTotalImporteA.Tag = "IdRec=5204;"
        Me.LblTotalImporteA.Text = "Importe Total Moneda A"
        '
        'LblTotalImporteB
        '
        Me.LblTotalImporteB.Location = New System.Drawing.Point(8, 56)
        Me.LblTotalImporteB.Name = "LblTotalImporteB"
        Me.LblTotalImporteB.Size = New System.Drawing.Size(144, 13)
        Me.LblTotalImporteB.TabIndex = 15
        Me.LblTotalImporteB.Tag = "IdRec=5203;"
        Me.LblTotalImporteB.Text = "Importe Total Moneda B"
        '
        'NtbTotalImporteA
        '
        Me.NtbTotalImporteA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalImporteA.Enabled = False
        Me.NtbTotalImporteA.Location = New System.Drawing.Point(160, 24)
        Me.NtbTotalImporteA.Name = "NtbTotalImporteA"
        Me.NtbTotalImporteA.Size = New System.Drawing.Size(130, 21)
        Me.NtbTotalImporteA.TabIndex = 5
        '
        'NtbTotalImporteB
        '
        Me.NtbTotalImporteB.DisabledBackColor = System.Drawing.Color.White
        Me.NtbTotalImporteB.Enabled = False
        Me.NtbTotalImporteB.Location = New System.Drawing.Point(160, 56)
        Me.NtbTotalImporteB.Name = "NtbTotalImporteB"
        Me.NtbTotalImporteB.Size = New System.Drawing.Size(130, 21)
        Me.NtbTotalImporteB.TabIndex = 6
        '
        'FrmProcesos
        '
        Me.FrmProcesos.Controls.Add(Me.PnlAgruparPorProv)
        Me.FrmProcesos.Controls.Add(Me.LblAgrupProveedor)
        Me.FrmProcesos.Controls.Add(Me.AdvIDContador)
        Me.FrmProcesos.Controls.Add(Me.LblIDContador)
        Me.FrmProcesos.Dock = System.Windows.Forms.DockStyle.Left
        Me.FrmProcesos.Location = New System.Drawing.Point(0, 0)
        Me.FrmProcesos.Name = "FrmProcesos"
        Me.FrmProcesos.Size = New System.Drawing.Size(578, 88)
        Me.FrmProcesos.TabIndex = 0
        Me.FrmProcesos.TabStop = False
        Me.FrmProcesos.Text = "Proceso"
        '
        'PnlAgruparPorProv
        '
        Me.PnlAgruparPorProv.Controls.Add(Me.RdAgruparNo)
        Me.PnlAgruparPorProv.Controls.Add(Me.RdAgruparPyCG)
        Me.PnlAgruparPorProv.Controls.Add(Me.RdAgruparCG)
        Me.PnlAgruparPorProv.Location = New System.Drawing.Point(95, 48)
        Me.PnlAgruparPorProv.Name = "PnlAgruparPorProv"
        Me.PnlAgruparPorProv.Size = New System.Drawing.Size(471, 32)
        Me.PnlAgruparPorProv.TabIndex = 13
        '
        'LblAgrupProveedor
        '
        Me.LblAgrupProveedor.Location = New System.Drawing.Point(8, 56)
        Me.LblAgrupProveedor.Name = "LblAgrupProveedor"
        Me.LblAgrupProveedor.Size = New System.Drawing.Size(81, 13)
        Me.LblAgrupProveedor.TabIndex = 12
        Me.LblAgrupProveedor.Text = "Agrupar por:"
        '
        'AdvIDContador
        '
        Me.AdvIDContador.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDContador.EntityName = "EntidadContador"
        Me.AdvIDContador.Location = New System.Drawing.Point(160, 24)
        Me.AdvIDContador.Name = "AdvIDContador"
        Me.AdvIDContador.PrimaryDataFields = "IDContador"
        Me.AdvIDContador.SecondaryDataFields = "IDContador"
        Me.AdvIDContador.Size = New System.Drawing.Size(128, 23)
        Me.AdvIDContador.TabIndex = 1
        Me.AdvIDContador.ViewName = "tbEntidadContador"
        '
        'LblIDContador
        '
        Me.LblIDContador.Location = New System.Drawing.Point(8, 24)
        Me.LblIDContador.Name = "LblIDContador"
        Me.LblIDContador.Size = New System.Drawing.Size(123, 13)
        Me.LblIDContador.TabIndex = 11
        Me.LblIDContador.Text = "Contador Elementos"
        '
        'NtbImporteMenor
        '
        Me.NtbImporteMenor.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteMenor.Location = New System.Drawing.Point(80, 72)
        Me.NtbImporteMenor.Name = "NtbImporteMenor"
        Me.NtbImporteMenor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ValueIsNull
        Me.NtbImporteMenor.Size = New System.Drawing.Size(104, 21)
        Me.NtbImporteMenor.TabIndex = 10
        '
        'NtbImporteMayor
        '
        Me.NtbImporteMayor.DisabledBackColor = System.Drawing.Color.White
        Me.NtbImporteMayor.Location = New System.Drawing.Point(80, 48)
        Me.NtbImporteMayor.Name = "NtbImporteMayor"
        Me.NtbImporteMayor.NullBehavior = Janus.Windows.GridEX.NumericEditNullBehavior.ValueIsNull
        Me.NtbImporteMayor.Size = New System.Drawing.Size(104, 21)
        Me.NtbImporteMayor.TabIndex = 9
        '
        'InversionFacturaCompra
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(891, 509)
        Me.EntityName = "FacturaCompraLinea"
        Me.KeyField = "IDLineaFactura"
        Me.Name = "InversionFacturaCompra"
        Me.UseCheck = True
        Me.ViewName = "vfrmInversionFacturaCompra"
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.CIMntoGridPanel.ResumeLayout(False)
        CType(Me.Grid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Toolbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Menubar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanelCIMntoContainer.ResumeLayout(False)
        CType(Me.CmbInmovilizado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlExtra.resumelayout(False)
        Me.FrmInfo.ResumeLayout(False)
        Me.FrmInfo.PerformLayout()
        Me.FrmProcesos.ResumeLayout(False)
        Me.FrmProcesos.PerformLayout()
        Me.PnlAgruparPorProv.resumelayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
