Partial Class MntoTarifa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Public WithEvents lblfwiIdTarifa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Filtrar1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ExecuteQuery As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ClearFilter2 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ClearFilter1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents UiTabPage1 As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents Tab1 As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents fwiIdMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiIdMoneda As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiIdMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiIdTarifa As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents fwiDescTarifa As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiMaxPrior As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiIdEstado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiIdEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiIdEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblfwiFechaDesde As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblfwiFechaHasta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIndefinido As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FraVigencia As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents PicCabecera As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PicArticulos As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PicCriterios As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblFwiIdTipo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIdTipo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblFwiIdSubFamilia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIdSubFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiIDFamilia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIDFamilia As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiDescArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiDescArticulo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblFwiIdArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FwiIdArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents jngTArticuloLinea As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiPVP As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents ChkLimitarResul As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkActivo As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents jngTArticulo As Cyrinex.Expertis.Engine.UI.Grid

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim jngTArticulo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngTArticulo_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoTarifa))
        Dim FwiIdTipo_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jngTArticuloLinea_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Me.FraVigencia = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.lblfwiFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.lblfwiFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.FwiIndefinido = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.fwiPVP = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblfwiIdMoneda = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiIdMoneda = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiIdMoneda = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblfwiIdTarifa = New Cyrinex.Expertis.Engine.UI.Label()
        Me.fwiIdTarifa = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.fwiDescTarifa = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.fwiMaxPrior = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblfwiIdEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.lblcfwiIdEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel()
        Me.fwiIdEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.ExecuteQuery = New Janus.Windows.UI.CommandBars.UICommand("ExecuteQuery")
        Me.Filtrar1 = New Janus.Windows.UI.CommandBars.UICommand("ExecuteQuery")
        Me.ClearFilter2 = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.ClearFilter1 = New Janus.Windows.UI.CommandBars.UICommand("ClearFilter")
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
        Me.PicArticulos = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.jngTArticulo = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.PicCriterios = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.FraCriterios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ChkActivo = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkLimitarResul = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.lblFwiIdTipo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIdTipo = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblFwiIdSubFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIdSubFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiIDFamilia = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIDFamilia = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.lblFwiDescArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblFwiIdArticulo = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FwiIdArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch()
        Me.jngTArticuloLinea = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.FraVigencia.SuspendLayout()
        Me.PicCabecera.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.UiTabPage1.SuspendLayout()
        Me.PicArticulos.SuspendLayout()
        CType(Me.jngTArticulo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PicCriterios.SuspendLayout()
        Me.FraCriterios.SuspendLayout()
        CType(Me.FwiIdTipo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.jngTArticuloLinea, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Filtrar1, Me.ClearFilter1})
        Me.ToolBar.Size = New System.Drawing.Size(792, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.ExecuteQuery, Me.ClearFilter2})
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.Tab1)
        Me.MainPanel.Controls.Add(Me.FraVigencia)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(784, 468)
        '
        'FraVigencia
        '
        Me.FraVigencia.Controls.Add(Me.lblfwiFechaDesde)
        Me.FraVigencia.Controls.Add(Me.fwiFechaDesde)
        Me.FraVigencia.Controls.Add(Me.lblfwiFechaHasta)
        Me.FraVigencia.Controls.Add(Me.fwiFechaHasta)
        Me.FraVigencia.Controls.Add(Me.FwiIndefinido)
        Me.FraVigencia.Location = New System.Drawing.Point(592, 1)
        Me.FraVigencia.Name = "FraVigencia"
        Me.FraVigencia.Size = New System.Drawing.Size(192, 100)
        Me.FraVigencia.TabIndex = 1
        Me.FraVigencia.TabStop = False
        Me.FraVigencia.Text = "Vigencia"
        '
        'lblfwiFechaDesde
        '
        Me.lblfwiFechaDesde.Location = New System.Drawing.Point(7, 24)
        Me.lblfwiFechaDesde.Name = "lblfwiFechaDesde"
        Me.lblfwiFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.lblfwiFechaDesde.TabIndex = 0
        Me.lblfwiFechaDesde.Text = "Fecha Desde"
        '
        'fwiFechaDesde
        '
        Me.TryDataBinding(Me.fwiFechaDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaDesde", True))
        Me.fwiFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaDesde.Location = New System.Drawing.Point(90, 21)
        Me.fwiFechaDesde.Name = "fwiFechaDesde"
        Me.fwiFechaDesde.Size = New System.Drawing.Size(97, 21)
        Me.fwiFechaDesde.TabIndex = 1
        '
        'lblfwiFechaHasta
        '
        Me.lblfwiFechaHasta.Location = New System.Drawing.Point(7, 50)
        Me.lblfwiFechaHasta.Name = "lblfwiFechaHasta"
        Me.lblfwiFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.lblfwiFechaHasta.TabIndex = 2
        Me.lblfwiFechaHasta.Text = "Fecha Hasta"
        '
        'fwiFechaHasta
        '
        Me.TryDataBinding(Me.fwiFechaHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaHasta", True))
        Me.fwiFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.fwiFechaHasta.Location = New System.Drawing.Point(90, 47)
        Me.fwiFechaHasta.Name = "fwiFechaHasta"
        Me.fwiFechaHasta.Size = New System.Drawing.Size(97, 21)
        Me.fwiFechaHasta.TabIndex = 3
        '
        'FwiIndefinido
        '
        Me.FwiIndefinido.Location = New System.Drawing.Point(9, 77)
        Me.FwiIndefinido.Name = "FwiIndefinido"
        Me.FwiIndefinido.Size = New System.Drawing.Size(94, 16)
        Me.FwiIndefinido.TabIndex = 4
        Me.FwiIndefinido.Text = "Indefinido"
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.fwiPVP)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdMoneda)
        Me.PicCabecera.Controls.Add(Me.lblcfwiIdMoneda)
        Me.PicCabecera.Controls.Add(Me.fwiIdMoneda)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdTarifa)
        Me.PicCabecera.Controls.Add(Me.fwiIdTarifa)
        Me.PicCabecera.Controls.Add(Me.fwiDescTarifa)
        Me.PicCabecera.Controls.Add(Me.fwiMaxPrior)
        Me.PicCabecera.Controls.Add(Me.lblfwiIdEstado)
        Me.PicCabecera.Controls.Add(Me.lblcfwiIdEstado)
        Me.PicCabecera.Controls.Add(Me.fwiIdEstado)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(784, 104)
        Me.PicCabecera.TabIndex = 0
        '
        'fwiPVP
        '
        Me.TryDataBinding(Me.fwiPVP, New System.Windows.Forms.Binding("BindableValue", Me, "TarifaPVP", True))
        Me.fwiPVP.Location = New System.Drawing.Point(483, 84)
        Me.fwiPVP.Name = "fwiPVP"
        Me.fwiPVP.Size = New System.Drawing.Size(99, 16)
        Me.fwiPVP.TabIndex = 10
        Me.fwiPVP.Text = "Tarifa PVP"
        '
        'lblfwiIdMoneda
        '
        Me.lblfwiIdMoneda.Location = New System.Drawing.Point(5, 32)
        Me.lblfwiIdMoneda.Name = "lblfwiIdMoneda"
        Me.lblfwiIdMoneda.Size = New System.Drawing.Size(51, 13)
        Me.lblfwiIdMoneda.TabIndex = 3
        Me.lblfwiIdMoneda.Text = "Moneda"
        '
        'lblcfwiIdMoneda
        '
        Me.TryDataBinding(Me.lblcfwiIdMoneda, New System.Windows.Forms.Binding("Text", Me.fwiIdMoneda, "DescMoneda", True))
        Me.lblcfwiIdMoneda.Location = New System.Drawing.Point(174, 31)
        Me.lblcfwiIdMoneda.Name = "lblcfwiIdMoneda"
        Me.lblcfwiIdMoneda.Size = New System.Drawing.Size(409, 23)
        Me.lblcfwiIdMoneda.TabIndex = 5
        Me.lblcfwiIdMoneda.UseMnemonic = False
        '
        'fwiIdMoneda
        '
        Me.TryDataBinding(Me.fwiIdMoneda, New System.Windows.Forms.Binding("Text", Me, "IDMoneda", True))
        Me.fwiIdMoneda.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdMoneda.EntityName = "Moneda"
        Me.fwiIdMoneda.Location = New System.Drawing.Point(64, 31)
        Me.fwiIdMoneda.Name = "fwiIdMoneda"
        Me.fwiIdMoneda.PrimaryDataFields = "IDMoneda"
        Me.fwiIdMoneda.SecondaryDataFields = "IDMoneda"
        Me.fwiIdMoneda.Size = New System.Drawing.Size(107, 23)
        Me.fwiIdMoneda.TabIndex = 4
        '
        'lblfwiIdTarifa
        '
        Me.lblfwiIdTarifa.Location = New System.Drawing.Point(5, 6)
        Me.lblfwiIdTarifa.Name = "lblfwiIdTarifa"
        Me.lblfwiIdTarifa.Size = New System.Drawing.Size(39, 13)
        Me.lblfwiIdTarifa.TabIndex = 0
        Me.lblfwiIdTarifa.Text = "Tarifa"
        '
        'fwiIdTarifa
        '
        Me.TryDataBinding(Me.fwiIdTarifa, New System.Windows.Forms.Binding("Text", Me, "IDTarifa", True))
        Me.fwiIdTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdTarifa.Location = New System.Drawing.Point(64, 5)
        Me.fwiIdTarifa.Name = "fwiIdTarifa"
        Me.fwiIdTarifa.Size = New System.Drawing.Size(107, 23)
        Me.fwiIdTarifa.TabIndex = 1
        '
        'fwiDescTarifa
        '
        Me.TryDataBinding(Me.fwiDescTarifa, New System.Windows.Forms.Binding("Text", Me, "DescTarifa", True))
        Me.fwiDescTarifa.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDescTarifa.Location = New System.Drawing.Point(174, 5)
        Me.fwiDescTarifa.Name = "fwiDescTarifa"
        Me.fwiDescTarifa.Size = New System.Drawing.Size(409, 21)
        Me.fwiDescTarifa.TabIndex = 2
        '
        'fwiMaxPrior
        '
        Me.TryDataBinding(Me.fwiMaxPrior, New System.Windows.Forms.Binding("BindableValue", Me, "MaxPrioridad", True))
        Me.fwiMaxPrior.Location = New System.Drawing.Point(8, 84)
        Me.fwiMaxPrior.Name = "fwiMaxPrior"
        Me.fwiMaxPrior.Size = New System.Drawing.Size(150, 16)
        Me.fwiMaxPrior.TabIndex = 9
        Me.fwiMaxPrior.Text = "Máxima Prioridad"
        '
        'lblfwiIdEstado
        '
        Me.lblfwiIdEstado.Location = New System.Drawing.Point(5, 59)
        Me.lblfwiIdEstado.Name = "lblfwiIdEstado"
        Me.lblfwiIdEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblfwiIdEstado.TabIndex = 6
        Me.lblfwiIdEstado.Text = "Estado"
        '
        'lblcfwiIdEstado
        '
        Me.TryDataBinding(Me.lblcfwiIdEstado, New System.Windows.Forms.Binding("Text", Me.fwiIdEstado, "DescEstado", True))
        Me.lblcfwiIdEstado.Location = New System.Drawing.Point(174, 57)
        Me.lblcfwiIdEstado.Name = "lblcfwiIdEstado"
        Me.lblcfwiIdEstado.Size = New System.Drawing.Size(409, 23)
        Me.lblcfwiIdEstado.TabIndex = 8
        Me.lblcfwiIdEstado.UseMnemonic = False
        '
        'fwiIdEstado
        '
        Me.TryDataBinding(Me.fwiIdEstado, New System.Windows.Forms.Binding("Text", Me, "IDEstado", True))
        Me.fwiIdEstado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIdEstado.EntityName = "TarifaEstado"
        Me.fwiIdEstado.Location = New System.Drawing.Point(64, 57)
        Me.fwiIdEstado.Name = "fwiIdEstado"
        Me.fwiIdEstado.PrimaryDataFields = "IDEstado"
        Me.fwiIdEstado.SecondaryDataFields = "IDEstado"
        Me.fwiIdEstado.Size = New System.Drawing.Size(107, 23)
        Me.fwiIdEstado.TabIndex = 7
        '
        'ExecuteQuery
        '
        Me.ExecuteQuery.Key = "ExecuteQuery"
        Me.ExecuteQuery.Name = "ExecuteQuery"
        Me.ExecuteQuery.Text = "Ejecutar consulta"
        '
        'Filtrar1
        '
        Me.Filtrar1.Key = "ExecuteQuery"
        Me.Filtrar1.Name = "Filtrar1"
        '
        'ClearFilter2
        '
        Me.ClearFilter2.Key = "ClearFilter"
        Me.ClearFilter2.Name = "ClearFilter2"
        Me.ClearFilter2.Text = "ClearFilter"
        '
        'ClearFilter1
        '
        Me.ClearFilter1.Key = "ClearFilter"
        Me.ClearFilter1.Name = "ClearFilter1"
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 104)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(784, 364)
        Me.Tab1.TabIndex = 2
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1})
        Me.Tab1.UseThemes = True
        '
        'UiTabPage1
        '
        Me.UiTabPage1.Controls.Add(Me.PicArticulos)
        Me.UiTabPage1.Key = "Tarifas"
        Me.UiTabPage1.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage1.Name = "UiTabPage1"
        Me.UiTabPage1.Size = New System.Drawing.Size(782, 342)
        Me.UiTabPage1.TabStop = True
        Me.UiTabPage1.Text = "Tarifas Artículo"
        '
        'PicArticulos
        '
        Me.PicArticulos.Controls.Add(Me.jngTArticulo)
        Me.PicArticulos.Controls.Add(Me.PicCriterios)
        Me.PicArticulos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PicArticulos.Location = New System.Drawing.Point(0, 0)
        Me.PicArticulos.Name = "PicArticulos"
        Me.PicArticulos.Size = New System.Drawing.Size(782, 342)
        Me.PicArticulos.TabIndex = 13
        '
        'jngTArticulo
        '
        Me.jngTArticulo.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTipoIva", "IDTipoIva"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("UdValoracion", "UdValoracion")}))})
        jngTArticulo_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jngTArticulo_DesignTimeLayout_Reference_0.Instance"), Object)
        jngTArticulo_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jngTArticulo_DesignTimeLayout_Reference_0})
        jngTArticulo_DesignTimeLayout.LayoutString = resources.GetString("jngTArticulo_DesignTimeLayout.LayoutString")
        Me.jngTArticulo.DesignTimeLayout = jngTArticulo_DesignTimeLayout
        Me.jngTArticulo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jngTArticulo.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngTArticulo.EntityName = "TarifaArticulo"
        Me.jngTArticulo.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngTArticulo.FrozenColumns = 2
        Me.jngTArticulo.Location = New System.Drawing.Point(0, 0)
        Me.jngTArticulo.Name = "jngTArticulo"
        Me.jngTArticulo.PrimaryDataFields = "IDTarifa"
        Me.jngTArticulo.SecondaryDataFields = "IDTarifa"
        Me.jngTArticulo.Size = New System.Drawing.Size(782, 134)
        Me.jngTArticulo.TabIndex = 0
        Me.jngTArticulo.UpdateOrder = -1
        Me.jngTArticulo.ViewName = "VFrmMntoTarifaTarifaArticulos"
        '
        'PicCriterios
        '
        Me.PicCriterios.Controls.Add(Me.FraCriterios)
        Me.PicCriterios.Controls.Add(Me.jngTArticuloLinea)
        Me.PicCriterios.Controls.Add(Me.Label1)
        Me.PicCriterios.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PicCriterios.Location = New System.Drawing.Point(0, 134)
        Me.PicCriterios.Name = "PicCriterios"
        Me.PicCriterios.Size = New System.Drawing.Size(782, 208)
        Me.PicCriterios.TabIndex = 1
        '
        'FraCriterios
        '
        Me.FraCriterios.Controls.Add(Me.ChkActivo)
        Me.FraCriterios.Controls.Add(Me.ChkLimitarResul)
        Me.FraCriterios.Controls.Add(Me.lblFwiIdTipo)
        Me.FraCriterios.Controls.Add(Me.FwiIdTipo)
        Me.FraCriterios.Controls.Add(Me.lblFwiIdSubFamilia)
        Me.FraCriterios.Controls.Add(Me.FwiIdSubFamilia)
        Me.FraCriterios.Controls.Add(Me.lblFwiIDFamilia)
        Me.FraCriterios.Controls.Add(Me.FwiIDFamilia)
        Me.FraCriterios.Controls.Add(Me.lblFwiDescArticulo)
        Me.FraCriterios.Controls.Add(Me.FwiDescArticulo)
        Me.FraCriterios.Controls.Add(Me.lblFwiIdArticulo)
        Me.FraCriterios.Controls.Add(Me.FwiIdArticulo)
        Me.FraCriterios.Location = New System.Drawing.Point(486, 6)
        Me.FraCriterios.Name = "FraCriterios"
        Me.FraCriterios.Size = New System.Drawing.Size(306, 195)
        Me.FraCriterios.TabIndex = 2
        Me.FraCriterios.TabStop = False
        Me.FraCriterios.Text = "Criterios de Filtrado"
        '
        'ChkActivo
        '
        Me.ChkActivo.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkActivo.Checked = True
        Me.ChkActivo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkActivo.Location = New System.Drawing.Point(14, 166)
        Me.ChkActivo.Name = "ChkActivo"
        Me.ChkActivo.Size = New System.Drawing.Size(104, 23)
        Me.ChkActivo.TabIndex = 11
        Me.ChkActivo.Text = "Activo"
        '
        'ChkLimitarResul
        '
        Me.ChkLimitarResul.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkLimitarResul.Location = New System.Drawing.Point(9, 20)
        Me.ChkLimitarResul.Name = "ChkLimitarResul"
        Me.ChkLimitarResul.Size = New System.Drawing.Size(179, 16)
        Me.ChkLimitarResul.TabIndex = 0
        Me.ChkLimitarResul.Text = "Limitar Resultado Selección"
        '
        'lblFwiIdTipo
        '
        Me.lblFwiIdTipo.Location = New System.Drawing.Point(11, 94)
        Me.lblFwiIdTipo.Name = "lblFwiIdTipo"
        Me.lblFwiIdTipo.Size = New System.Drawing.Size(31, 13)
        Me.lblFwiIdTipo.TabIndex = 5
        Me.lblFwiIdTipo.Text = "Tipo"
        '
        'FwiIdTipo
        '
        FwiIdTipo_DesignTimeLayout.LayoutString = resources.GetString("FwiIdTipo_DesignTimeLayout.LayoutString")
        Me.FwiIdTipo.DesignTimeLayout = FwiIdTipo_DesignTimeLayout
        Me.FwiIdTipo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdTipo.DisplayMember = "DescTipo"
        Me.FwiIdTipo.Location = New System.Drawing.Point(105, 94)
        Me.FwiIdTipo.Name = "FwiIdTipo"
        Me.FwiIdTipo.SecondaryDataFields = "IDTipo"
        Me.FwiIdTipo.SelectedIndex = -1
        Me.FwiIdTipo.SelectedItem = Nothing
        Me.FwiIdTipo.Size = New System.Drawing.Size(184, 21)
        Me.FwiIdTipo.TabIndex = 6
        Me.FwiIdTipo.ValueMember = "IDTipo"
        Me.FwiIdTipo.ViewName = "tbMaestroTipoArticulo"
        '
        'lblFwiIdSubFamilia
        '
        Me.lblFwiIdSubFamilia.Location = New System.Drawing.Point(11, 141)
        Me.lblFwiIdSubFamilia.Name = "lblFwiIdSubFamilia"
        Me.lblFwiIdSubFamilia.Size = New System.Drawing.Size(68, 13)
        Me.lblFwiIdSubFamilia.TabIndex = 9
        Me.lblFwiIdSubFamilia.Text = "SubFamilia"
        '
        'FwiIdSubFamilia
        '
        Me.FwiIdSubFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdSubFamilia.EntityName = "SubFamilia"
        Me.FwiIdSubFamilia.Location = New System.Drawing.Point(105, 140)
        Me.FwiIdSubFamilia.Name = "FwiIdSubFamilia"
        Me.FwiIdSubFamilia.SecondaryDataFields = "IDSubFamilia"
        Me.FwiIdSubFamilia.Size = New System.Drawing.Size(184, 23)
        Me.FwiIdSubFamilia.TabIndex = 10
        '
        'lblFwiIDFamilia
        '
        Me.lblFwiIDFamilia.Location = New System.Drawing.Point(11, 117)
        Me.lblFwiIDFamilia.Name = "lblFwiIDFamilia"
        Me.lblFwiIDFamilia.Size = New System.Drawing.Size(46, 13)
        Me.lblFwiIDFamilia.TabIndex = 7
        Me.lblFwiIDFamilia.Text = "Familia"
        '
        'FwiIDFamilia
        '
        Me.FwiIDFamilia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDFamilia.EntityName = "Familia"
        Me.FwiIDFamilia.Location = New System.Drawing.Point(105, 117)
        Me.FwiIDFamilia.Name = "FwiIDFamilia"
        Me.FwiIDFamilia.SecondaryDataFields = "IDFamilia"
        Me.FwiIDFamilia.Size = New System.Drawing.Size(184, 23)
        Me.FwiIDFamilia.TabIndex = 8
        '
        'lblFwiDescArticulo
        '
        Me.lblFwiDescArticulo.Location = New System.Drawing.Point(11, 73)
        Me.lblFwiDescArticulo.Name = "lblFwiDescArticulo"
        Me.lblFwiDescArticulo.Size = New System.Drawing.Size(86, 13)
        Me.lblFwiDescArticulo.TabIndex = 3
        Me.lblFwiDescArticulo.Text = "Desc. Artículo"
        '
        'FwiDescArticulo
        '
        Me.FwiDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiDescArticulo.Location = New System.Drawing.Point(105, 71)
        Me.FwiDescArticulo.Name = "FwiDescArticulo"
        Me.FwiDescArticulo.Size = New System.Drawing.Size(184, 21)
        Me.FwiDescArticulo.TabIndex = 4
        '
        'lblFwiIdArticulo
        '
        Me.lblFwiIdArticulo.Location = New System.Drawing.Point(11, 49)
        Me.lblFwiIdArticulo.Name = "lblFwiIdArticulo"
        Me.lblFwiIdArticulo.Size = New System.Drawing.Size(50, 13)
        Me.lblFwiIdArticulo.TabIndex = 1
        Me.lblFwiIdArticulo.Text = "Artículo"
        '
        'FwiIdArticulo
        '
        Me.FwiIdArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdArticulo.EntityName = "Articulo"
        Me.FwiIdArticulo.Location = New System.Drawing.Point(105, 46)
        Me.FwiIdArticulo.Name = "FwiIdArticulo"
        Me.FwiIdArticulo.SecondaryDataFields = "IDArticulo"
        Me.FwiIdArticulo.Size = New System.Drawing.Size(184, 23)
        Me.FwiIdArticulo.TabIndex = 2
        Me.FwiIdArticulo.ViewName = "tbMaestroArticulo"
        '
        'jngTArticuloLinea
        '
        jngTArticuloLinea_DesignTimeLayout.LayoutString = resources.GetString("jngTArticuloLinea_DesignTimeLayout.LayoutString")
        Me.jngTArticuloLinea.DesignTimeLayout = jngTArticuloLinea_DesignTimeLayout
        Me.jngTArticuloLinea.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jngTArticuloLinea.EntityName = "TarifaArticuloLinea"
        Me.jngTArticuloLinea.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jngTArticuloLinea.Location = New System.Drawing.Point(0, 19)
        Me.jngTArticuloLinea.Name = "jngTArticuloLinea"
        Me.jngTArticuloLinea.PrimaryDataFields = "IDTarifa"
        Me.jngTArticuloLinea.RequeryManually = True
        Me.jngTArticuloLinea.SecondaryDataFields = "IDTarifa"
        Me.jngTArticuloLinea.Size = New System.Drawing.Size(480, 186)
        Me.jngTArticuloLinea.TabIndex = 1
        Me.jngTArticuloLinea.ViewName = "VFrmMntoTarifaArticuloLinea"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(5, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(161, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Tarifa por Línea de Artículo"
        '
        'MntoTarifa
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(792, 541)
        Me.EntityName = "Tarifa"
        Me.Name = "MntoTarifa"
        Me.NavigationFields = "IDTarifa"
        Me.NoEditableControls = New Cyrinex.Expertis.Engine.UI.NoEditableControls(New System.Windows.Forms.Control() {Me.fwiIdTarifa})
        Me.ViewName = "tbMaestroTarifa"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.FraVigencia.ResumeLayout(False)
        Me.FraVigencia.PerformLayout()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab1.ResumeLayout(False)
        Me.UiTabPage1.ResumeLayout(False)
        Me.PicArticulos.ResumeLayout(False)
        CType(Me.jngTArticulo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PicCriterios.ResumeLayout(False)
        Me.PicCriterios.PerformLayout()
        Me.FraCriterios.ResumeLayout(False)
        Me.FraCriterios.PerformLayout()
        CType(Me.FwiIdTipo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.jngTArticuloLinea, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)


    End Sub

End Class
