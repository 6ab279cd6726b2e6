Partial Public Class MntoElemAmortizables
    Inherits Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse mediante el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Protected Overridable Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridRevalorizaciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridUbicacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridUbicacion_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim GridUbicacion_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim GridFacturas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim SubGrid_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridAnalitica_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridElementosElementos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridElementosElementos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim GridElementosSubvenciones_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridElementosSubvenciones_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoElemAmortizables))
        Me.TabElemAmort = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPagePicDatosGenerales = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmDotaciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblPorcenPrimerAño = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbVidaAmFiscal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbVidaAmTecnica = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbVidaAmContable = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbPorcAmFiscal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbPorcAmTecnica = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbPorcAmContable = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ULblIDTipoAmort = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ULblCodAmTecnica = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblMeses = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDotacionesPrimerMes = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDTipoAmort = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDTipoAmort = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCodAmFiscal = New Cyrinex.Expertis.Engine.UI.Label
        Me.ULblCodAmFiscal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvCodAmFiscal = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblCodAmTecnica = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvCodAmTecnica = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.NtbDotacionAmTecnica = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbDotacionAmContable = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.NtbDotacionAmFiscal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FrmDatosAmort = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkPorMeses = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblValorAmortizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbValorAmortizado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblNetoContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbNetoContable = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblValorTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbValorTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblValorTotalRevalElemA = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbValorTotalRevalElemA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblValorResidualA = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbValorResidualA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblFechaInicio = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaInicio = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblFechaFin = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaFin = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.BtnTablaAmortiz = New Cyrinex.Expertis.Engine.UI.Button
        Me.TabPagePicCambioCond = New Janus.Windows.UI.Tab.UITabPage
        Me.GridRevalorizaciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlCambioCondiciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.BtnCambios = New Cyrinex.Expertis.Engine.UI.Button
        Me.TabPagePicUbicacion = New Janus.Windows.UI.Tab.UITabPage
        Me.GridUbicacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlUbicación = New Cyrinex.Expertis.Engine.UI.Panel
        Me.NtbCantidadArticulo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblCantidadArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDescArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDArticulo = New Cyrinex.Expertis.Engine.UI.Label
        Me.BtnArticulo = New Cyrinex.Expertis.Engine.UI.Button
        Me.TxtDescArticulo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.ULblIDArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDArticulo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.TabPagePicOtros = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitOtrosDatos = New System.Windows.Forms.SplitContainer
        Me.SplitOtrosDatosFras = New System.Windows.Forms.SplitContainer
        Me.FrmFacturas = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridFacturas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.PnlComentarios = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraComentarios = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtComentarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPagePicANALITICA = New Janus.Windows.UI.Tab.UITabPage
        Me.SubGrid = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridAnalitica = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePicSubvenciones = New Janus.Windows.UI.Tab.UITabPage
        Me.GridElementosElementos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GridElementosSubvenciones = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagePICPlusvalias = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmPlusvalías = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblPlusvaliaTotal = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPlusvaliaTotal = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPlusvaliaNetoContable = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPlusvaliaNetoContable = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.LblPlusvaliaAmortizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.NtbPlusvaliaAmortizado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.btnFiltro = New Janus.Windows.UI.CommandBars.UICommand("btnFiltro")
        Me.btnAltas1 = New Janus.Windows.UI.CommandBars.UICommand("btnAltas")
        Me.btnBajas1 = New Janus.Windows.UI.CommandBars.UICommand("btnBajas")
        Me.btnTodos1 = New Janus.Windows.UI.CommandBars.UICommand("btnTodos")
        Me.btnFiltro1 = New Janus.Windows.UI.CommandBars.UICommand("btnFiltro")
        Me.Separator8 = New Janus.Windows.UI.CommandBars.UICommand("Separator")
        Me.btnAltas = New Janus.Windows.UI.CommandBars.UICommand("btnAltas")
        Me.btnBajas = New Janus.Windows.UI.CommandBars.UICommand("btnBajas")
        Me.btnTodos = New Janus.Windows.UI.CommandBars.UICommand("btnTodos")
        Me.FrmCabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FrmBaja = New Cyrinex.Expertis.Engine.UI.Panel
        Me.LblFechaBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaBaja = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblBaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmInfoAdicional = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblActivo = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDActivo = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIDActivo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblCentroGestion = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCentroGestion = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblIDCentroGestion = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.LblTipoElemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFamiliaElemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvTipoElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblTipoElemento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvFamiliaElemento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ULblFamiliaElemento = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ChkSubvencion = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.LblGrupoAmort = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblInmovilizado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblIDElemento = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaCompra = New Cyrinex.Expertis.Engine.UI.Label
        Me.ClbFechaCompra = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.LblDescElemento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.CntIDElemento = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.LblIDEstado = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblEstado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDEstado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDGrupoAmort = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDGrupoAmort = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.LblIDInmovilizado = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.AdvIDInmovilizado = New Cyrinex.Expertis.Engine.UI.AdvSearch
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        CType(Me.TabElemAmort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabElemAmort.SuspendLayout()
        Me.TabPagePicDatosGenerales.SuspendLayout()
        Me.FrmDotaciones.SuspendLayout()
        Me.FrmDatosAmort.SuspendLayout()
        Me.TabPagePicCambioCond.SuspendLayout()
        CType(Me.GridRevalorizaciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlCambioCondiciones.suspendlayout()
        Me.TabPagePicUbicacion.SuspendLayout()
        CType(Me.GridUbicacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlUbicación.suspendlayout()
        Me.TabPagePicOtros.SuspendLayout()
        Me.SplitOtrosDatos.Panel1.SuspendLayout()
        Me.SplitOtrosDatos.Panel2.SuspendLayout()
        Me.SplitOtrosDatos.SuspendLayout()
        Me.SplitOtrosDatosFras.Panel1.SuspendLayout()
        Me.SplitOtrosDatosFras.SuspendLayout()
        Me.FrmFacturas.SuspendLayout()
        CType(Me.GridFacturas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnlComentarios.suspendlayout()
        Me.FraComentarios.SuspendLayout()
        Me.TabPagePicANALITICA.SuspendLayout()
        CType(Me.SubGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAnalitica, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePicSubvenciones.SuspendLayout()
        CType(Me.GridElementosElementos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridElementosSubvenciones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagePICPlusvalias.SuspendLayout()
        Me.FrmPlusvalías.SuspendLayout()
        Me.FrmCabecera.SuspendLayout()
        Me.FrmBaja.suspendlayout()
        Me.FrmInfoAdicional.SuspendLayout()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ToolBar
        '
        Me.ToolBar.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.Separator8, Me.btnFiltro1})
        Me.ToolBar.Size = New System.Drawing.Size(752, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'UiCommandManager1
        '
        Me.UiCommandManager1.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.btnFiltro, Me.btnAltas, Me.btnBajas, Me.btnTodos})
        '
        'GoFirst
        '
        Me.GoFirst.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoPrevious
        '
        Me.GoPrevious.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoNext
        '
        Me.GoNext.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Delete
        '
        Me.Delete.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Ok
        '
        Me.Ok.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Cancel
        '
        Me.Cancel.Enabled = Janus.Windows.UI.InheritableBoolean.False
        '
        'Print
        '
        Me.Print.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Search
        '
        Me.Search.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'GoLast
        '
        Me.GoLast.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'FindText
        '
        Me.FindText.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Find
        '
        Me.Find.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'NewRow
        '
        Me.NewRow.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'Requery
        '
        Me.Requery.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'ExecuteActions
        '
        Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabElemAmort)
        Me.MainPanel.Controls.Add(Me.FrmCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(744, 580)
        '
        'TabElemAmort
        '
        Me.TabElemAmort.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabElemAmort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabElemAmort.Location = New System.Drawing.Point(0, 192)
        Me.TabElemAmort.Name = "TabElemAmort"
        Me.TabElemAmort.Size = New System.Drawing.Size(744, 388)
        Me.TabElemAmort.TabIndex = 11
        Me.TabElemAmort.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPagePicDatosGenerales, Me.TabPagePicCambioCond, Me.TabPagePicUbicacion, Me.TabPagePicOtros, Me.TabPagePicANALITICA, Me.TabPagePicSubvenciones, Me.TabPagePICPlusvalias})
        Me.TabElemAmort.Text = "Subvenciones"
        Me.TabElemAmort.UseThemes = True
        '
        'TabPagePicDatosGenerales
        '
        Me.TabPagePicDatosGenerales.Controls.Add(Me.FrmDotaciones)
        Me.TabPagePicDatosGenerales.Controls.Add(Me.FrmDatosAmort)
        Me.TabPagePicDatosGenerales.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicDatosGenerales.Name = "TabPagePicDatosGenerales"
        Me.TabPagePicDatosGenerales.Size = New System.Drawing.Size(742, 366)
        Me.TabPagePicDatosGenerales.TabStop = True
        Me.TabPagePicDatosGenerales.Text = "Datos"
        '
        'FrmDotaciones
        '
        Me.FrmDotaciones.Controls.Add(Me.LblPorcenPrimerAño)
        Me.FrmDotaciones.Controls.Add(Me.NtbVidaAmFiscal)
        Me.FrmDotaciones.Controls.Add(Me.NtbVidaAmTecnica)
        Me.FrmDotaciones.Controls.Add(Me.NtbVidaAmContable)
        Me.FrmDotaciones.Controls.Add(Me.NtbPorcAmFiscal)
        Me.FrmDotaciones.Controls.Add(Me.NtbPorcAmTecnica)
        Me.FrmDotaciones.Controls.Add(Me.NtbPorcAmContable)
        Me.FrmDotaciones.Controls.Add(Me.ULblIDTipoAmort)
        Me.FrmDotaciones.Controls.Add(Me.ULblCodAmTecnica)
        Me.FrmDotaciones.Controls.Add(Me.LblMeses)
        Me.FrmDotaciones.Controls.Add(Me.LblDotacionesPrimerMes)
        Me.FrmDotaciones.Controls.Add(Me.LblIDTipoAmort)
        Me.FrmDotaciones.Controls.Add(Me.AdvIDTipoAmort)
        Me.FrmDotaciones.Controls.Add(Me.LblCodAmFiscal)
        Me.FrmDotaciones.Controls.Add(Me.ULblCodAmFiscal)
        Me.FrmDotaciones.Controls.Add(Me.AdvCodAmFiscal)
        Me.FrmDotaciones.Controls.Add(Me.LblCodAmTecnica)
        Me.FrmDotaciones.Controls.Add(Me.AdvCodAmTecnica)
        Me.FrmDotaciones.Controls.Add(Me.NtbDotacionAmTecnica)
        Me.FrmDotaciones.Controls.Add(Me.NtbDotacionAmContable)
        Me.FrmDotaciones.Controls.Add(Me.NtbDotacionAmFiscal)
        Me.FrmDotaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmDotaciones.Location = New System.Drawing.Point(0, 152)
        Me.FrmDotaciones.Name = "FrmDotaciones"
        Me.FrmDotaciones.Size = New System.Drawing.Size(742, 214)
        Me.FrmDotaciones.TabIndex = 21
        Me.FrmDotaciones.TabStop = False
        Me.FrmDotaciones.Text = "Dotaciones"
        '
        'LblPorcenPrimerAño
        '
        Me.LblPorcenPrimerAño.Location = New System.Drawing.Point(664, 39)
        Me.LblPorcenPrimerAño.Name = "LblPorcenPrimerAño"
        Me.LblPorcenPrimerAño.Size = New System.Drawing.Size(62, 13)
        Me.LblPorcenPrimerAño.TabIndex = 85
        Me.LblPorcenPrimerAño.Text = "% Año 1º"
        Me.LblPorcenPrimerAño.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NtbVidaAmFiscal
        '
        Me.NtbVidaAmFiscal.DecimalDigits = 0
        Me.NtbVidaAmFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVidaAmFiscal.Location = New System.Drawing.Point(576, 127)
        Me.NtbVidaAmFiscal.Name = "NtbVidaAmFiscal"
        Me.NtbVidaAmFiscal.ReadOnly = True
        Me.NtbVidaAmFiscal.Size = New System.Drawing.Size(80, 21)
        Me.NtbVidaAmFiscal.TabIndex = 32
        '
        'NtbVidaAmTecnica
        '
        Me.NtbVidaAmTecnica.DecimalDigits = 0
        Me.NtbVidaAmTecnica.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVidaAmTecnica.Location = New System.Drawing.Point(576, 95)
        Me.NtbVidaAmTecnica.Name = "NtbVidaAmTecnica"
        Me.NtbVidaAmTecnica.ReadOnly = True
        Me.NtbVidaAmTecnica.Size = New System.Drawing.Size(80, 21)
        Me.NtbVidaAmTecnica.TabIndex = 28
        '
        'NtbVidaAmContable
        '
        Me.NtbVidaAmContable.DecimalDigits = 0
        Me.NtbVidaAmContable.DisabledBackColor = System.Drawing.Color.White
        Me.NtbVidaAmContable.Location = New System.Drawing.Point(576, 63)
        Me.NtbVidaAmContable.Name = "NtbVidaAmContable"
        Me.NtbVidaAmContable.ReadOnly = True
        Me.NtbVidaAmContable.Size = New System.Drawing.Size(80, 21)
        Me.NtbVidaAmContable.TabIndex = 24
        '
        'NtbPorcAmFiscal
        '
        Me.NtbPorcAmFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPorcAmFiscal.Location = New System.Drawing.Point(664, 127)
        Me.NtbPorcAmFiscal.Name = "NtbPorcAmFiscal"
        Me.NtbPorcAmFiscal.ReadOnly = True
        Me.NtbPorcAmFiscal.Size = New System.Drawing.Size(72, 21)
        Me.NtbPorcAmFiscal.TabIndex = 33
        '
        'NtbPorcAmTecnica
        '
        Me.NtbPorcAmTecnica.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPorcAmTecnica.Location = New System.Drawing.Point(664, 95)
        Me.NtbPorcAmTecnica.Name = "NtbPorcAmTecnica"
        Me.NtbPorcAmTecnica.ReadOnly = True
        Me.NtbPorcAmTecnica.Size = New System.Drawing.Size(72, 21)
        Me.NtbPorcAmTecnica.TabIndex = 29
        '
        'NtbPorcAmContable
        '
        Me.NtbPorcAmContable.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPorcAmContable.Location = New System.Drawing.Point(664, 63)
        Me.NtbPorcAmContable.Name = "NtbPorcAmContable"
        Me.NtbPorcAmContable.ReadOnly = True
        Me.NtbPorcAmContable.Size = New System.Drawing.Size(72, 21)
        Me.NtbPorcAmContable.TabIndex = 25
        '
        'ULblIDTipoAmort
        '
        Me.TryDataBinding(Me.ULblIDTipoAmort, New System.Windows.Forms.Binding("Text", Me.AdvIDTipoAmort, "DescTipoAmortizacion", True))
        Me.ULblIDTipoAmort.Location = New System.Drawing.Point(272, 63)
        Me.ULblIDTipoAmort.Name = "ULblIDTipoAmort"
        Me.ULblIDTipoAmort.Size = New System.Drawing.Size(184, 21)
        Me.ULblIDTipoAmort.TabIndex = 80
        '
        'ULblCodAmTecnica
        '
        Me.TryDataBinding(Me.ULblCodAmTecnica, New System.Windows.Forms.Binding("Text", Me.AdvCodAmTecnica, "DescTipoAmortizacion", True))
        Me.ULblCodAmTecnica.Location = New System.Drawing.Point(272, 95)
        Me.ULblCodAmTecnica.Name = "ULblCodAmTecnica"
        Me.ULblCodAmTecnica.Size = New System.Drawing.Size(184, 21)
        Me.ULblCodAmTecnica.TabIndex = 81
        '
        'LblMeses
        '
        Me.LblMeses.Location = New System.Drawing.Point(576, 39)
        Me.LblMeses.Name = "LblMeses"
        Me.LblMeses.Size = New System.Drawing.Size(83, 13)
        Me.LblMeses.TabIndex = 77
        Me.LblMeses.Text = "Vida (meses)"
        Me.LblMeses.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblDotacionesPrimerMes
        '
        Me.LblDotacionesPrimerMes.Location = New System.Drawing.Point(464, 39)
        Me.LblDotacionesPrimerMes.Name = "LblDotacionesPrimerMes"
        Me.LblDotacionesPrimerMes.Size = New System.Drawing.Size(102, 13)
        Me.LblDotacionesPrimerMes.TabIndex = 78
        Me.LblDotacionesPrimerMes.Text = "Dotación mes 1º"
        Me.LblDotacionesPrimerMes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblIDTipoAmort
        '
        Me.LblIDTipoAmort.Location = New System.Drawing.Point(8, 68)
        Me.LblIDTipoAmort.Name = "LblIDTipoAmort"
        Me.LblIDTipoAmort.Size = New System.Drawing.Size(136, 13)
        Me.LblIDTipoAmort.TabIndex = 0
        Me.LblIDTipoAmort.Text = "Amortización Contable"
        Me.LblIDTipoAmort.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvIDTipoAmort
        '
        Me.TryDataBinding(Me.AdvIDTipoAmort, New System.Windows.Forms.Binding("Text", Me, "IDCodigoAmortizacionContable", True))
        Me.AdvIDTipoAmort.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDTipoAmort.EntityName = "TipoAmortizacionCabecera"
        Me.AdvIDTipoAmort.Location = New System.Drawing.Point(184, 63)
        Me.AdvIDTipoAmort.Name = "AdvIDTipoAmort"
        Me.AdvIDTipoAmort.PrimaryDataFields = "IDCodigoAmortizacionContable"
        Me.AdvIDTipoAmort.SecondaryDataFields = "IDTipoAmortizacion"
        Me.AdvIDTipoAmort.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDTipoAmort.TabIndex = 22
        '
        'LblCodAmFiscal
        '
        Me.LblCodAmFiscal.Location = New System.Drawing.Point(8, 131)
        Me.LblCodAmFiscal.Name = "LblCodAmFiscal"
        Me.LblCodAmFiscal.Size = New System.Drawing.Size(116, 13)
        Me.LblCodAmFiscal.TabIndex = 17
        Me.LblCodAmFiscal.Text = "Amortización Fiscal"
        Me.LblCodAmFiscal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ULblCodAmFiscal
        '
        Me.TryDataBinding(Me.ULblCodAmFiscal, New System.Windows.Forms.Binding("Text", Me.AdvCodAmFiscal, "DescTipoAmortizacion", True))
        Me.ULblCodAmFiscal.Location = New System.Drawing.Point(272, 127)
        Me.ULblCodAmFiscal.Name = "ULblCodAmFiscal"
        Me.ULblCodAmFiscal.Size = New System.Drawing.Size(184, 21)
        Me.ULblCodAmFiscal.TabIndex = 18
        '
        'AdvCodAmFiscal
        '
        Me.TryDataBinding(Me.AdvCodAmFiscal, New System.Windows.Forms.Binding("Text", Me, "IDCodigoAmortizacionFiscal", True))
        Me.AdvCodAmFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCodAmFiscal.EntityName = "TipoAmortizacionCabecera"
        Me.AdvCodAmFiscal.Location = New System.Drawing.Point(184, 127)
        Me.AdvCodAmFiscal.Name = "AdvCodAmFiscal"
        Me.AdvCodAmFiscal.PrimaryDataFields = "IDCodigoAmortizacionFiscal"
        Me.AdvCodAmFiscal.SecondaryDataFields = "IDTipoAmortizacion"
        Me.AdvCodAmFiscal.Size = New System.Drawing.Size(80, 23)
        Me.AdvCodAmFiscal.TabIndex = 30
        '
        'LblCodAmTecnica
        '
        Me.LblCodAmTecnica.Location = New System.Drawing.Point(8, 99)
        Me.LblCodAmTecnica.Name = "LblCodAmTecnica"
        Me.LblCodAmTecnica.Size = New System.Drawing.Size(128, 13)
        Me.LblCodAmTecnica.TabIndex = 19
        Me.LblCodAmTecnica.Text = "Amortización Técnica"
        Me.LblCodAmTecnica.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AdvCodAmTecnica
        '
        Me.TryDataBinding(Me.AdvCodAmTecnica, New System.Windows.Forms.Binding("Text", Me, "IDCodigoAmortizacionTecnica", True))
        Me.AdvCodAmTecnica.DisabledBackColor = System.Drawing.Color.White
        Me.AdvCodAmTecnica.EntityName = "TipoAmortizacionCabecera"
        Me.AdvCodAmTecnica.Location = New System.Drawing.Point(184, 95)
        Me.AdvCodAmTecnica.Name = "AdvCodAmTecnica"
        Me.AdvCodAmTecnica.PrimaryDataFields = "IDCodigoAmortizacionTecnica"
        Me.AdvCodAmTecnica.SecondaryDataFields = "IDTipoAmortizacion"
        Me.AdvCodAmTecnica.Size = New System.Drawing.Size(80, 23)
        Me.AdvCodAmTecnica.TabIndex = 26
        '
        'NtbDotacionAmTecnica
        '
        Me.NtbDotacionAmTecnica.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDotacionAmTecnica.Location = New System.Drawing.Point(464, 95)
        Me.NtbDotacionAmTecnica.Name = "NtbDotacionAmTecnica"
        Me.NtbDotacionAmTecnica.ReadOnly = True
        Me.NtbDotacionAmTecnica.Size = New System.Drawing.Size(104, 21)
        Me.NtbDotacionAmTecnica.TabIndex = 27
        '
        'NtbDotacionAmContable
        '
        Me.NtbDotacionAmContable.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDotacionAmContable.Location = New System.Drawing.Point(464, 63)
        Me.NtbDotacionAmContable.Name = "NtbDotacionAmContable"
        Me.NtbDotacionAmContable.ReadOnly = True
        Me.NtbDotacionAmContable.Size = New System.Drawing.Size(104, 21)
        Me.NtbDotacionAmContable.TabIndex = 23
        '
        'NtbDotacionAmFiscal
        '
        Me.NtbDotacionAmFiscal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbDotacionAmFiscal.Location = New System.Drawing.Point(464, 127)
        Me.NtbDotacionAmFiscal.Name = "NtbDotacionAmFiscal"
        Me.NtbDotacionAmFiscal.ReadOnly = True
        Me.NtbDotacionAmFiscal.Size = New System.Drawing.Size(104, 21)
        Me.NtbDotacionAmFiscal.TabIndex = 31
        '
        'FrmDatosAmort
        '
        Me.FrmDatosAmort.Controls.Add(Me.ChkPorMeses)
        Me.FrmDatosAmort.Controls.Add(Me.LblValorAmortizado)
        Me.FrmDatosAmort.Controls.Add(Me.NtbValorAmortizado)
        Me.FrmDatosAmort.Controls.Add(Me.LblNetoContable)
        Me.FrmDatosAmort.Controls.Add(Me.NtbNetoContable)
        Me.FrmDatosAmort.Controls.Add(Me.LblValorTotal)
        Me.FrmDatosAmort.Controls.Add(Me.NtbValorTotal)
        Me.FrmDatosAmort.Controls.Add(Me.LblValorTotalRevalElemA)
        Me.FrmDatosAmort.Controls.Add(Me.NtbValorTotalRevalElemA)
        Me.FrmDatosAmort.Controls.Add(Me.LblValorResidualA)
        Me.FrmDatosAmort.Controls.Add(Me.NtbValorResidualA)
        Me.FrmDatosAmort.Controls.Add(Me.LblFechaInicio)
        Me.FrmDatosAmort.Controls.Add(Me.ClbFechaInicio)
        Me.FrmDatosAmort.Controls.Add(Me.LblFechaFin)
        Me.FrmDatosAmort.Controls.Add(Me.ClbFechaFin)
        Me.FrmDatosAmort.Controls.Add(Me.BtnTablaAmortiz)
        Me.FrmDatosAmort.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmDatosAmort.Location = New System.Drawing.Point(0, 0)
        Me.FrmDatosAmort.Name = "FrmDatosAmort"
        Me.FrmDatosAmort.Size = New System.Drawing.Size(742, 152)
        Me.FrmDatosAmort.TabIndex = 11
        Me.FrmDatosAmort.TabStop = False
        Me.FrmDatosAmort.Text = "Datos Amortización"
        '
        'ChkPorMeses
        '
        Me.ChkPorMeses.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkPorMeses, New System.Windows.Forms.Binding("BindableValue", Me, "PorMeses", True))
        Me.ChkPorMeses.Location = New System.Drawing.Point(240, 88)
        Me.ChkPorMeses.Name = "ChkPorMeses"
        Me.ChkPorMeses.Size = New System.Drawing.Size(142, 19)
        Me.ChkPorMeses.TabIndex = 85
        Me.ChkPorMeses.Text = "Amort. por meses"
        '
        'LblValorAmortizado
        '
        Me.LblValorAmortizado.Location = New System.Drawing.Point(8, 88)
        Me.LblValorAmortizado.Name = "LblValorAmortizado"
        Me.LblValorAmortizado.Size = New System.Drawing.Size(76, 13)
        Me.LblValorAmortizado.TabIndex = 0
        Me.LblValorAmortizado.Text = "Amortizado "
        '
        'NtbValorAmortizado
        '
        Me.TryDataBinding(Me.NtbValorAmortizado, New System.Windows.Forms.Binding("Value", Me, "ValorAmortizadoElementoA", True))
        Me.NtbValorAmortizado.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorAmortizado.Location = New System.Drawing.Point(136, 88)
        Me.NtbValorAmortizado.Name = "NtbValorAmortizado"
        Me.NtbValorAmortizado.Size = New System.Drawing.Size(92, 21)
        Me.NtbValorAmortizado.TabIndex = 14
        '
        'LblNetoContable
        '
        Me.LblNetoContable.Location = New System.Drawing.Point(240, 24)
        Me.LblNetoContable.Name = "LblNetoContable"
        Me.LblNetoContable.Size = New System.Drawing.Size(125, 13)
        Me.LblNetoContable.TabIndex = 3
        Me.LblNetoContable.Text = "Valor Neto Contable "
        '
        'NtbNetoContable
        '
        Me.TryDataBinding(Me.NtbNetoContable, New System.Windows.Forms.Binding("Value", Me, "ValorNetoContableElementoA", True))
        Me.NtbNetoContable.DisabledBackColor = System.Drawing.Color.White
        Me.NtbNetoContable.Location = New System.Drawing.Point(368, 24)
        Me.NtbNetoContable.Name = "NtbNetoContable"
        Me.NtbNetoContable.ReadOnly = True
        Me.NtbNetoContable.Size = New System.Drawing.Size(92, 21)
        Me.NtbNetoContable.TabIndex = 15
        '
        'LblValorTotal
        '
        Me.LblValorTotal.Location = New System.Drawing.Point(8, 24)
        Me.LblValorTotal.Name = "LblValorTotal"
        Me.LblValorTotal.Size = New System.Drawing.Size(71, 13)
        Me.LblValorTotal.TabIndex = 4
        Me.LblValorTotal.Text = "Valor Total "
        '
        'NtbValorTotal
        '
        Me.TryDataBinding(Me.NtbValorTotal, New System.Windows.Forms.Binding("Value", Me, "ValorTotalElementoA", True))
        Me.NtbValorTotal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorTotal.Location = New System.Drawing.Point(136, 24)
        Me.NtbValorTotal.Name = "NtbValorTotal"
        Me.NtbValorTotal.Size = New System.Drawing.Size(92, 21)
        Me.NtbValorTotal.TabIndex = 12
        '
        'LblValorTotalRevalElemA
        '
        Me.LblValorTotalRevalElemA.Location = New System.Drawing.Point(8, 56)
        Me.LblValorTotalRevalElemA.Name = "LblValorTotalRevalElemA"
        Me.LblValorTotalRevalElemA.Size = New System.Drawing.Size(121, 13)
        Me.LblValorTotalRevalElemA.TabIndex = 5
        Me.LblValorTotalRevalElemA.Text = "Total Revalorización"
        '
        'NtbValorTotalRevalElemA
        '
        Me.TryDataBinding(Me.NtbValorTotalRevalElemA, New System.Windows.Forms.Binding("Value", Me, "ValorTotalRevalElementoA", True))
        Me.NtbValorTotalRevalElemA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorTotalRevalElemA.Location = New System.Drawing.Point(136, 56)
        Me.NtbValorTotalRevalElemA.Name = "NtbValorTotalRevalElemA"
        Me.NtbValorTotalRevalElemA.Size = New System.Drawing.Size(92, 21)
        Me.NtbValorTotalRevalElemA.TabIndex = 13
        '
        'LblValorResidualA
        '
        Me.LblValorResidualA.Location = New System.Drawing.Point(240, 56)
        Me.LblValorResidualA.Name = "LblValorResidualA"
        Me.LblValorResidualA.Size = New System.Drawing.Size(100, 13)
        Me.LblValorResidualA.TabIndex = 6
        Me.LblValorResidualA.Text = "Valor Residual A"
        '
        'NtbValorResidualA
        '
        Me.TryDataBinding(Me.NtbValorResidualA, New System.Windows.Forms.Binding("Value", Me, "ValorResidualA", True))
        Me.NtbValorResidualA.DisabledBackColor = System.Drawing.Color.White
        Me.NtbValorResidualA.Location = New System.Drawing.Point(368, 56)
        Me.NtbValorResidualA.Name = "NtbValorResidualA"
        Me.NtbValorResidualA.Size = New System.Drawing.Size(92, 21)
        Me.NtbValorResidualA.TabIndex = 16
        '
        'LblFechaInicio
        '
        Me.LblFechaInicio.Location = New System.Drawing.Point(472, 24)
        Me.LblFechaInicio.Name = "LblFechaInicio"
        Me.LblFechaInicio.Size = New System.Drawing.Size(75, 13)
        Me.LblFechaInicio.TabIndex = 83
        Me.LblFechaInicio.Text = "Fecha Inicio"
        '
        'ClbFechaInicio
        '
        Me.TryDataBinding(Me.ClbFechaInicio, New System.Windows.Forms.Binding("BindableValue", Me, "FechaInicioContabilizacion", True))
        Me.ClbFechaInicio.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaInicio.Location = New System.Drawing.Point(624, 24)
        Me.ClbFechaInicio.Name = "ClbFechaInicio"
        Me.ClbFechaInicio.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaInicio.TabIndex = 18
        '
        'LblFechaFin
        '
        Me.LblFechaFin.Location = New System.Drawing.Point(472, 56)
        Me.LblFechaFin.Name = "LblFechaFin"
        Me.LblFechaFin.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaFin.TabIndex = 84
        Me.LblFechaFin.Text = "Fecha Ultima"
        '
        'ClbFechaFin
        '
        Me.TryDataBinding(Me.ClbFechaFin, New System.Windows.Forms.Binding("BindableValue", Me, "FechaUltimaContabilizacion", True))
        Me.ClbFechaFin.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaFin.Location = New System.Drawing.Point(624, 56)
        Me.ClbFechaFin.Name = "ClbFechaFin"
        Me.ClbFechaFin.Size = New System.Drawing.Size(104, 21)
        Me.ClbFechaFin.TabIndex = 19
        '
        'BtnTablaAmortiz
        '
        Me.BtnTablaAmortiz.Location = New System.Drawing.Point(624, 96)
        Me.BtnTablaAmortiz.Name = "BtnTablaAmortiz"
        Me.BtnTablaAmortiz.Size = New System.Drawing.Size(104, 40)
        Me.BtnTablaAmortiz.TabIndex = 20
        Me.BtnTablaAmortiz.Text = "Amortiz."
        '
        'TabPagePicCambioCond
        '
        Me.TabPagePicCambioCond.Controls.Add(Me.GridRevalorizaciones)
        Me.TabPagePicCambioCond.Controls.Add(Me.PnlCambioCondiciones)
        Me.TabPagePicCambioCond.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicCambioCond.Name = "TabPagePicCambioCond"
        Me.TabPagePicCambioCond.Size = New System.Drawing.Size(742, 366)
        Me.TabPagePicCambioCond.TabStop = True
        Me.TabPagePicCambioCond.Text = "Cambio Condiciones"
        '
        'GridRevalorizaciones
        '
        Me.GridRevalorizaciones.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridRevalorizaciones.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridRevalorizaciones_DesignTimeLayout.LayoutString = resources.GetString("GridRevalorizaciones_DesignTimeLayout.LayoutString")
        Me.GridRevalorizaciones.DesignTimeLayout = GridRevalorizaciones_DesignTimeLayout
        Me.GridRevalorizaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridRevalorizaciones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridRevalorizaciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridRevalorizaciones.EntityName = "ElementoRevalorizacion"
        Me.GridRevalorizaciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridRevalorizaciones.Location = New System.Drawing.Point(0, 40)
        Me.GridRevalorizaciones.Name = "GridRevalorizaciones"
        Me.GridRevalorizaciones.PrimaryDataFields = "IDElemento"
        Me.GridRevalorizaciones.SecondaryDataFields = "IDElemento"
        Me.GridRevalorizaciones.Size = New System.Drawing.Size(742, 326)
        Me.GridRevalorizaciones.TabIndex = 36
        Me.GridRevalorizaciones.Tag = "$MntoElemAmortizables.ctx:0518"
        Me.GridRevalorizaciones.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridRevalorizaciones.ViewName = "tbElementoRevalorizacion"
        '
        'PnlCambioCondiciones
        '
        Me.PnlCambioCondiciones.Controls.Add(Me.BtnCambios)
        Me.PnlCambioCondiciones.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlCambioCondiciones.Location = New System.Drawing.Point(0, 0)
        Me.PnlCambioCondiciones.Name = "PnlCambioCondiciones"
        Me.PnlCambioCondiciones.Size = New System.Drawing.Size(742, 40)
        Me.PnlCambioCondiciones.TabIndex = 35
        '
        'BtnCambios
        '
        Me.BtnCambios.Dock = System.Windows.Forms.DockStyle.Left
        Me.BtnCambios.Image = CType(resources.GetObject("BtnCambios.Image"), System.Drawing.Image)
        Me.BtnCambios.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Near
        Me.BtnCambios.ImageVerticalAlignment = Janus.Windows.EditControls.ImageVerticalAlignment.Far
        Me.BtnCambios.Location = New System.Drawing.Point(0, 0)
        Me.BtnCambios.Name = "BtnCambios"
        Me.BtnCambios.Size = New System.Drawing.Size(80, 40)
        Me.BtnCambios.TabIndex = 35
        Me.BtnCambios.Text = "Cambio"
        '
        'TabPagePicUbicacion
        '
        Me.TabPagePicUbicacion.Controls.Add(Me.GridUbicacion)
        Me.TabPagePicUbicacion.Controls.Add(Me.PnlUbicación)
        Me.TabPagePicUbicacion.Key = "Ubicacion"
        Me.TabPagePicUbicacion.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicUbicacion.Name = "TabPagePicUbicacion"
        Me.TabPagePicUbicacion.Size = New System.Drawing.Size(742, 366)
        Me.TabPagePicUbicacion.TabStop = True
        Me.TabPagePicUbicacion.Text = "Ubicación"
        '
        'GridUbicacion
        '
        Me.GridUbicacion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroGestion", "CentroGestion", "IDCentroGestion"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario")})
        GridUbicacion_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridUbicacion_DesignTimeLayout_Reference_0.Instance"), Object)
        GridUbicacion_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridUbicacion_DesignTimeLayout_Reference_1.Instance"), Object)
        GridUbicacion_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridUbicacion_DesignTimeLayout_Reference_0, GridUbicacion_DesignTimeLayout_Reference_1})
        GridUbicacion_DesignTimeLayout.LayoutString = resources.GetString("GridUbicacion_DesignTimeLayout.LayoutString")
        Me.GridUbicacion.DesignTimeLayout = GridUbicacion_DesignTimeLayout
        Me.GridUbicacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridUbicacion.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridUbicacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridUbicacion.EntityName = "ElementoAmortizUbicacion"
        Me.GridUbicacion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridUbicacion.Location = New System.Drawing.Point(0, 64)
        Me.GridUbicacion.Name = "GridUbicacion"
        Me.GridUbicacion.PrimaryDataFields = "IDElemento"
        Me.GridUbicacion.SecondaryDataFields = "IDElemento"
        Me.GridUbicacion.Size = New System.Drawing.Size(742, 302)
        Me.GridUbicacion.TabIndex = 43
        Me.GridUbicacion.Tag = "IdRec=9498:7815:5717:4638:4498:;"
        Me.GridUbicacion.ViewName = "tbMaestroElementoAmortizUbicacion"
        '
        'PnlUbicación
        '
        Me.PnlUbicación.Controls.Add(Me.NtbCantidadArticulo)
        Me.PnlUbicación.Controls.Add(Me.LblCantidadArticulo)
        Me.PnlUbicación.Controls.Add(Me.LblDescArticulo)
        Me.PnlUbicación.Controls.Add(Me.LblIDArticulo)
        Me.PnlUbicación.Controls.Add(Me.BtnArticulo)
        Me.PnlUbicación.Controls.Add(Me.TxtDescArticulo)
        Me.PnlUbicación.Controls.Add(Me.ULblIDArticulo)
        Me.PnlUbicación.Controls.Add(Me.AdvIDArticulo)
        Me.PnlUbicación.Dock = System.Windows.Forms.DockStyle.Top
        Me.PnlUbicación.Location = New System.Drawing.Point(0, 0)
        Me.PnlUbicación.Name = "PnlUbicación"
        Me.PnlUbicación.Size = New System.Drawing.Size(742, 64)
        Me.PnlUbicación.TabIndex = 38
        '
        'NtbCantidadArticulo
        '
        Me.TryDataBinding(Me.NtbCantidadArticulo, New System.Windows.Forms.Binding("Value", Me, "CantidadArticulo", True))
        Me.NtbCantidadArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.NtbCantidadArticulo.Location = New System.Drawing.Point(568, 8)
        Me.NtbCantidadArticulo.Name = "NtbCantidadArticulo"
        Me.NtbCantidadArticulo.Size = New System.Drawing.Size(104, 21)
        Me.NtbCantidadArticulo.TabIndex = 41
        Me.NtbCantidadArticulo.ValueType = Janus.Windows.GridEX.NumericEditValueType.Double
        '
        'LblCantidadArticulo
        '
        Me.LblCantidadArticulo.Location = New System.Drawing.Point(501, 10)
        Me.LblCantidadArticulo.Name = "LblCantidadArticulo"
        Me.LblCantidadArticulo.Size = New System.Drawing.Size(58, 13)
        Me.LblCantidadArticulo.TabIndex = 55
        Me.LblCantidadArticulo.Text = "Cantidad"
        '
        'LblDescArticulo
        '
        Me.LblDescArticulo.Location = New System.Drawing.Point(11, 39)
        Me.LblDescArticulo.Name = "LblDescArticulo"
        Me.LblDescArticulo.Size = New System.Drawing.Size(73, 13)
        Me.LblDescArticulo.TabIndex = 56
        Me.LblDescArticulo.Text = "Descripción"
        '
        'LblIDArticulo
        '
        Me.LblIDArticulo.Location = New System.Drawing.Point(11, 10)
        Me.LblIDArticulo.Name = "LblIDArticulo"
        Me.LblIDArticulo.Size = New System.Drawing.Size(50, 13)
        Me.LblIDArticulo.TabIndex = 57
        Me.LblIDArticulo.Text = "Artículo"
        '
        'BtnArticulo
        '
        Me.BtnArticulo.Icon = CType(resources.GetObject("BtnArticulo.Icon"), System.Drawing.Icon)
        Me.BtnArticulo.Location = New System.Drawing.Point(88, 8)
        Me.BtnArticulo.Name = "BtnArticulo"
        Me.BtnArticulo.Size = New System.Drawing.Size(17, 21)
        Me.BtnArticulo.TabIndex = 39
        Me.BtnArticulo.TabStop = False
        '
        'TxtDescArticulo
        '
        Me.TryDataBinding(Me.TxtDescArticulo, New System.Windows.Forms.Binding("Text", Me, "DescArticuloAux", True))
        Me.TxtDescArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.TxtDescArticulo.Location = New System.Drawing.Point(88, 37)
        Me.TxtDescArticulo.MaxLength = 300
        Me.TxtDescArticulo.Name = "TxtDescArticulo"
        Me.TxtDescArticulo.Size = New System.Drawing.Size(584, 21)
        Me.TxtDescArticulo.TabIndex = 42
        '
        'ULblIDArticulo
        '
        Me.TryDataBinding(Me.ULblIDArticulo, New System.Windows.Forms.Binding("Text", Me.AdvIDArticulo, "DescArticulo", True))
        Me.ULblIDArticulo.Location = New System.Drawing.Point(192, 8)
        Me.ULblIDArticulo.Name = "ULblIDArticulo"
        Me.ULblIDArticulo.Size = New System.Drawing.Size(296, 21)
        Me.ULblIDArticulo.TabIndex = 58
        '
        'AdvIDArticulo
        '
        Me.TryDataBinding(Me.AdvIDArticulo, New System.Windows.Forms.Binding("Text", Me, "IdArticulo", True))
        Me.AdvIDArticulo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDArticulo.EntityName = "Articulo"
        Me.AdvIDArticulo.Location = New System.Drawing.Point(110, 8)
        Me.AdvIDArticulo.MaxLength = 25
        Me.AdvIDArticulo.Name = "AdvIDArticulo"
        Me.AdvIDArticulo.PrimaryDataFields = "IdArticulo"
        Me.AdvIDArticulo.SecondaryDataFields = "IDArticulo"
        Me.AdvIDArticulo.Size = New System.Drawing.Size(80, 23)
        Me.AdvIDArticulo.TabIndex = 40
        '
        'TabPagePicOtros
        '
        Me.TabPagePicOtros.Controls.Add(Me.SplitOtrosDatos)
        Me.TabPagePicOtros.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicOtros.Name = "TabPagePicOtros"
        Me.TabPagePicOtros.Size = New System.Drawing.Size(742, 366)
        Me.TabPagePicOtros.TabStop = True
        Me.TabPagePicOtros.Text = "Otros Datos"
        '
        'SplitOtrosDatos
        '
        Me.SplitOtrosDatos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitOtrosDatos.Location = New System.Drawing.Point(0, 0)
        Me.SplitOtrosDatos.Name = "SplitOtrosDatos"
        Me.SplitOtrosDatos.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitOtrosDatos.Panel1
        '
        Me.SplitOtrosDatos.Panel1.Controls.Add(Me.SplitOtrosDatosFras)
        '
        'SplitOtrosDatos.Panel2
        '
        Me.SplitOtrosDatos.Panel2.Controls.Add(Me.PnlComentarios)
        Me.SplitOtrosDatos.Size = New System.Drawing.Size(742, 366)
        Me.SplitOtrosDatos.SplitterDistance = 154
        Me.SplitOtrosDatos.TabIndex = 47
        '
        'SplitOtrosDatosFras
        '
        Me.SplitOtrosDatosFras.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitOtrosDatosFras.Location = New System.Drawing.Point(0, 0)
        Me.SplitOtrosDatosFras.Name = "SplitOtrosDatosFras"
        '
        'SplitOtrosDatosFras.Panel1
        '
        Me.SplitOtrosDatosFras.Panel1.Controls.Add(Me.FrmFacturas)
        Me.SplitOtrosDatosFras.Panel2Collapsed = True
        Me.SplitOtrosDatosFras.Size = New System.Drawing.Size(742, 154)
        Me.SplitOtrosDatosFras.SplitterDistance = 247
        Me.SplitOtrosDatosFras.TabIndex = 47
        '
        'FrmFacturas
        '
        Me.FrmFacturas.Controls.Add(Me.GridFacturas)
        Me.FrmFacturas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FrmFacturas.Location = New System.Drawing.Point(0, 0)
        Me.FrmFacturas.Name = "FrmFacturas"
        Me.FrmFacturas.Size = New System.Drawing.Size(742, 154)
        Me.FrmFacturas.TabIndex = 45
        Me.FrmFacturas.TabStop = False
        Me.FrmFacturas.Text = "Facturas"
        '
        'GridFacturas
        '
        Me.GridFacturas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridFacturas.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GridFacturas.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        GridFacturas_DesignTimeLayout.LayoutString = resources.GetString("GridFacturas_DesignTimeLayout.LayoutString")
        Me.GridFacturas.DesignTimeLayout = GridFacturas_DesignTimeLayout
        Me.GridFacturas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFacturas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFacturas.EntityName = "ElementoAmortizableFCL"
        Me.GridFacturas.Location = New System.Drawing.Point(3, 17)
        Me.GridFacturas.Name = "GridFacturas"
        Me.GridFacturas.PrimaryDataFields = "IDElemento"
        Me.GridFacturas.SecondaryDataFields = "IDElemento"
        Me.GridFacturas.Size = New System.Drawing.Size(736, 134)
        Me.GridFacturas.TabIndex = 46
        Me.GridFacturas.Tag = "IdRec=4427:9498:6266:8125:5455:7838:5892:;"
        Me.GridFacturas.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridFacturas.ViewName = "vFrmFacturasElementosAmort"
        '
        'PnlComentarios
        '
        Me.PnlComentarios.Controls.Add(Me.FraComentarios)
        Me.PnlComentarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlComentarios.Location = New System.Drawing.Point(0, 0)
        Me.PnlComentarios.Name = "PnlComentarios"
        Me.PnlComentarios.Size = New System.Drawing.Size(742, 208)
        Me.PnlComentarios.TabIndex = 48
        '
        'FraComentarios
        '
        Me.FraComentarios.Controls.Add(Me.TxtComentarios)
        Me.FraComentarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraComentarios.Location = New System.Drawing.Point(0, 0)
        Me.FraComentarios.Name = "FraComentarios"
        Me.FraComentarios.Size = New System.Drawing.Size(742, 208)
        Me.FraComentarios.TabIndex = 49
        Me.FraComentarios.TabStop = False
        Me.FraComentarios.Text = "Comentarios"
        '
        'TxtComentarios
        '
        Me.TryDataBinding(Me.TxtComentarios, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.TxtComentarios.DisabledBackColor = System.Drawing.Color.White
        Me.TxtComentarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtComentarios.Location = New System.Drawing.Point(3, 17)
        Me.TxtComentarios.Multiline = True
        Me.TxtComentarios.Name = "TxtComentarios"
        Me.TxtComentarios.Size = New System.Drawing.Size(736, 188)
        Me.TxtComentarios.TabIndex = 48
        '
        'TabPagePicANALITICA
        '
        Me.TabPagePicANALITICA.Controls.Add(Me.SubGrid)
        Me.TabPagePicANALITICA.Controls.Add(Me.GridAnalitica)
        Me.TabPagePicANALITICA.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicANALITICA.Name = "TabPagePicANALITICA"
        Me.TabPagePicANALITICA.Size = New System.Drawing.Size(742, 366)
        Me.TabPagePicANALITICA.TabStop = True
        Me.TabPagePicANALITICA.Text = "Analítica"
        '
        'SubGrid
        '
        Me.SubGrid.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.EntireRow
        SubGrid_DesignTimeLayout.LayoutString = resources.GetString("SubGrid_DesignTimeLayout.LayoutString")
        Me.SubGrid.DesignTimeLayout = SubGrid_DesignTimeLayout
        Me.SubGrid.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.SubGrid.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.SubGrid.EntityName = Nothing
        Me.SubGrid.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.SubGrid.Location = New System.Drawing.Point(277, 299)
        Me.SubGrid.Name = "SubGrid"
        Me.SubGrid.PrimaryDataFields = Nothing
        Me.SubGrid.ScrollBars = Janus.Windows.GridEX.ScrollBars.None
        Me.SubGrid.SecondaryDataFields = Nothing
        Me.SubGrid.Size = New System.Drawing.Size(165, 21)
        Me.SubGrid.TabIndex = 51
        Me.SubGrid.ViewName = Nothing
        Me.SubGrid.Visible = False
        '
        'GridAnalitica
        '
        Me.GridAnalitica.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentroGestion", "CentroGestion", "IDCentroGestion")})
        GridAnalitica_DesignTimeLayout.LayoutString = resources.GetString("GridAnalitica_DesignTimeLayout.LayoutString")
        Me.GridAnalitica.DesignTimeLayout = GridAnalitica_DesignTimeLayout
        Me.GridAnalitica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAnalitica.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridAnalitica.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridAnalitica.EntityName = "ElementoAmortizAnalitica"
        Me.GridAnalitica.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridAnalitica.Location = New System.Drawing.Point(0, 0)
        Me.GridAnalitica.Name = "GridAnalitica"
        Me.GridAnalitica.PrimaryDataFields = "IDElemento"
        Me.GridAnalitica.SecondaryDataFields = "IDElemento"
        Me.GridAnalitica.Size = New System.Drawing.Size(742, 366)
        Me.GridAnalitica.TabIndex = 50
        Me.GridAnalitica.ViewName = "tbMaestroElementoAmortizAnalitica"
        '
        'TabPagePicSubvenciones
        '
        Me.TabPagePicSubvenciones.Controls.Add(Me.GridElementosElementos)
        Me.TabPagePicSubvenciones.Controls.Add(Me.GridElementosSubvenciones)
        Me.TabPagePicSubvenciones.Key = "Subs"
        Me.TabPagePicSubvenciones.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePicSubvenciones.Name = "TabPagePicSubvenciones"
        Me.TabPagePicSubvenciones.Size = New System.Drawing.Size(742, 366)
        Me.TabPagePicSubvenciones.TabStop = True
        Me.TabPagePicSubvenciones.Text = "Subvenciones"
        '
        'GridElementosElementos
        '
        Me.GridElementosElementos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDElemento", "ElementoAmortizable", "IDElemento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescElemento", "Descripcion")}), "vFrmElementoAmortizableNoSubvencion")})
        GridElementosElementos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridElementosElementos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridElementosElementos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridElementosElementos_DesignTimeLayout_Reference_0})
        GridElementosElementos_DesignTimeLayout.LayoutString = resources.GetString("GridElementosElementos_DesignTimeLayout.LayoutString")
        Me.GridElementosElementos.DesignTimeLayout = GridElementosElementos_DesignTimeLayout
        Me.GridElementosElementos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridElementosElementos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridElementosElementos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridElementosElementos.EntityName = "ElementoSubvencion"
        Me.GridElementosElementos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridElementosElementos.KeyField = "IDElementoSubvencion"
        Me.GridElementosElementos.Location = New System.Drawing.Point(0, 0)
        Me.GridElementosElementos.Name = "GridElementosElementos"
        Me.GridElementosElementos.PrimaryDataFields = "IDElemento"
        Me.GridElementosElementos.SecondaryDataFields = "IDSubvencion"
        Me.GridElementosElementos.Size = New System.Drawing.Size(742, 366)
        Me.GridElementosElementos.TabIndex = 52
        Me.GridElementosElementos.ViewName = "vFrmMntoElementoAmortizableElemento"
        '
        'GridElementosSubvenciones
        '
        Me.GridElementosSubvenciones.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDSubvencion", "ElementoAmortizable", "IDElemento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescElemento", "Descripcion")}), "vFrmElementoAmortizableSubvencion")})
        GridElementosSubvenciones_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridElementosSubvenciones_DesignTimeLayout_Reference_0.Instance"), Object)
        GridElementosSubvenciones_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridElementosSubvenciones_DesignTimeLayout_Reference_0})
        GridElementosSubvenciones_DesignTimeLayout.LayoutString = resources.GetString("GridElementosSubvenciones_DesignTimeLayout.LayoutString")
        Me.GridElementosSubvenciones.DesignTimeLayout = GridElementosSubvenciones_DesignTimeLayout
        Me.GridElementosSubvenciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridElementosSubvenciones.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridElementosSubvenciones.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridElementosSubvenciones.EntityName = "ElementoSubvencion"
        Me.GridElementosSubvenciones.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridElementosSubvenciones.KeyField = "IDElementoSubvencion"
        Me.GridElementosSubvenciones.Location = New System.Drawing.Point(0, 0)
        Me.GridElementosSubvenciones.Name = "GridElementosSubvenciones"
        Me.GridElementosSubvenciones.PrimaryDataFields = "IDElemento"
        Me.GridElementosSubvenciones.SecondaryDataFields = "IDElemento"
        Me.GridElementosSubvenciones.Size = New System.Drawing.Size(742, 366)
        Me.GridElementosSubvenciones.TabIndex = 52
        Me.GridElementosSubvenciones.ViewName = "vFrmMntoElementoAmortizableSubvencion"
        '
        'TabPagePICPlusvalias
        '
        Me.TabPagePICPlusvalias.Controls.Add(Me.FrmPlusvalías)
        Me.TabPagePICPlusvalias.Key = "Plusvalias"
        Me.TabPagePICPlusvalias.Location = New System.Drawing.Point(1, 21)
        Me.TabPagePICPlusvalias.Name = "TabPagePICPlusvalias"
        Me.TabPagePICPlusvalias.Size = New System.Drawing.Size(742, 366)
        Me.TabPagePICPlusvalias.TabStop = True
        Me.TabPagePICPlusvalias.Text = "Plusvalías"
        '
        'FrmPlusvalías
        '
        Me.FrmPlusvalías.Controls.Add(Me.LblPlusvaliaTotal)
        Me.FrmPlusvalías.Controls.Add(Me.NtbPlusvaliaTotal)
        Me.FrmPlusvalías.Controls.Add(Me.LblPlusvaliaNetoContable)
        Me.FrmPlusvalías.Controls.Add(Me.NtbPlusvaliaNetoContable)
        Me.FrmPlusvalías.Controls.Add(Me.LblPlusvaliaAmortizado)
        Me.FrmPlusvalías.Controls.Add(Me.NtbPlusvaliaAmortizado)
        Me.FrmPlusvalías.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmPlusvalías.Location = New System.Drawing.Point(0, 0)
        Me.FrmPlusvalías.Name = "FrmPlusvalías"
        Me.FrmPlusvalías.Size = New System.Drawing.Size(742, 112)
        Me.FrmPlusvalías.TabIndex = 54
        Me.FrmPlusvalías.TabStop = False
        Me.FrmPlusvalías.Text = "PlusValías"
        '
        'LblPlusvaliaTotal
        '
        Me.LblPlusvaliaTotal.Location = New System.Drawing.Point(8, 16)
        Me.LblPlusvaliaTotal.Name = "LblPlusvaliaTotal"
        Me.LblPlusvaliaTotal.Size = New System.Drawing.Size(67, 13)
        Me.LblPlusvaliaTotal.TabIndex = 0
        Me.LblPlusvaliaTotal.Text = "Valor Total"
        '
        'NtbPlusvaliaTotal
        '
        Me.TryDataBinding(Me.NtbPlusvaliaTotal, New System.Windows.Forms.Binding("Value", Me, "ValorTotalPlusvaliaA", True))
        Me.NtbPlusvaliaTotal.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPlusvaliaTotal.Location = New System.Drawing.Point(160, 16)
        Me.NtbPlusvaliaTotal.Name = "NtbPlusvaliaTotal"
        Me.NtbPlusvaliaTotal.Size = New System.Drawing.Size(104, 21)
        Me.NtbPlusvaliaTotal.TabIndex = 55
        '
        'LblPlusvaliaNetoContable
        '
        Me.LblPlusvaliaNetoContable.Location = New System.Drawing.Point(8, 80)
        Me.LblPlusvaliaNetoContable.Name = "LblPlusvaliaNetoContable"
        Me.LblPlusvaliaNetoContable.Size = New System.Drawing.Size(121, 13)
        Me.LblPlusvaliaNetoContable.TabIndex = 6
        Me.LblPlusvaliaNetoContable.Text = "Valor Neto Contable"
        '
        'NtbPlusvaliaNetoContable
        '
        Me.TryDataBinding(Me.NtbPlusvaliaNetoContable, New System.Windows.Forms.Binding("Value", Me, "ValorNetoContablePlusvaliaA", True))
        Me.NtbPlusvaliaNetoContable.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPlusvaliaNetoContable.Location = New System.Drawing.Point(160, 79)
        Me.NtbPlusvaliaNetoContable.Name = "NtbPlusvaliaNetoContable"
        Me.NtbPlusvaliaNetoContable.ReadOnly = True
        Me.NtbPlusvaliaNetoContable.Size = New System.Drawing.Size(104, 21)
        Me.NtbPlusvaliaNetoContable.TabIndex = 57
        '
        'LblPlusvaliaAmortizado
        '
        Me.LblPlusvaliaAmortizado.Location = New System.Drawing.Point(8, 48)
        Me.LblPlusvaliaAmortizado.Name = "LblPlusvaliaAmortizado"
        Me.LblPlusvaliaAmortizado.Size = New System.Drawing.Size(72, 13)
        Me.LblPlusvaliaAmortizado.TabIndex = 8
        Me.LblPlusvaliaAmortizado.Text = "Amortizado"
        '
        'NtbPlusvaliaAmortizado
        '
        Me.TryDataBinding(Me.NtbPlusvaliaAmortizado, New System.Windows.Forms.Binding("Value", Me, "ValorAmortizadoPlusvaliaA", True))
        Me.NtbPlusvaliaAmortizado.DisabledBackColor = System.Drawing.Color.White
        Me.NtbPlusvaliaAmortizado.Location = New System.Drawing.Point(160, 48)
        Me.NtbPlusvaliaAmortizado.Name = "NtbPlusvaliaAmortizado"
        Me.NtbPlusvaliaAmortizado.Size = New System.Drawing.Size(104, 21)
        Me.NtbPlusvaliaAmortizado.TabIndex = 56
        '
        'btnFiltro
        '
        Me.btnFiltro.Commands.AddRange(New Janus.Windows.UI.CommandBars.UICommand() {Me.btnAltas1, Me.btnBajas1, Me.btnTodos1})
        Me.btnFiltro.Enabled = Janus.Windows.UI.InheritableBoolean.False
        Me.btnFiltro.Icon = CType(resources.GetObject("btnFiltro.Icon"), System.Drawing.Icon)
        Me.btnFiltro.IsEditableControl = Janus.Windows.UI.InheritableBoolean.False
        Me.btnFiltro.Key = "btnFiltro"
        Me.btnFiltro.Name = "btnFiltro"
        Me.btnFiltro.ToolTipText = "Filtrar altas y bajas"
        '
        'btnAltas1
        '
        Me.btnAltas1.Key = "btnAltas"
        Me.btnAltas1.Name = "btnAltas1"
        '
        'btnBajas1
        '
        Me.btnBajas1.Key = "btnBajas"
        Me.btnBajas1.Name = "btnBajas1"
        '
        'btnTodos1
        '
        Me.btnTodos1.Key = "btnTodos"
        Me.btnTodos1.Name = "btnTodos1"
        '
        'btnFiltro1
        '
        Me.btnFiltro1.Key = "btnFiltro"
        Me.btnFiltro1.Name = "btnFiltro1"
        '
        'Separator8
        '
        Me.Separator8.CommandType = Janus.Windows.UI.CommandBars.CommandType.Separator
        Me.Separator8.Key = "Separator"
        Me.Separator8.Name = "Separator8"
        '
        'btnAltas
        '
        Me.btnAltas.Key = "btnAltas"
        Me.btnAltas.Name = "btnAltas"
        Me.btnAltas.Text = "Ver Elementos de Alta"
        '
        'btnBajas
        '
        Me.btnBajas.Key = "btnBajas"
        Me.btnBajas.Name = "btnBajas"
        Me.btnBajas.Text = "Ver Elementos de Baja"
        '
        'btnTodos
        '
        Me.btnTodos.Checked = Janus.Windows.UI.InheritableBoolean.True
        Me.btnTodos.Key = "btnTodos"
        Me.btnTodos.Name = "btnTodos"
        Me.btnTodos.Text = "Ver Todos los Elementos"
        '
        'FrmCabecera
        '
        Me.FrmCabecera.Controls.Add(Me.FrmBaja)
        Me.FrmCabecera.Controls.Add(Me.FrmInfoAdicional)
        Me.FrmCabecera.Controls.Add(Me.LblGrupoAmort)
        Me.FrmCabecera.Controls.Add(Me.LblInmovilizado)
        Me.FrmCabecera.Controls.Add(Me.LblIDElemento)
        Me.FrmCabecera.Controls.Add(Me.LblFechaCompra)
        Me.FrmCabecera.Controls.Add(Me.ClbFechaCompra)
        Me.FrmCabecera.Controls.Add(Me.LblDescElemento)
        Me.FrmCabecera.Controls.Add(Me.CntIDElemento)
        Me.FrmCabecera.Controls.Add(Me.LblIDEstado)
        Me.FrmCabecera.Controls.Add(Me.LblEstado)
        Me.FrmCabecera.Controls.Add(Me.AdvIDEstado)
        Me.FrmCabecera.Controls.Add(Me.LblIDGrupoAmort)
        Me.FrmCabecera.Controls.Add(Me.AdvIDGrupoAmort)
        Me.FrmCabecera.Controls.Add(Me.LblIDInmovilizado)
        Me.FrmCabecera.Controls.Add(Me.AdvIDInmovilizado)
        Me.FrmCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.FrmCabecera.Location = New System.Drawing.Point(0, 0)
        Me.FrmCabecera.Name = "FrmCabecera"
        Me.FrmCabecera.Size = New System.Drawing.Size(744, 192)
        Me.FrmCabecera.TabIndex = 1
        Me.FrmCabecera.TabStop = False
        Me.FrmCabecera.Text = "Datos Elemento"
        '
        'FrmBaja
        '
        Me.FrmBaja.Controls.Add(Me.LblFechaBaja)
        Me.FrmBaja.Controls.Add(Me.ClbFechaBaja)
        Me.FrmBaja.Controls.Add(Me.LblBaja)
        Me.FrmBaja.Location = New System.Drawing.Point(8, 112)
        Me.FrmBaja.Name = "FrmBaja"
        Me.FrmBaja.Size = New System.Drawing.Size(208, 72)
        Me.FrmBaja.TabIndex = 115
        Me.FrmBaja.Visible = False
        '
        'LblFechaBaja
        '
        Me.LblFechaBaja.Location = New System.Drawing.Point(4, 40)
        Me.LblFechaBaja.Name = "LblFechaBaja"
        Me.LblFechaBaja.Size = New System.Drawing.Size(70, 13)
        Me.LblFechaBaja.TabIndex = 103
        Me.LblFechaBaja.Text = "Fecha Baja"
        Me.LblFechaBaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ClbFechaBaja
        '
        Me.TryDataBinding(Me.ClbFechaBaja, New System.Windows.Forms.Binding("BindableValue", Me, "FechaBaja", True))
        Me.ClbFechaBaja.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaBaja.Location = New System.Drawing.Point(104, 40)
        Me.ClbFechaBaja.Name = "ClbFechaBaja"
        Me.ClbFechaBaja.ReadOnly = True
        Me.ClbFechaBaja.ShowDropDown = False
        Me.ClbFechaBaja.Size = New System.Drawing.Size(88, 21)
        Me.ClbFechaBaja.TabIndex = 101
        '
        'LblBaja
        '
        Me.LblBaja.Location = New System.Drawing.Point(3, 8)
        Me.LblBaja.Name = "LblBaja"
        Me.LblBaja.Size = New System.Drawing.Size(36, 13)
        Me.LblBaja.TabIndex = 113
        Me.LblBaja.Text = "BAJA"
        Me.LblBaja.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LblBaja.Visible = False
        '
        'FrmInfoAdicional
        '
        Me.FrmInfoAdicional.Controls.Add(Me.LblActivo)
        Me.FrmInfoAdicional.Controls.Add(Me.AdvIDActivo)
        Me.FrmInfoAdicional.Controls.Add(Me.ULblIDActivo)
        Me.FrmInfoAdicional.Controls.Add(Me.LblCentroGestion)
        Me.FrmInfoAdicional.Controls.Add(Me.AdvIDCentroGestion)
        Me.FrmInfoAdicional.Controls.Add(Me.ULblIDCentroGestion)
        Me.FrmInfoAdicional.Controls.Add(Me.LblTipoElemento)
        Me.FrmInfoAdicional.Controls.Add(Me.LblFamiliaElemento)
        Me.FrmInfoAdicional.Controls.Add(Me.AdvTipoElemento)
        Me.FrmInfoAdicional.Controls.Add(Me.ULblTipoElemento)
        Me.FrmInfoAdicional.Controls.Add(Me.AdvFamiliaElemento)
        Me.FrmInfoAdicional.Controls.Add(Me.ULblFamiliaElemento)
        Me.FrmInfoAdicional.Controls.Add(Me.ChkSubvencion)
        Me.FrmInfoAdicional.Location = New System.Drawing.Point(376, 40)
        Me.FrmInfoAdicional.Name = "FrmInfoAdicional"
        Me.FrmInfoAdicional.Size = New System.Drawing.Size(360, 144)
        Me.FrmInfoAdicional.TabIndex = 6
        Me.FrmInfoAdicional.TabStop = False
        Me.FrmInfoAdicional.Text = "Información Adicional"
        '
        'LblActivo
        '
        Me.LblActivo.Location = New System.Drawing.Point(8, 24)
        Me.LblActivo.Name = "LblActivo"
        Me.LblActivo.Size = New System.Drawing.Size(42, 13)
        Me.LblActivo.TabIndex = 110
        Me.LblActivo.Text = "Activo"
        '
        'AdvIDActivo
        '
        Me.TryDataBinding(Me.AdvIDActivo, New System.Windows.Forms.Binding("Text", Me, "IDActivo", True))
        Me.AdvIDActivo.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDActivo.EntityName = "Activo"
        Me.AdvIDActivo.Location = New System.Drawing.Point(104, 24)
        Me.AdvIDActivo.Name = "AdvIDActivo"
        Me.AdvIDActivo.PrimaryDataFields = "IDActivo"
        Me.AdvIDActivo.SecondaryDataFields = "IDActivo"
        Me.AdvIDActivo.Size = New System.Drawing.Size(89, 23)
        Me.AdvIDActivo.TabIndex = 6
        '
        'ULblIDActivo
        '
        Me.TryDataBinding(Me.ULblIDActivo, New System.Windows.Forms.Binding("Text", Me.AdvIDActivo, "DescActivo", True))
        Me.ULblIDActivo.Location = New System.Drawing.Point(200, 24)
        Me.ULblIDActivo.Name = "ULblIDActivo"
        Me.ULblIDActivo.Size = New System.Drawing.Size(152, 21)
        Me.ULblIDActivo.TabIndex = 106
        '
        'LblCentroGestion
        '
        Me.LblCentroGestion.Location = New System.Drawing.Point(8, 48)
        Me.LblCentroGestion.Name = "LblCentroGestion"
        Me.LblCentroGestion.Size = New System.Drawing.Size(93, 13)
        Me.LblCentroGestion.TabIndex = 112
        Me.LblCentroGestion.Text = "Centro Gestión"
        '
        'AdvIDCentroGestion
        '
        Me.TryDataBinding(Me.AdvIDCentroGestion, New System.Windows.Forms.Binding("Text", Me, "IdCentroGestion", True))
        Me.AdvIDCentroGestion.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCentroGestion.EntityName = "CentroGestion"
        Me.AdvIDCentroGestion.Location = New System.Drawing.Point(104, 48)
        Me.AdvIDCentroGestion.Name = "AdvIDCentroGestion"
        Me.AdvIDCentroGestion.PrimaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.SecondaryDataFields = "IDCentroGestion"
        Me.AdvIDCentroGestion.Size = New System.Drawing.Size(89, 23)
        Me.AdvIDCentroGestion.TabIndex = 7
        '
        'ULblIDCentroGestion
        '
        Me.TryDataBinding(Me.ULblIDCentroGestion, New System.Windows.Forms.Binding("Text", Me.AdvIDCentroGestion, "DescCentroGestion", True))
        Me.ULblIDCentroGestion.Location = New System.Drawing.Point(200, 48)
        Me.ULblIDCentroGestion.Name = "ULblIDCentroGestion"
        Me.ULblIDCentroGestion.Size = New System.Drawing.Size(152, 21)
        Me.ULblIDCentroGestion.TabIndex = 101
        '
        'LblTipoElemento
        '
        Me.LblTipoElemento.Location = New System.Drawing.Point(8, 72)
        Me.LblTipoElemento.Name = "LblTipoElemento"
        Me.LblTipoElemento.Size = New System.Drawing.Size(88, 13)
        Me.LblTipoElemento.TabIndex = 97
        Me.LblTipoElemento.Text = "Tipo Elemento"
        '
        'LblFamiliaElemento
        '
        Me.LblFamiliaElemento.Location = New System.Drawing.Point(8, 96)
        Me.LblFamiliaElemento.Name = "LblFamiliaElemento"
        Me.LblFamiliaElemento.Size = New System.Drawing.Size(87, 13)
        Me.LblFamiliaElemento.TabIndex = 95
        Me.LblFamiliaElemento.Text = "Fam.Elemento"
        '
        'AdvTipoElemento
        '
        Me.TryDataBinding(Me.AdvTipoElemento, New System.Windows.Forms.Binding("Text", Me, "IDTipoElemento", True))
        Me.AdvTipoElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvTipoElemento.EntityName = "TipoElemento"
        Me.AdvTipoElemento.Location = New System.Drawing.Point(104, 72)
        Me.AdvTipoElemento.Name = "AdvTipoElemento"
        Me.AdvTipoElemento.PrimaryDataFields = "IDTipoElemento"
        Me.AdvTipoElemento.SecondaryDataFields = "IDTipoElemento"
        Me.AdvTipoElemento.Size = New System.Drawing.Size(88, 23)
        Me.AdvTipoElemento.TabIndex = 8
        '
        'ULblTipoElemento
        '
        Me.TryDataBinding(Me.ULblTipoElemento, New System.Windows.Forms.Binding("Text", Me.AdvTipoElemento, "DescTipoElemento", True))
        Me.ULblTipoElemento.Location = New System.Drawing.Point(200, 72)
        Me.ULblTipoElemento.Name = "ULblTipoElemento"
        Me.ULblTipoElemento.Size = New System.Drawing.Size(152, 21)
        Me.ULblTipoElemento.TabIndex = 98
        '
        'AdvFamiliaElemento
        '
        Me.TryDataBinding(Me.AdvFamiliaElemento, New System.Windows.Forms.Binding("Text", Me, "IDFamiliaElemento", True))
        Me.AdvFamiliaElemento.DisabledBackColor = System.Drawing.Color.White
        Me.AdvFamiliaElemento.EntityName = "FamiliaElemento"
        Me.AdvFamiliaElemento.Location = New System.Drawing.Point(104, 96)
        Me.AdvFamiliaElemento.Name = "AdvFamiliaElemento"
        Me.AdvFamiliaElemento.PrimaryDataFields = "IDFamiliaElemento"
        Me.AdvFamiliaElemento.SecondaryDataFields = "IDFamiliaElemento"
        Me.AdvFamiliaElemento.Size = New System.Drawing.Size(88, 23)
        Me.AdvFamiliaElemento.TabIndex = 9
        '
        'ULblFamiliaElemento
        '
        Me.ULblFamiliaElemento.Location = New System.Drawing.Point(200, 96)
        Me.ULblFamiliaElemento.Name = "ULblFamiliaElemento"
        Me.ULblFamiliaElemento.Size = New System.Drawing.Size(152, 21)
        Me.ULblFamiliaElemento.TabIndex = 96
        '
        'ChkSubvencion
        '
        Me.ChkSubvencion.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TryDataBinding(Me.ChkSubvencion, New System.Windows.Forms.Binding("BindableValue", Me, "Subvencion", True))
        Me.ChkSubvencion.Enabled = False
        Me.ChkSubvencion.Location = New System.Drawing.Point(8, 120)
        Me.ChkSubvencion.Name = "ChkSubvencion"
        Me.ChkSubvencion.Size = New System.Drawing.Size(112, 21)
        Me.ChkSubvencion.TabIndex = 10
        Me.ChkSubvencion.Text = "Subvención"
        '
        'LblGrupoAmort
        '
        Me.LblGrupoAmort.Location = New System.Drawing.Point(8, 64)
        Me.LblGrupoAmort.Name = "LblGrupoAmort"
        Me.LblGrupoAmort.Size = New System.Drawing.Size(94, 13)
        Me.LblGrupoAmort.TabIndex = 111
        Me.LblGrupoAmort.Text = "Grupo Amortiz."
        '
        'LblInmovilizado
        '
        Me.LblInmovilizado.Location = New System.Drawing.Point(8, 40)
        Me.LblInmovilizado.Name = "LblInmovilizado"
        Me.LblInmovilizado.Size = New System.Drawing.Size(80, 13)
        Me.LblInmovilizado.TabIndex = 109
        Me.LblInmovilizado.Text = "Inmovilizado"
        '
        'LblIDElemento
        '
        Me.LblIDElemento.Location = New System.Drawing.Point(8, 16)
        Me.LblIDElemento.Name = "LblIDElemento"
        Me.LblIDElemento.Size = New System.Drawing.Size(60, 13)
        Me.LblIDElemento.TabIndex = 108
        Me.LblIDElemento.Text = "Elemento"
        '
        'LblFechaCompra
        '
        Me.LblFechaCompra.Location = New System.Drawing.Point(512, 16)
        Me.LblFechaCompra.Name = "LblFechaCompra"
        Me.LblFechaCompra.Size = New System.Drawing.Size(90, 13)
        Me.LblFechaCompra.TabIndex = 102
        Me.LblFechaCompra.Text = "Fecha Compra"
        '
        'ClbFechaCompra
        '
        Me.TryDataBinding(Me.ClbFechaCompra, New System.Windows.Forms.Binding("BindableValue", Me, "FechaCompra", True))
        Me.ClbFechaCompra.DisabledBackColor = System.Drawing.Color.White
        Me.ClbFechaCompra.Location = New System.Drawing.Point(624, 16)
        Me.ClbFechaCompra.Name = "ClbFechaCompra"
        Me.ClbFechaCompra.Size = New System.Drawing.Size(112, 21)
        Me.ClbFechaCompra.TabIndex = 2
        '
        'LblDescElemento
        '
        Me.TryDataBinding(Me.LblDescElemento, New System.Windows.Forms.Binding("Text", Me, "DescElemento", True))
        Me.LblDescElemento.DisabledBackColor = System.Drawing.Color.White
        Me.LblDescElemento.Location = New System.Drawing.Point(200, 16)
        Me.LblDescElemento.Name = "LblDescElemento"
        Me.LblDescElemento.Size = New System.Drawing.Size(296, 21)
        Me.LblDescElemento.TabIndex = 1
        '
        'CntIDElemento
        '
        Me.TryDataBinding(Me.CntIDElemento, New System.Windows.Forms.Binding("Text", Me, "IDElemento", True))
        Me.CntIDElemento.DisabledBackColor = System.Drawing.Color.White
        Me.CntIDElemento.Location = New System.Drawing.Point(104, 16)
        Me.CntIDElemento.Name = "CntIDElemento"
        Me.CntIDElemento.Size = New System.Drawing.Size(89, 23)
        Me.CntIDElemento.TabIndex = 0
        '
        'LblIDEstado
        '
        Me.LblIDEstado.Location = New System.Drawing.Point(8, 88)
        Me.LblIDEstado.Name = "LblIDEstado"
        Me.LblIDEstado.Size = New System.Drawing.Size(45, 13)
        Me.LblIDEstado.TabIndex = 103
        Me.LblIDEstado.Text = "Estado"
        '
        'LblEstado
        '
        Me.TryDataBinding(Me.LblEstado, New System.Windows.Forms.Binding("Text", Me.AdvIDEstado, "DescEstado", True))
        Me.LblEstado.Location = New System.Drawing.Point(200, 88)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(168, 21)
        Me.LblEstado.TabIndex = 104
        '
        'AdvIDEstado
        '
        Me.TryDataBinding(Me.AdvIDEstado, New System.Windows.Forms.Binding("Value", Me, "IDEstado", True))
        Me.AdvIDEstado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDEstado.EntityName = "EstadoAmortizacion"
        Me.AdvIDEstado.Location = New System.Drawing.Point(104, 88)
        Me.AdvIDEstado.Name = "AdvIDEstado"
        Me.AdvIDEstado.PrimaryDataFields = "IDEstado"
        Me.AdvIDEstado.SecondaryDataFields = "IDEstado"
        Me.AdvIDEstado.Size = New System.Drawing.Size(88, 23)
        Me.AdvIDEstado.TabIndex = 5
        '
        'LblIDGrupoAmort
        '
        Me.TryDataBinding(Me.LblIDGrupoAmort, New System.Windows.Forms.Binding("Text", Me.AdvIDGrupoAmort, "DescGrupoAmortiz", True))
        Me.LblIDGrupoAmort.Location = New System.Drawing.Point(200, 64)
        Me.LblIDGrupoAmort.Name = "LblIDGrupoAmort"
        Me.LblIDGrupoAmort.Size = New System.Drawing.Size(168, 21)
        Me.LblIDGrupoAmort.TabIndex = 105
        '
        'AdvIDGrupoAmort
        '
        Me.TryDataBinding(Me.AdvIDGrupoAmort, New System.Windows.Forms.Binding("Text", Me, "IDGrupoAmortizacion", True))
        Me.AdvIDGrupoAmort.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDGrupoAmort.EntityName = "GrupoAmortizacion"
        Me.AdvIDGrupoAmort.Location = New System.Drawing.Point(104, 64)
        Me.AdvIDGrupoAmort.Name = "AdvIDGrupoAmort"
        Me.AdvIDGrupoAmort.PrimaryDataFields = "IDGrupoAmortizacion"
        Me.AdvIDGrupoAmort.SecondaryDataFields = "IDGrupoAmortiz"
        Me.AdvIDGrupoAmort.Size = New System.Drawing.Size(89, 23)
        Me.AdvIDGrupoAmort.TabIndex = 4
        '
        'LblIDInmovilizado
        '
        Me.TryDataBinding(Me.LblIDInmovilizado, New System.Windows.Forms.Binding("Text", Me.AdvIDInmovilizado, "DescInmovilizado", True))
        Me.LblIDInmovilizado.Location = New System.Drawing.Point(200, 40)
        Me.LblIDInmovilizado.Name = "LblIDInmovilizado"
        Me.LblIDInmovilizado.Size = New System.Drawing.Size(168, 21)
        Me.LblIDInmovilizado.TabIndex = 107
        '
        'AdvIDInmovilizado
        '
        Me.TryDataBinding(Me.AdvIDInmovilizado, New System.Windows.Forms.Binding("Text", Me, "IDInmovilizado", True))
        Me.AdvIDInmovilizado.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDInmovilizado.EntityName = "Inmovilizado"
        Me.AdvIDInmovilizado.Location = New System.Drawing.Point(104, 40)
        Me.AdvIDInmovilizado.Name = "AdvIDInmovilizado"
        Me.AdvIDInmovilizado.PrimaryDataFields = "IDInmovilizado"
        Me.AdvIDInmovilizado.SecondaryDataFields = "IDInmovilizado"
        Me.AdvIDInmovilizado.Size = New System.Drawing.Size(89, 23)
        Me.AdvIDInmovilizado.TabIndex = 3
        '
        'MntoElemAmortizables
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(752, 653)
        Me.EntityName = "ElementoAmortizable"
        Me.Name = "MntoElemAmortizables"
        Me.NavigationFields = "IDElemento"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ViewName = "frmMntoElemAmortizables"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabElemAmort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabElemAmort.ResumeLayout(False)
        Me.TabPagePicDatosGenerales.ResumeLayout(False)
        Me.FrmDotaciones.ResumeLayout(False)
        Me.FrmDotaciones.PerformLayout()
        Me.FrmDatosAmort.ResumeLayout(False)
        Me.FrmDatosAmort.PerformLayout()
        Me.TabPagePicCambioCond.ResumeLayout(False)
        CType(Me.GridRevalorizaciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlCambioCondiciones.ResumeLayout(False)
        Me.TabPagePicUbicacion.ResumeLayout(False)
        CType(Me.GridUbicacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlUbicación.ResumeLayout(False)
        Me.PnlUbicación.PerformLayout()
        Me.TabPagePicOtros.ResumeLayout(False)
        Me.SplitOtrosDatos.Panel1.ResumeLayout(False)
        Me.SplitOtrosDatos.Panel2.ResumeLayout(False)
        Me.SplitOtrosDatos.ResumeLayout(False)
        Me.SplitOtrosDatosFras.Panel1.ResumeLayout(False)
        Me.SplitOtrosDatosFras.ResumeLayout(False)
        Me.FrmFacturas.ResumeLayout(False)
        CType(Me.GridFacturas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnlComentarios.ResumeLayout(False)
        Me.FraComentarios.ResumeLayout(False)
        Me.FraComentarios.PerformLayout()
        Me.TabPagePicANALITICA.ResumeLayout(False)
        CType(Me.SubGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAnalitica, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePicSubvenciones.ResumeLayout(False)
        CType(Me.GridElementosElementos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridElementosSubvenciones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagePICPlusvalias.ResumeLayout(False)
        Me.FrmPlusvalías.ResumeLayout(False)
        Me.FrmPlusvalías.PerformLayout()
        Me.FrmCabecera.ResumeLayout(False)
        Me.FrmCabecera.PerformLayout()
        Me.FrmBaja.ResumeLayout(False)
        Me.FrmBaja.PerformLayout()
        Me.FrmInfoAdicional.ResumeLayout(False)
        Me.FrmInfoAdicional.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
