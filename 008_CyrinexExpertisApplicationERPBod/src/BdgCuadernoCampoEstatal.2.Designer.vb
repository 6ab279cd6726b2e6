Partial Class BdgCuadernoCampoEstatal
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim cboEstado_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridCentros_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridAsesores_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridOperarios_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim GridOperarios_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgCuadernoCampoEstatal))
        Dim GridFitoParcela_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridZonas_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridFincasSigpac_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim GridFincasSigpac_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridPostcosecha_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridLocales_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridTransporte_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridParcelaAsesorada_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridSemilla_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridAnalisisFitosanitarios_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridVentas_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Dim GridFertilizacion_DesignTimeLayout As New Janus.Windows.GridEX.GridEXLayout
        Me.PanelCabecera = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.cboEstado = New Cyrinex.Expertis.Engine.UI.ComboBox()
        Me.lblEstado = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDescCuaderno = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblDescCuaderno = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaHasta = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaHasta = New Cyrinex.Expertis.Engine.UI.Label()
        Me.clbFechaDesde = New Cyrinex.Expertis.Engine.UI.CalendarBox()
        Me.LblFechaDesde = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblCuaderno = New Cyrinex.Expertis.Engine.UI.Label()
        Me.ctbIDCuaderno = New Cyrinex.Expertis.Engine.UI.CounterTextBox()
        Me.PanelTabsCuaderno = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.TabCuadernoCampoEstatal = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.UiTabPageGeneral = New Janus.Windows.UI.Tab.UITabPage()
        Me.FraRepresentanteExplotacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtEmailRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblEmailRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTelefonoRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTelefonoRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTipoRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTipoRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtProvinciaRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblProvinciaRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCodPostalRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblCodPostalRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPoblacionRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblPoblacionRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDireccionRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblDireccionRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCifRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblCifRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNombreRepresentante = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblNombreRepresentante = New Cyrinex.Expertis.Engine.UI.Label()
        Me.FraExplotacion = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtEmailExplotacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblEmailExplotacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTelefonoMovilExplotacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTelefonoMovilExplotacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtTelefonoFijoExplotacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblTelefonoFijoExplotacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtProvinciaExplotacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblProvinciaExplotacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtCodPostalExplotacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblCodPostalExplotacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtPoblacionExplotacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblPoblacionExplotacion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtDireccionExplotacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtDireccion = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNRegistroNacional = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblNRegNacional = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtNRegistroAutonomico = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.txtNIFExplotacion = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.LblNIF = New Cyrinex.Expertis.Engine.UI.Label()
        Me.LblRegistroExp = New Cyrinex.Expertis.Engine.UI.Label()
        Me.txtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox()
        Me.lblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label()
        Me.UiTabPageInfGeneral = New Janus.Windows.UI.Tab.UITabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.GridOperarios = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.GridCentros = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.GridAsesores = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageFincas = New Janus.Windows.UI.Tab.UITabPage()
        Me.TabFincasZonas = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.UiTabPageFinca = New Janus.Windows.UI.Tab.UITabPage()
        Me.PanelFincas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridFincasSigpac = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageZona = New Janus.Windows.UI.Tab.UITabPage()
        Me.PanelZonas = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.GridZonas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageTratFitosanitarios = New Janus.Windows.UI.Tab.UITabPage()
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel()
        Me.TabFitosanitario = New Cyrinex.Expertis.Engine.UI.Tab()
        Me.UiTabPageParcela = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridFitoParcela = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageParcelaAsesorada = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridParcelaAsesorada = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageSemilla = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridSemilla = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPagePostcosecha = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridPostcosecha = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageLocales = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridLocales = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageTansporte = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridTransporte = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.fraFitosanitarios = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.ChkTransporte = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkLocales = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkPostcosecha = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.ChkSemilla = New Cyrinex.Expertis.Engine.UI.CheckBox()
        Me.UiTabPageAnalisisFitosanitarios = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridAnalisisFitosanitarios = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageVentas = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridVentas = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.UiTabPageFertilizacion = New Janus.Windows.UI.Tab.UITabPage()
        Me.GridFertilizacion = New Cyrinex.Expertis.Engine.UI.Grid()
        Me.Observaciones = New Janus.Windows.UI.Tab.UITabPage()
        Me.FraObservaciones = New Cyrinex.Expertis.Engine.UI.Frame()
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox()
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.suspendlayout()
        Me.PanelCabecera.suspendlayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTabsCuaderno.suspendlayout()
        CType(Me.TabCuadernoCampoEstatal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCuadernoCampoEstatal.SuspendLayout()
        Me.UiTabPageGeneral.SuspendLayout()
        Me.FraRepresentanteExplotacion.SuspendLayout()
        Me.FraExplotacion.SuspendLayout()
        Me.UiTabPageInfGeneral.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.GridOperarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.GridCentros, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridAsesores, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageFincas.SuspendLayout()
        CType(Me.TabFincasZonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFincasZonas.SuspendLayout()
        Me.UiTabPageFinca.SuspendLayout()
        Me.PanelFincas.suspendlayout()
        CType(Me.GridFincasSigpac, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageZona.SuspendLayout()
        Me.PanelZonas.suspendlayout()
        CType(Me.GridZonas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageTratFitosanitarios.SuspendLayout()
        Me.Panel2.suspendlayout()
        CType(Me.TabFitosanitario, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFitosanitario.SuspendLayout()
        Me.UiTabPageParcela.SuspendLayout()
        CType(Me.GridFitoParcela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageParcelaAsesorada.SuspendLayout()
        CType(Me.GridParcelaAsesorada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageSemilla.SuspendLayout()
        CType(Me.GridSemilla, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPagePostcosecha.SuspendLayout()
        CType(Me.GridPostcosecha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageLocales.SuspendLayout()
        CType(Me.GridLocales, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageTansporte.SuspendLayout()
        CType(Me.GridTransporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraFitosanitarios.SuspendLayout()
        Me.UiTabPageAnalisisFitosanitarios.SuspendLayout()
        CType(Me.GridAnalisisFitosanitarios, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageVentas.SuspendLayout()
        CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageFertilizacion.SuspendLayout()
        CType(Me.GridFertilizacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Observaciones.SuspendLayout()
        Me.FraObservaciones.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(716, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.PanelTabsCuaderno)
        Me.MainPanel.Controls.Add(Me.PanelCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(708, 451)
        '
        'PanelCabecera
        '
        Me.PanelCabecera.Controls.Add(Me.cboEstado)
        Me.PanelCabecera.Controls.Add(Me.lblEstado)
        Me.PanelCabecera.Controls.Add(Me.txtDescCuaderno)
        Me.PanelCabecera.Controls.Add(Me.LblDescCuaderno)
        Me.PanelCabecera.Controls.Add(Me.clbFechaHasta)
        Me.PanelCabecera.Controls.Add(Me.LblFechaHasta)
        Me.PanelCabecera.Controls.Add(Me.clbFechaDesde)
        Me.PanelCabecera.Controls.Add(Me.LblFechaDesde)
        Me.PanelCabecera.Controls.Add(Me.LblCuaderno)
        Me.PanelCabecera.Controls.Add(Me.ctbIDCuaderno)
        Me.PanelCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PanelCabecera.Name = "PanelCabecera"
        Me.PanelCabecera.Size = New System.Drawing.Size(708, 76)
        Me.PanelCabecera.TabIndex = 0
        '
        'cboEstado
        '
        Me.TryDataBinding(Me.cboEstado, New System.Windows.Forms.Binding("Value", Me, "IDCuadernoEstado", True))
        cboEstado_DesignTimeLayout.LayoutString = resources.GetString("cboEstado_DesignTimeLayout.LayoutString")
        Me.cboEstado.DesignTimeLayout = cboEstado_DesignTimeLayout
        Me.cboEstado.DisabledBackColor = System.Drawing.Color.White
        Me.cboEstado.EntityName = "BdgDeclaracionEstado"
        Me.cboEstado.Location = New System.Drawing.Point(470, 46)
        Me.cboEstado.Name = "cboEstado"
        Me.cboEstado.PrimaryDataFields = "IDCuadernoEstado"
        Me.cboEstado.SecondaryDataFields = "IDDeclaracionEstado"
        Me.cboEstado.SelectedIndex = -1
        Me.cboEstado.SelectedItem = Nothing
        Me.cboEstado.Size = New System.Drawing.Size(200, 21)
        Me.cboEstado.TabIndex = 4
        '
        'lblEstado
        '
        Me.lblEstado.Location = New System.Drawing.Point(419, 50)
        Me.lblEstado.Name = "lblEstado"
        Me.lblEstado.Size = New System.Drawing.Size(45, 13)
        Me.lblEstado.TabIndex = 23
        Me.lblEstado.Text = "Estado"
        '
        'txtDescCuaderno
        '
        Me.TryDataBinding(Me.txtDescCuaderno, New System.Windows.Forms.Binding("Text", Me, "DescCuaderno", True))
        Me.txtDescCuaderno.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescCuaderno.Location = New System.Drawing.Point(304, 14)
        Me.txtDescCuaderno.Name = "txtDescCuaderno"
        Me.txtDescCuaderno.Size = New System.Drawing.Size(366, 21)
        Me.txtDescCuaderno.TabIndex = 1
        '
        'LblDescCuaderno
        '
        Me.LblDescCuaderno.Location = New System.Drawing.Point(222, 18)
        Me.LblDescCuaderno.Name = "LblDescCuaderno"
        Me.LblDescCuaderno.Size = New System.Drawing.Size(73, 13)
        Me.LblDescCuaderno.TabIndex = 10
        Me.LblDescCuaderno.Text = "Descripción"
        '
        'clbFechaHasta
        '
        Me.TryDataBinding(Me.clbFechaHasta, New System.Windows.Forms.Binding("BindableValue", Me, "FechaHasta", True))
        Me.clbFechaHasta.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaHasta.Location = New System.Drawing.Point(304, 46)
        Me.clbFechaHasta.Name = "clbFechaHasta"
        Me.clbFechaHasta.Size = New System.Drawing.Size(100, 21)
        Me.clbFechaHasta.TabIndex = 3
        '
        'LblFechaHasta
        '
        Me.LblFechaHasta.Location = New System.Drawing.Point(222, 49)
        Me.LblFechaHasta.Name = "LblFechaHasta"
        Me.LblFechaHasta.Size = New System.Drawing.Size(76, 13)
        Me.LblFechaHasta.TabIndex = 8
        Me.LblFechaHasta.Text = "Fecha Hasta"
        '
        'clbFechaDesde
        '
        Me.TryDataBinding(Me.clbFechaDesde, New System.Windows.Forms.Binding("BindableValue", Me, "FechaDesde", True))
        Me.clbFechaDesde.DisabledBackColor = System.Drawing.Color.White
        Me.clbFechaDesde.Location = New System.Drawing.Point(104, 46)
        Me.clbFechaDesde.Name = "clbFechaDesde"
        Me.clbFechaDesde.Size = New System.Drawing.Size(112, 21)
        Me.clbFechaDesde.TabIndex = 2
        '
        'LblFechaDesde
        '
        Me.LblFechaDesde.Location = New System.Drawing.Point(8, 49)
        Me.LblFechaDesde.Name = "LblFechaDesde"
        Me.LblFechaDesde.Size = New System.Drawing.Size(80, 13)
        Me.LblFechaDesde.TabIndex = 5
        Me.LblFechaDesde.Text = "Fecha Desde"
        '
        'LblCuaderno
        '
        Me.LblCuaderno.Location = New System.Drawing.Point(8, 18)
        Me.LblCuaderno.Name = "LblCuaderno"
        Me.LblCuaderno.Size = New System.Drawing.Size(63, 13)
        Me.LblCuaderno.TabIndex = 1
        Me.LblCuaderno.Text = "Cuaderno"
        '
        'ctbIDCuaderno
        '
        Me.TryDataBinding(Me.ctbIDCuaderno, New System.Windows.Forms.Binding("Text", Me, "NCuaderno", True))
        Me.ctbIDCuaderno.DisabledBackColor = System.Drawing.Color.White
        Me.ctbIDCuaderno.Location = New System.Drawing.Point(104, 13)
        Me.ctbIDCuaderno.Name = "ctbIDCuaderno"
        Me.ctbIDCuaderno.Size = New System.Drawing.Size(112, 23)
        Me.ctbIDCuaderno.TabIndex = 0
        '
        'PanelTabsCuaderno
        '
        Me.PanelTabsCuaderno.Controls.Add(Me.TabCuadernoCampoEstatal)
        Me.PanelTabsCuaderno.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTabsCuaderno.Location = New System.Drawing.Point(0, 76)
        Me.PanelTabsCuaderno.Name = "PanelTabsCuaderno"
        Me.PanelTabsCuaderno.Size = New System.Drawing.Size(708, 375)
        Me.PanelTabsCuaderno.TabIndex = 1
        '
        'TabCuadernoCampoEstatal
        '
        Me.TabCuadernoCampoEstatal.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabCuadernoCampoEstatal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabCuadernoCampoEstatal.Location = New System.Drawing.Point(0, 0)
        Me.TabCuadernoCampoEstatal.Name = "TabCuadernoCampoEstatal"
        Me.TabCuadernoCampoEstatal.Size = New System.Drawing.Size(708, 375)
        Me.TabCuadernoCampoEstatal.TabIndex = 5
        Me.TabCuadernoCampoEstatal.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageGeneral, Me.UiTabPageInfGeneral, Me.UiTabPageFincas, Me.UiTabPageTratFitosanitarios, Me.UiTabPageAnalisisFitosanitarios, Me.UiTabPageVentas, Me.UiTabPageFertilizacion, Me.Observaciones})
        Me.TabCuadernoCampoEstatal.UseThemes = True
        '
        'UiTabPageGeneral
        '
        Me.UiTabPageGeneral.Controls.Add(Me.FraRepresentanteExplotacion)
        Me.UiTabPageGeneral.Controls.Add(Me.FraExplotacion)
        Me.UiTabPageGeneral.Key = "DatosGenerales"
        Me.UiTabPageGeneral.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageGeneral.Name = "UiTabPageGeneral"
        Me.UiTabPageGeneral.Size = New System.Drawing.Size(706, 353)
        Me.UiTabPageGeneral.TabStop = True
        Me.UiTabPageGeneral.Text = "Datos Generales"
        '
        'FraRepresentanteExplotacion
        '
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtEmailRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblEmailRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtTelefonoRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblTelefonoRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtTipoRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblTipoRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtProvinciaRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblProvinciaRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtCodPostalRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblCodPostalRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtPoblacionRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblPoblacionRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtDireccionRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblDireccionRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtCifRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblCifRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.txtNombreRepresentante)
        Me.FraRepresentanteExplotacion.Controls.Add(Me.LblNombreRepresentante)
        Me.FraRepresentanteExplotacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraRepresentanteExplotacion.Location = New System.Drawing.Point(0, 205)
        Me.FraRepresentanteExplotacion.Name = "FraRepresentanteExplotacion"
        Me.FraRepresentanteExplotacion.Size = New System.Drawing.Size(706, 141)
        Me.FraRepresentanteExplotacion.TabIndex = 1
        Me.FraRepresentanteExplotacion.TabStop = False
        Me.FraRepresentanteExplotacion.Text = "Titular o Representante de la Explotación"
        '
        'txtEmailRepresentante
        '
        Me.TryDataBinding(Me.txtEmailRepresentante, New System.Windows.Forms.Binding("Text", Me, "EmailRepresentante", True))
        Me.txtEmailRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmailRepresentante.Location = New System.Drawing.Point(398, 92)
        Me.txtEmailRepresentante.Name = "txtEmailRepresentante"
        Me.txtEmailRepresentante.Size = New System.Drawing.Size(285, 21)
        Me.txtEmailRepresentante.TabIndex = 19
        '
        'LblEmailRepresentante
        '
        Me.LblEmailRepresentante.Location = New System.Drawing.Point(304, 96)
        Me.LblEmailRepresentante.Name = "LblEmailRepresentante"
        Me.LblEmailRepresentante.Size = New System.Drawing.Size(43, 13)
        Me.LblEmailRepresentante.TabIndex = 16
        Me.LblEmailRepresentante.Text = "e-mail"
        '
        'txtTelefonoRepresentante
        '
        Me.TryDataBinding(Me.txtTelefonoRepresentante, New System.Windows.Forms.Binding("Text", Me, "TelefonoRepresentante", True))
        Me.txtTelefonoRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefonoRepresentante.Location = New System.Drawing.Point(130, 92)
        Me.txtTelefonoRepresentante.Name = "txtTelefonoRepresentante"
        Me.txtTelefonoRepresentante.Size = New System.Drawing.Size(164, 21)
        Me.txtTelefonoRepresentante.TabIndex = 18
        '
        'LblTelefonoRepresentante
        '
        Me.LblTelefonoRepresentante.Location = New System.Drawing.Point(6, 96)
        Me.LblTelefonoRepresentante.Name = "LblTelefonoRepresentante"
        Me.LblTelefonoRepresentante.Size = New System.Drawing.Size(55, 13)
        Me.LblTelefonoRepresentante.TabIndex = 14
        Me.LblTelefonoRepresentante.Text = "Teléfono"
        '
        'txtTipoRepresentante
        '
        Me.TryDataBinding(Me.txtTipoRepresentante, New System.Windows.Forms.Binding("Text", Me, "TipoRepresentante", True))
        Me.txtTipoRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtTipoRepresentante.Location = New System.Drawing.Point(130, 116)
        Me.txtTipoRepresentante.Name = "txtTipoRepresentante"
        Me.txtTipoRepresentante.Size = New System.Drawing.Size(553, 21)
        Me.txtTipoRepresentante.TabIndex = 20
        '
        'LblTipoRepresentante
        '
        Me.LblTipoRepresentante.Location = New System.Drawing.Point(6, 120)
        Me.LblTipoRepresentante.Name = "LblTipoRepresentante"
        Me.LblTipoRepresentante.Size = New System.Drawing.Size(123, 13)
        Me.LblTipoRepresentante.TabIndex = 12
        Me.LblTipoRepresentante.Text = "Tipo Representación"
        '
        'txtProvinciaRepresentante
        '
        Me.TryDataBinding(Me.txtProvinciaRepresentante, New System.Windows.Forms.Binding("Text", Me, "ProvinciaRepresentante", True))
        Me.txtProvinciaRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvinciaRepresentante.Location = New System.Drawing.Point(398, 68)
        Me.txtProvinciaRepresentante.Name = "txtProvinciaRepresentante"
        Me.txtProvinciaRepresentante.Size = New System.Drawing.Size(285, 21)
        Me.txtProvinciaRepresentante.TabIndex = 17
        '
        'LblProvinciaRepresentante
        '
        Me.LblProvinciaRepresentante.Location = New System.Drawing.Point(304, 72)
        Me.LblProvinciaRepresentante.Name = "LblProvinciaRepresentante"
        Me.LblProvinciaRepresentante.Size = New System.Drawing.Size(59, 13)
        Me.LblProvinciaRepresentante.TabIndex = 10
        Me.LblProvinciaRepresentante.Text = "Provincia"
        '
        'txtCodPostalRepresentante
        '
        Me.TryDataBinding(Me.txtCodPostalRepresentante, New System.Windows.Forms.Binding("Text", Me, "CodPostalRepresentante", True))
        Me.txtCodPostalRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostalRepresentante.Location = New System.Drawing.Point(575, 44)
        Me.txtCodPostalRepresentante.Name = "txtCodPostalRepresentante"
        Me.txtCodPostalRepresentante.Size = New System.Drawing.Size(108, 21)
        Me.txtCodPostalRepresentante.TabIndex = 15
        '
        'LblCodPostalRepresentante
        '
        Me.LblCodPostalRepresentante.Location = New System.Drawing.Point(543, 48)
        Me.LblCodPostalRepresentante.Name = "LblCodPostalRepresentante"
        Me.LblCodPostalRepresentante.Size = New System.Drawing.Size(29, 13)
        Me.LblCodPostalRepresentante.TabIndex = 8
        Me.LblCodPostalRepresentante.Text = "C.P."
        '
        'txtPoblacionRepresentante
        '
        Me.TryDataBinding(Me.txtPoblacionRepresentante, New System.Windows.Forms.Binding("Text", Me, "PoblacionRepresentante", True))
        Me.txtPoblacionRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionRepresentante.Location = New System.Drawing.Point(130, 68)
        Me.txtPoblacionRepresentante.Name = "txtPoblacionRepresentante"
        Me.txtPoblacionRepresentante.Size = New System.Drawing.Size(164, 21)
        Me.txtPoblacionRepresentante.TabIndex = 16
        '
        'LblPoblacionRepresentante
        '
        Me.LblPoblacionRepresentante.Location = New System.Drawing.Point(6, 72)
        Me.LblPoblacionRepresentante.Name = "LblPoblacionRepresentante"
        Me.LblPoblacionRepresentante.Size = New System.Drawing.Size(60, 13)
        Me.LblPoblacionRepresentante.TabIndex = 6
        Me.LblPoblacionRepresentante.Text = "Localidad"
        '
        'txtDireccionRepresentante
        '
        Me.TryDataBinding(Me.txtDireccionRepresentante, New System.Windows.Forms.Binding("Text", Me, "DireccionRepresentante", True))
        Me.txtDireccionRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccionRepresentante.Location = New System.Drawing.Point(130, 44)
        Me.txtDireccionRepresentante.Name = "txtDireccionRepresentante"
        Me.txtDireccionRepresentante.Size = New System.Drawing.Size(407, 21)
        Me.txtDireccionRepresentante.TabIndex = 14
        '
        'LblDireccionRepresentante
        '
        Me.LblDireccionRepresentante.Location = New System.Drawing.Point(6, 48)
        Me.LblDireccionRepresentante.Name = "LblDireccionRepresentante"
        Me.LblDireccionRepresentante.Size = New System.Drawing.Size(60, 13)
        Me.LblDireccionRepresentante.TabIndex = 4
        Me.LblDireccionRepresentante.Text = "Dirección"
        '
        'txtCifRepresentante
        '
        Me.TryDataBinding(Me.txtCifRepresentante, New System.Windows.Forms.Binding("Text", Me, "CifRepresentante", True))
        Me.txtCifRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtCifRepresentante.Location = New System.Drawing.Point(575, 20)
        Me.txtCifRepresentante.Name = "txtCifRepresentante"
        Me.txtCifRepresentante.Size = New System.Drawing.Size(108, 21)
        Me.txtCifRepresentante.TabIndex = 13
        '
        'LblCifRepresentante
        '
        Me.LblCifRepresentante.Location = New System.Drawing.Point(543, 24)
        Me.LblCifRepresentante.Name = "LblCifRepresentante"
        Me.LblCifRepresentante.Size = New System.Drawing.Size(26, 13)
        Me.LblCifRepresentante.TabIndex = 2
        Me.LblCifRepresentante.Text = "NIF"
        '
        'txtNombreRepresentante
        '
        Me.TryDataBinding(Me.txtNombreRepresentante, New System.Windows.Forms.Binding("Text", Me, "NombreRepresentante", True))
        Me.txtNombreRepresentante.DisabledBackColor = System.Drawing.Color.White
        Me.txtNombreRepresentante.Location = New System.Drawing.Point(130, 20)
        Me.txtNombreRepresentante.Name = "txtNombreRepresentante"
        Me.txtNombreRepresentante.Size = New System.Drawing.Size(407, 21)
        Me.txtNombreRepresentante.TabIndex = 12
        '
        'LblNombreRepresentante
        '
        Me.LblNombreRepresentante.Location = New System.Drawing.Point(6, 24)
        Me.LblNombreRepresentante.Name = "LblNombreRepresentante"
        Me.LblNombreRepresentante.Size = New System.Drawing.Size(118, 13)
        Me.LblNombreRepresentante.TabIndex = 0
        Me.LblNombreRepresentante.Text = "Nombre y Apellidos"
        '
        'FraExplotacion
        '
        Me.FraExplotacion.Controls.Add(Me.txtEmailExplotacion)
        Me.FraExplotacion.Controls.Add(Me.LblEmailExplotacion)
        Me.FraExplotacion.Controls.Add(Me.txtTelefonoMovilExplotacion)
        Me.FraExplotacion.Controls.Add(Me.LblTelefonoMovilExplotacion)
        Me.FraExplotacion.Controls.Add(Me.txtTelefonoFijoExplotacion)
        Me.FraExplotacion.Controls.Add(Me.LblTelefonoFijoExplotacion)
        Me.FraExplotacion.Controls.Add(Me.txtProvinciaExplotacion)
        Me.FraExplotacion.Controls.Add(Me.LblProvinciaExplotacion)
        Me.FraExplotacion.Controls.Add(Me.txtCodPostalExplotacion)
        Me.FraExplotacion.Controls.Add(Me.LblCodPostalExplotacion)
        Me.FraExplotacion.Controls.Add(Me.txtPoblacionExplotacion)
        Me.FraExplotacion.Controls.Add(Me.LblPoblacionExplotacion)
        Me.FraExplotacion.Controls.Add(Me.txtDireccionExplotacion)
        Me.FraExplotacion.Controls.Add(Me.txtDireccion)
        Me.FraExplotacion.Controls.Add(Me.txtNRegistroNacional)
        Me.FraExplotacion.Controls.Add(Me.LblNRegNacional)
        Me.FraExplotacion.Controls.Add(Me.txtNRegistroAutonomico)
        Me.FraExplotacion.Controls.Add(Me.txtNIFExplotacion)
        Me.FraExplotacion.Controls.Add(Me.LblNIF)
        Me.FraExplotacion.Controls.Add(Me.LblRegistroExp)
        Me.FraExplotacion.Controls.Add(Me.txtRazonSocial)
        Me.FraExplotacion.Controls.Add(Me.lblRazonSocial)
        Me.FraExplotacion.Dock = System.Windows.Forms.DockStyle.Top
        Me.FraExplotacion.Location = New System.Drawing.Point(0, 0)
        Me.FraExplotacion.Name = "FraExplotacion"
        Me.FraExplotacion.Size = New System.Drawing.Size(706, 205)
        Me.FraExplotacion.TabIndex = 0
        Me.FraExplotacion.TabStop = False
        Me.FraExplotacion.Text = "1.1 Datos Generales de la Explotación"
        '
        'txtEmailExplotacion
        '
        Me.TryDataBinding(Me.txtEmailExplotacion, New System.Windows.Forms.Binding("Text", Me, "EmailExplotacion", True))
        Me.txtEmailExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtEmailExplotacion.Location = New System.Drawing.Point(398, 96)
        Me.txtEmailExplotacion.Name = "txtEmailExplotacion"
        Me.txtEmailExplotacion.Size = New System.Drawing.Size(285, 21)
        Me.txtEmailExplotacion.TabIndex = 8
        '
        'LblEmailExplotacion
        '
        Me.LblEmailExplotacion.Location = New System.Drawing.Point(312, 100)
        Me.LblEmailExplotacion.Name = "LblEmailExplotacion"
        Me.LblEmailExplotacion.Size = New System.Drawing.Size(43, 13)
        Me.LblEmailExplotacion.TabIndex = 20
        Me.LblEmailExplotacion.Text = "e-mail"
        '
        'txtTelefonoMovilExplotacion
        '
        Me.TryDataBinding(Me.txtTelefonoMovilExplotacion, New System.Windows.Forms.Binding("Text", Me, "TelefonoMovilExplotacion", True))
        Me.txtTelefonoMovilExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefonoMovilExplotacion.Location = New System.Drawing.Point(130, 120)
        Me.txtTelefonoMovilExplotacion.Name = "txtTelefonoMovilExplotacion"
        Me.txtTelefonoMovilExplotacion.Size = New System.Drawing.Size(164, 21)
        Me.txtTelefonoMovilExplotacion.TabIndex = 9
        '
        'LblTelefonoMovilExplotacion
        '
        Me.LblTelefonoMovilExplotacion.Location = New System.Drawing.Point(6, 124)
        Me.LblTelefonoMovilExplotacion.Name = "LblTelefonoMovilExplotacion"
        Me.LblTelefonoMovilExplotacion.Size = New System.Drawing.Size(90, 13)
        Me.LblTelefonoMovilExplotacion.TabIndex = 18
        Me.LblTelefonoMovilExplotacion.Text = "Teléfono móvil"
        '
        'txtTelefonoFijoExplotacion
        '
        Me.TryDataBinding(Me.txtTelefonoFijoExplotacion, New System.Windows.Forms.Binding("Text", Me, "TelefonoFijoExplotacion", True))
        Me.txtTelefonoFijoExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtTelefonoFijoExplotacion.Location = New System.Drawing.Point(130, 96)
        Me.txtTelefonoFijoExplotacion.Name = "txtTelefonoFijoExplotacion"
        Me.txtTelefonoFijoExplotacion.Size = New System.Drawing.Size(164, 21)
        Me.txtTelefonoFijoExplotacion.TabIndex = 7
        '
        'LblTelefonoFijoExplotacion
        '
        Me.LblTelefonoFijoExplotacion.Location = New System.Drawing.Point(6, 100)
        Me.LblTelefonoFijoExplotacion.Name = "LblTelefonoFijoExplotacion"
        Me.LblTelefonoFijoExplotacion.Size = New System.Drawing.Size(77, 13)
        Me.LblTelefonoFijoExplotacion.TabIndex = 16
        Me.LblTelefonoFijoExplotacion.Text = "Teléfono fijo"
        '
        'txtProvinciaExplotacion
        '
        Me.TryDataBinding(Me.txtProvinciaExplotacion, New System.Windows.Forms.Binding("Text", Me, "ProvinciaExplotacion", True))
        Me.txtProvinciaExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtProvinciaExplotacion.Location = New System.Drawing.Point(398, 72)
        Me.txtProvinciaExplotacion.Name = "txtProvinciaExplotacion"
        Me.txtProvinciaExplotacion.Size = New System.Drawing.Size(285, 21)
        Me.txtProvinciaExplotacion.TabIndex = 6
        '
        'LblProvinciaExplotacion
        '
        Me.LblProvinciaExplotacion.Location = New System.Drawing.Point(304, 76)
        Me.LblProvinciaExplotacion.Name = "LblProvinciaExplotacion"
        Me.LblProvinciaExplotacion.Size = New System.Drawing.Size(59, 13)
        Me.LblProvinciaExplotacion.TabIndex = 14
        Me.LblProvinciaExplotacion.Text = "Provincia"
        '
        'txtCodPostalExplotacion
        '
        Me.TryDataBinding(Me.txtCodPostalExplotacion, New System.Windows.Forms.Binding("Text", Me, "CodPostalExplotacion", True))
        Me.txtCodPostalExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtCodPostalExplotacion.Location = New System.Drawing.Point(575, 48)
        Me.txtCodPostalExplotacion.Name = "txtCodPostalExplotacion"
        Me.txtCodPostalExplotacion.Size = New System.Drawing.Size(108, 21)
        Me.txtCodPostalExplotacion.TabIndex = 4
        '
        'LblCodPostalExplotacion
        '
        Me.LblCodPostalExplotacion.Location = New System.Drawing.Point(543, 52)
        Me.LblCodPostalExplotacion.Name = "LblCodPostalExplotacion"
        Me.LblCodPostalExplotacion.Size = New System.Drawing.Size(29, 13)
        Me.LblCodPostalExplotacion.TabIndex = 12
        Me.LblCodPostalExplotacion.Text = "C.P."
        '
        'txtPoblacionExplotacion
        '
        Me.TryDataBinding(Me.txtPoblacionExplotacion, New System.Windows.Forms.Binding("Text", Me, "PoblacionExplotacion", True))
        Me.txtPoblacionExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtPoblacionExplotacion.Location = New System.Drawing.Point(130, 72)
        Me.txtPoblacionExplotacion.Name = "txtPoblacionExplotacion"
        Me.txtPoblacionExplotacion.Size = New System.Drawing.Size(164, 21)
        Me.txtPoblacionExplotacion.TabIndex = 5
        '
        'LblPoblacionExplotacion
        '
        Me.LblPoblacionExplotacion.Location = New System.Drawing.Point(6, 76)
        Me.LblPoblacionExplotacion.Name = "LblPoblacionExplotacion"
        Me.LblPoblacionExplotacion.Size = New System.Drawing.Size(60, 13)
        Me.LblPoblacionExplotacion.TabIndex = 10
        Me.LblPoblacionExplotacion.Text = "Localidad"
        '
        'txtDireccionExplotacion
        '
        Me.TryDataBinding(Me.txtDireccionExplotacion, New System.Windows.Forms.Binding("Text", Me, "DireccionExplotacion", True))
        Me.txtDireccionExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtDireccionExplotacion.Location = New System.Drawing.Point(130, 48)
        Me.txtDireccionExplotacion.Name = "txtDireccionExplotacion"
        Me.txtDireccionExplotacion.Size = New System.Drawing.Size(407, 21)
        Me.txtDireccionExplotacion.TabIndex = 3
        '
        'txtDireccion
        '
        Me.txtDireccion.Location = New System.Drawing.Point(6, 52)
        Me.txtDireccion.Name = "txtDireccion"
        Me.txtDireccion.Size = New System.Drawing.Size(60, 13)
        Me.txtDireccion.TabIndex = 8
        Me.txtDireccion.Text = "Dirección"
        '
        'txtNRegistroNacional
        '
        Me.TryDataBinding(Me.txtNRegistroNacional, New System.Windows.Forms.Binding("Text", Me, "NumeroRegistroNacional", True))
        Me.txtNRegistroNacional.DisabledBackColor = System.Drawing.Color.White
        Me.txtNRegistroNacional.Location = New System.Drawing.Point(263, 155)
        Me.txtNRegistroNacional.Name = "txtNRegistroNacional"
        Me.txtNRegistroNacional.Size = New System.Drawing.Size(130, 21)
        Me.txtNRegistroNacional.TabIndex = 10
        '
        'LblNRegNacional
        '
        Me.LblNRegNacional.Location = New System.Drawing.Point(6, 159)
        Me.LblNRegNacional.Name = "LblNRegNacional"
        Me.LblNRegNacional.Size = New System.Drawing.Size(224, 13)
        Me.LblNRegNacional.TabIndex = 6
        Me.LblNRegNacional.Text = "Nº Registro de Explotaciones Nacional"
        '
        'txtNRegistroAutonomico
        '
        Me.TryDataBinding(Me.txtNRegistroAutonomico, New System.Windows.Forms.Binding("Text", Me, "NumeroRegistroAutonomico", True))
        Me.txtNRegistroAutonomico.DisabledBackColor = System.Drawing.Color.White
        Me.txtNRegistroAutonomico.Location = New System.Drawing.Point(263, 179)
        Me.txtNRegistroAutonomico.Name = "txtNRegistroAutonomico"
        Me.txtNRegistroAutonomico.Size = New System.Drawing.Size(130, 21)
        Me.txtNRegistroAutonomico.TabIndex = 11
        '
        'txtNIFExplotacion
        '
        Me.TryDataBinding(Me.txtNIFExplotacion, New System.Windows.Forms.Binding("Text", Me, "CifExplotacion", True))
        Me.txtNIFExplotacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtNIFExplotacion.Location = New System.Drawing.Point(575, 24)
        Me.txtNIFExplotacion.Name = "txtNIFExplotacion"
        Me.txtNIFExplotacion.Size = New System.Drawing.Size(108, 21)
        Me.txtNIFExplotacion.TabIndex = 2
        '
        'LblNIF
        '
        Me.LblNIF.Location = New System.Drawing.Point(543, 28)
        Me.LblNIF.Name = "LblNIF"
        Me.LblNIF.Size = New System.Drawing.Size(26, 13)
        Me.LblNIF.TabIndex = 3
        Me.LblNIF.Text = "NIF"
        '
        'LblRegistroExp
        '
        Me.LblRegistroExp.Location = New System.Drawing.Point(6, 183)
        Me.LblRegistroExp.Name = "LblRegistroExp"
        Me.LblRegistroExp.Size = New System.Drawing.Size(243, 13)
        Me.LblRegistroExp.TabIndex = 2
        Me.LblRegistroExp.Text = "Nº Registro de Explotaciones Autonómico"
        '
        'txtRazonSocial
        '
        Me.TryDataBinding(Me.txtRazonSocial, New System.Windows.Forms.Binding("Text", Me, "RazonSocialExplotacion", True))
        Me.txtRazonSocial.DisabledBackColor = System.Drawing.Color.White
        Me.txtRazonSocial.Location = New System.Drawing.Point(130, 24)
        Me.txtRazonSocial.Name = "txtRazonSocial"
        Me.txtRazonSocial.Size = New System.Drawing.Size(407, 21)
        Me.txtRazonSocial.TabIndex = 1
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.Location = New System.Drawing.Point(6, 28)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(80, 13)
        Me.lblRazonSocial.TabIndex = 0
        Me.lblRazonSocial.Text = "Razón Social"
        '
        'UiTabPageInfGeneral
        '
        Me.UiTabPageInfGeneral.Controls.Add(Me.SplitContainer1)
        Me.UiTabPageInfGeneral.Key = "InformacionGeneral"
        Me.UiTabPageInfGeneral.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageInfGeneral.Name = "UiTabPageInfGeneral"
        Me.UiTabPageInfGeneral.Size = New System.Drawing.Size(706, 353)
        Me.UiTabPageInfGeneral.TabStop = True
        Me.UiTabPageInfGeneral.Text = "1. Información General"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.GridOperarios)
        Me.SplitContainer1.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer1.Size = New System.Drawing.Size(706, 353)
        Me.SplitContainer1.SplitterDistance = 100
        Me.SplitContainer1.TabIndex = 0
        '
        'GridOperarios
        '
        Me.GridOperarios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DNI", "DNI")}), "")})
        GridOperarios_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridOperarios_DesignTimeLayout_Reference_0.Instance"), Object)
        GridOperarios_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridOperarios_DesignTimeLayout_Reference_0})
        GridOperarios_DesignTimeLayout.LayoutString = resources.GetString("GridOperarios_DesignTimeLayout.LayoutString")
        Me.GridOperarios.DesignTimeLayout = GridOperarios_DesignTimeLayout
        Me.GridOperarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridOperarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridOperarios.EntityName = "BdgCuadernoCampoEstatalMOD"
        Me.GridOperarios.Location = New System.Drawing.Point(0, 0)
        Me.GridOperarios.Name = "GridOperarios"
        Me.GridOperarios.PrimaryDataFields = "IDCuaderno"
        Me.GridOperarios.SecondaryDataFields = "IDCuaderno"
        Me.GridOperarios.Size = New System.Drawing.Size(706, 100)
        Me.GridOperarios.TabIndex = 0
        Me.GridOperarios.ViewName = Nothing
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.GridCentros)
        Me.SplitContainer2.Panel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.GridAsesores)
        Me.SplitContainer2.Panel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SplitContainer2.Size = New System.Drawing.Size(706, 249)
        Me.SplitContainer2.SplitterDistance = 130
        Me.SplitContainer2.TabIndex = 0
        '
        'GridCentros
        '
        Me.GridCentros.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro")}), "tbMaestroCentro")})
        GridCentros_DesignTimeLayout.LayoutString = resources.GetString("GridCentros_DesignTimeLayout.LayoutString")
        Me.GridCentros.DesignTimeLayout = GridCentros_DesignTimeLayout
        Me.GridCentros.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridCentros.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridCentros.EntityName = "BdgCuadernoCampoEstatalCentro"
        Me.GridCentros.Location = New System.Drawing.Point(0, 0)
        Me.GridCentros.Name = "GridCentros"
        Me.GridCentros.PrimaryDataFields = "IDCuaderno"
        Me.GridCentros.SecondaryDataFields = "IDCuaderno"
        Me.GridCentros.Size = New System.Drawing.Size(706, 130)
        Me.GridCentros.TabIndex = 0
        Me.GridCentros.ViewName = Nothing
        '
        'GridAsesores
        '
        Me.GridAsesores.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDAsesor", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescAsesor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DNI", "DNI")}))})
        GridAsesores_DesignTimeLayout.LayoutString = resources.GetString("GridAsesores_DesignTimeLayout.LayoutString")
        Me.GridAsesores.DesignTimeLayout = GridAsesores_DesignTimeLayout
        Me.GridAsesores.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAsesores.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridAsesores.EntityName = "BdgCuadernoCampoEstatalAsesor"
        Me.GridAsesores.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridAsesores.Location = New System.Drawing.Point(0, 0)
        Me.GridAsesores.Name = "GridAsesores"
        Me.GridAsesores.PrimaryDataFields = "IDCuaderno"
        Me.GridAsesores.SecondaryDataFields = "IDCuaderno"
        Me.GridAsesores.Size = New System.Drawing.Size(706, 115)
        Me.GridAsesores.TabIndex = 0
        Me.GridAsesores.ViewName = Nothing
        '
        'UiTabPageFincas
        '
        Me.UiTabPageFincas.Controls.Add(Me.TabFincasZonas)
        Me.UiTabPageFincas.Key = "Fincas"
        Me.UiTabPageFincas.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageFincas.Name = "UiTabPageFincas"
        Me.UiTabPageFincas.Size = New System.Drawing.Size(706, 353)
        Me.UiTabPageFincas.TabStop = True
        Me.UiTabPageFincas.Text = "2. Fincas"
        '
        'TabFincasZonas
        '
        Me.TabFincasZonas.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabFincasZonas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFincasZonas.Location = New System.Drawing.Point(0, 0)
        Me.TabFincasZonas.Name = "TabFincasZonas"
        Me.TabFincasZonas.Size = New System.Drawing.Size(706, 353)
        Me.TabFincasZonas.TabIndex = 1
        Me.TabFincasZonas.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageFinca, Me.UiTabPageZona})
        Me.TabFincasZonas.UseThemes = True
        '
        'UiTabPageFinca
        '
        Me.UiTabPageFinca.Controls.Add(Me.PanelFincas)
        Me.UiTabPageFinca.Key = "UiTabPageFinca"
        Me.UiTabPageFinca.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageFinca.Name = "UiTabPageFinca"
        Me.UiTabPageFinca.Size = New System.Drawing.Size(704, 331)
        Me.UiTabPageFinca.TabStop = True
        Me.UiTabPageFinca.Text = "2.1 Identificación Fincas"
        '
        'PanelFincas
        '
        Me.PanelFincas.Controls.Add(Me.GridFincasSigpac)
        Me.PanelFincas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelFincas.Location = New System.Drawing.Point(0, 0)
        Me.PanelFincas.Name = "PanelFincas"
        Me.PanelFincas.Size = New System.Drawing.Size(704, 331)
        Me.PanelFincas.TabIndex = 0
        '
        'GridFincasSigpac
        '
        Me.GridFincasSigpac.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca")}), "tbBdgFinca"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProvinciaSigPac", "BdgProvinciaSigPac", "IDProvinciaSigPac"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDMunicipioSigPac", "BdgMunicipioSigPac", "IDMunicipioSigPac", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescMunicipioSigPac", "DescMunicipioSigPac"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDProvinciaSigPac", "IDProvinciaSigPac")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFincaSigpac", "BdgFinca", "CFinca", "tbBdgFinca")})
        GridFincasSigpac_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridFincasSigpac_DesignTimeLayout_Reference_0.Instance"), Object)
        GridFincasSigpac_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridFincasSigpac_DesignTimeLayout_Reference_0})
        GridFincasSigpac_DesignTimeLayout.LayoutString = resources.GetString("GridFincasSigpac_DesignTimeLayout.LayoutString")
        Me.GridFincasSigpac.DesignTimeLayout = GridFincasSigpac_DesignTimeLayout
        Me.GridFincasSigpac.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFincasSigpac.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridFincasSigpac.EntityName = "BdgCuadernoCampoEstatalParcelasAgro"
        Me.GridFincasSigpac.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridFincasSigpac.Location = New System.Drawing.Point(0, 0)
        Me.GridFincasSigpac.Name = "GridFincasSigpac"
        Me.GridFincasSigpac.PrimaryDataFields = "IDCuaderno"
        Me.GridFincasSigpac.SecondaryDataFields = "IDCuaderno"
        Me.GridFincasSigpac.Size = New System.Drawing.Size(704, 331)
        Me.GridFincasSigpac.TabIndex = 0
        Me.GridFincasSigpac.ViewName = "vBdgCuadernoCampoEstatalParcelasAgro"
        '
        'UiTabPageZona
        '
        Me.UiTabPageZona.Controls.Add(Me.PanelZonas)
        Me.UiTabPageZona.Key = "UiTabPageZona"
        Me.UiTabPageZona.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageZona.Name = "UiTabPageZona"
        Me.UiTabPageZona.Size = New System.Drawing.Size(704, 331)
        Me.UiTabPageZona.TabStop = True
        Me.UiTabPageZona.Text = "2.2 Zonas Medio Ambientales"
        '
        'PanelZonas
        '
        Me.PanelZonas.Controls.Add(Me.GridZonas)
        Me.PanelZonas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelZonas.Location = New System.Drawing.Point(0, 0)
        Me.PanelZonas.Name = "PanelZonas"
        Me.PanelZonas.Size = New System.Drawing.Size(704, 331)
        Me.PanelZonas.TabIndex = 0
        '
        'GridZonas
        '
        Me.GridZonas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca")}), "tbBdgFinca"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NZonaEspecifica", "BdgZonaEspecifica", "NZonaEspecifica", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDZonaEspecifica", "IDZonaEspecifica")}), "tbBdgMaestroZonaEspecifica")})
        GridZonas_DesignTimeLayout.LayoutString = resources.GetString("GridZonas_DesignTimeLayout.LayoutString")
        Me.GridZonas.DesignTimeLayout = GridZonas_DesignTimeLayout
        Me.GridZonas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridZonas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridZonas.EntityName = "BdgCuadernoCampoEstatalParcelasMedioAmb"
        Me.GridZonas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridZonas.Location = New System.Drawing.Point(0, 0)
        Me.GridZonas.Name = "GridZonas"
        Me.GridZonas.PrimaryDataFields = "IDCuaderno"
        Me.GridZonas.SecondaryDataFields = "IDCuaderno"
        Me.GridZonas.Size = New System.Drawing.Size(704, 331)
        Me.GridZonas.TabIndex = 0
        Me.GridZonas.ViewName = "vBdgCuadernoCampoEstatalParcelasMedioAmb"
        '
        'UiTabPageTratFitosanitarios
        '
        Me.UiTabPageTratFitosanitarios.Controls.Add(Me.Panel2)
        Me.UiTabPageTratFitosanitarios.Controls.Add(Me.fraFitosanitarios)
        Me.UiTabPageTratFitosanitarios.Key = "Fitosanitarios"
        Me.UiTabPageTratFitosanitarios.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageTratFitosanitarios.Name = "UiTabPageTratFitosanitarios"
        Me.UiTabPageTratFitosanitarios.Size = New System.Drawing.Size(706, 353)
        Me.UiTabPageTratFitosanitarios.TabStop = True
        Me.UiTabPageTratFitosanitarios.Text = "3. Tratamientos Fitosanitarios"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TabFitosanitario)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(706, 320)
        Me.Panel2.TabIndex = 0
        '
        'TabFitosanitario
        '
        Me.TabFitosanitario.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabFitosanitario.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFitosanitario.Location = New System.Drawing.Point(0, 0)
        Me.TabFitosanitario.Name = "TabFitosanitario"
        Me.TabFitosanitario.Size = New System.Drawing.Size(706, 320)
        Me.TabFitosanitario.TabIndex = 0
        Me.TabFitosanitario.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPageParcela, Me.UiTabPageParcelaAsesorada, Me.UiTabPageSemilla, Me.UiTabPagePostcosecha, Me.UiTabPageLocales, Me.UiTabPageTansporte})
        Me.TabFitosanitario.UseThemes = True
        '
        'UiTabPageParcela
        '
        Me.UiTabPageParcela.Controls.Add(Me.GridFitoParcela)
        Me.UiTabPageParcela.Key = "Parcela"
        Me.UiTabPageParcela.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageParcela.Name = "UiTabPageParcela"
        Me.UiTabPageParcela.Size = New System.Drawing.Size(704, 298)
        Me.UiTabPageParcela.TabStop = True
        Me.UiTabPageParcela.Text = "3.1 Parcela"
        '
        'GridFitoParcela
        '
        Me.GridFitoParcela.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca")}), "tbBdgFinca"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDOperario", "Operario", "IDOperario", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescOperario", "DescOperario")}), "tbMaestroOperario"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro")}), "tbMaestroCentro"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRegistroFitosanitario", "BdgRegistroFitosanitario", "IDRegistroFitosanitario")})
        GridFitoParcela_DesignTimeLayout.LayoutString = resources.GetString("GridFitoParcela_DesignTimeLayout.LayoutString")
        Me.GridFitoParcela.DesignTimeLayout = GridFitoParcela_DesignTimeLayout
        Me.GridFitoParcela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFitoParcela.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridFitoParcela.EntityName = "BdgCuadernoCampoEstatalFitosanitario"
        Me.GridFitoParcela.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridFitoParcela.Location = New System.Drawing.Point(0, 0)
        Me.GridFitoParcela.Name = "GridFitoParcela"
        Me.GridFitoParcela.PrimaryDataFields = "IDCuaderno"
        Me.GridFitoParcela.SecondaryDataFields = "IDCuaderno"
        Me.GridFitoParcela.Size = New System.Drawing.Size(704, 298)
        Me.GridFitoParcela.TabIndex = 0
        Me.GridFitoParcela.ViewName = "vBdgCuadernoCampoEstatalFitosanitarioParcela"
        '
        'UiTabPageParcelaAsesorada
        '
        Me.UiTabPageParcelaAsesorada.Controls.Add(Me.GridParcelaAsesorada)
        Me.UiTabPageParcelaAsesorada.Key = "ParcelaAsesorada"
        Me.UiTabPageParcelaAsesorada.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageParcelaAsesorada.Name = "UiTabPageParcelaAsesorada"
        Me.UiTabPageParcelaAsesorada.Size = New System.Drawing.Size(704, 298)
        Me.UiTabPageParcelaAsesorada.TabStop = True
        Me.UiTabPageParcelaAsesorada.Text = "3.1 bis Parcela Asesorada"
        '
        'GridParcelaAsesorada
        '
        Me.GridParcelaAsesorada.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca")}), "tbBdgFinca"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRegistroFitosanitario", "BdgRegistroFitosanitario", "IDRegistroFitosanitario")})
        GridParcelaAsesorada_DesignTimeLayout.LayoutString = resources.GetString("GridParcelaAsesorada_DesignTimeLayout.LayoutString")
        Me.GridParcelaAsesorada.DesignTimeLayout = GridParcelaAsesorada_DesignTimeLayout
        Me.GridParcelaAsesorada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridParcelaAsesorada.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridParcelaAsesorada.EntityName = "BdgCuadernoCampoEstatalFitosanitario"
        Me.GridParcelaAsesorada.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridParcelaAsesorada.Location = New System.Drawing.Point(0, 0)
        Me.GridParcelaAsesorada.Name = "GridParcelaAsesorada"
        Me.GridParcelaAsesorada.PrimaryDataFields = "IDCuaderno"
        Me.GridParcelaAsesorada.SecondaryDataFields = "IDCuaderno"
        Me.GridParcelaAsesorada.Size = New System.Drawing.Size(704, 298)
        Me.GridParcelaAsesorada.TabIndex = 0
        Me.GridParcelaAsesorada.ViewName = "vBdgCuadernoCampoEstatalFitosanitarioParcelaAsesorada"
        '
        'UiTabPageSemilla
        '
        Me.UiTabPageSemilla.Controls.Add(Me.GridSemilla)
        Me.UiTabPageSemilla.Key = "Semilla"
        Me.UiTabPageSemilla.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageSemilla.Name = "UiTabPageSemilla"
        Me.UiTabPageSemilla.Size = New System.Drawing.Size(704, 298)
        Me.UiTabPageSemilla.TabStop = True
        Me.UiTabPageSemilla.Text = "3.2 Semilla"
        '
        'GridSemilla
        '
        Me.GridSemilla.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca")}), "tbBdgFinca"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRegistroFitosanitario", "BdgRegistroFitosanitario", "IDRegistroFitosanitario")})
        GridSemilla_DesignTimeLayout.LayoutString = resources.GetString("GridSemilla_DesignTimeLayout.LayoutString")
        Me.GridSemilla.DesignTimeLayout = GridSemilla_DesignTimeLayout
        Me.GridSemilla.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridSemilla.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridSemilla.EntityName = "BdgCuadernoCampoEstatalFitosanitario"
        Me.GridSemilla.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridSemilla.Location = New System.Drawing.Point(0, 0)
        Me.GridSemilla.Name = "GridSemilla"
        Me.GridSemilla.PrimaryDataFields = "IDCuaderno"
        Me.GridSemilla.SecondaryDataFields = "IDCuaderno"
        Me.GridSemilla.Size = New System.Drawing.Size(704, 298)
        Me.GridSemilla.TabIndex = 0
        Me.GridSemilla.ViewName = "vBdgCuadernoCampoEstatalFitosanitarioSemilla"
        '
        'UiTabPagePostcosecha
        '
        Me.UiTabPagePostcosecha.Controls.Add(Me.GridPostcosecha)
        Me.UiTabPagePostcosecha.Key = "Postcosecha"
        Me.UiTabPagePostcosecha.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPagePostcosecha.Name = "UiTabPagePostcosecha"
        Me.UiTabPagePostcosecha.Size = New System.Drawing.Size(704, 298)
        Me.UiTabPagePostcosecha.TabStop = True
        Me.UiTabPagePostcosecha.Text = "3.3 Postcosecha"
        '
        'GridPostcosecha
        '
        Me.GridPostcosecha.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRegistroFitosanitario", "BdgRegistroFitosanitario", "IDRegistroFitosanitario")})
        GridPostcosecha_DesignTimeLayout.LayoutString = resources.GetString("GridPostcosecha_DesignTimeLayout.LayoutString")
        Me.GridPostcosecha.DesignTimeLayout = GridPostcosecha_DesignTimeLayout
        Me.GridPostcosecha.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridPostcosecha.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridPostcosecha.EntityName = "BdgCuadernoCampoEstatalFitosanitario"
        Me.GridPostcosecha.Location = New System.Drawing.Point(0, 0)
        Me.GridPostcosecha.Name = "GridPostcosecha"
        Me.GridPostcosecha.PrimaryDataFields = "IDCuaderno"
        Me.GridPostcosecha.SecondaryDataFields = "IDCuaderno"
        Me.GridPostcosecha.Size = New System.Drawing.Size(704, 298)
        Me.GridPostcosecha.TabIndex = 0
        Me.GridPostcosecha.ViewName = "vBdgCuadernoCampoEstatalFitosanitarioPostcosecha"
        '
        'UiTabPageLocales
        '
        Me.UiTabPageLocales.Controls.Add(Me.GridLocales)
        Me.UiTabPageLocales.Key = "Locales"
        Me.UiTabPageLocales.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageLocales.Name = "UiTabPageLocales"
        Me.UiTabPageLocales.Size = New System.Drawing.Size(704, 298)
        Me.UiTabPageLocales.TabStop = True
        Me.UiTabPageLocales.Text = "3.4 Locales"
        '
        'GridLocales
        '
        Me.GridLocales.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro")}), "tbMaestroCentro"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRegistroFitosanitario", "BdgRegistroFitosanitario", "IDRegistroFitosanitario")})
        GridLocales_DesignTimeLayout.LayoutString = resources.GetString("GridLocales_DesignTimeLayout.LayoutString")
        Me.GridLocales.DesignTimeLayout = GridLocales_DesignTimeLayout
        Me.GridLocales.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridLocales.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridLocales.EntityName = "BdgCuadernoCampoEstatalFitosanitario"
        Me.GridLocales.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridLocales.Location = New System.Drawing.Point(0, 0)
        Me.GridLocales.Name = "GridLocales"
        Me.GridLocales.PrimaryDataFields = "IDCuaderno"
        Me.GridLocales.SecondaryDataFields = "IDCuaderno"
        Me.GridLocales.Size = New System.Drawing.Size(704, 298)
        Me.GridLocales.TabIndex = 0
        Me.GridLocales.ViewName = "vBdgCuadernoCampoEstatalFitosanitarioLocales"
        '
        'UiTabPageTansporte
        '
        Me.UiTabPageTansporte.Controls.Add(Me.GridTransporte)
        Me.UiTabPageTansporte.Key = "Transporte"
        Me.UiTabPageTansporte.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageTansporte.Name = "UiTabPageTansporte"
        Me.UiTabPageTansporte.Size = New System.Drawing.Size(704, 298)
        Me.UiTabPageTansporte.TabStop = True
        Me.UiTabPageTansporte.Text = "3.5 Transporte"
        '
        'GridTransporte
        '
        Me.GridTransporte.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCentro", "Centro", "IDCentro", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCentro", "DescCentro")}), "tbMaestroCentro"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}), "tbMaestroArticulo"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDRegistroFitosanitario", "BdgRegistroFitosanitario", "IDRegistroFitosanitario")})
        GridTransporte_DesignTimeLayout.LayoutString = resources.GetString("GridTransporte_DesignTimeLayout.LayoutString")
        Me.GridTransporte.DesignTimeLayout = GridTransporte_DesignTimeLayout
        Me.GridTransporte.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridTransporte.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridTransporte.EntityName = "BdgCuadernoCampoEstatalFitosanitario"
        Me.GridTransporte.Location = New System.Drawing.Point(0, 0)
        Me.GridTransporte.Name = "GridTransporte"
        Me.GridTransporte.PrimaryDataFields = "IDCuaderno"
        Me.GridTransporte.SecondaryDataFields = "IDCuaderno"
        Me.GridTransporte.Size = New System.Drawing.Size(704, 298)
        Me.GridTransporte.TabIndex = 0
        Me.GridTransporte.ViewName = "vBdgCuadernoCampoEstatalFitosanitarioTransporte"
        '
        'fraFitosanitarios
        '
        Me.fraFitosanitarios.Controls.Add(Me.ChkTransporte)
        Me.fraFitosanitarios.Controls.Add(Me.ChkLocales)
        Me.fraFitosanitarios.Controls.Add(Me.ChkPostcosecha)
        Me.fraFitosanitarios.Controls.Add(Me.ChkSemilla)
        Me.fraFitosanitarios.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraFitosanitarios.Location = New System.Drawing.Point(0, 0)
        Me.fraFitosanitarios.Name = "fraFitosanitarios"
        Me.fraFitosanitarios.Size = New System.Drawing.Size(706, 33)
        Me.fraFitosanitarios.TabIndex = 2
        Me.fraFitosanitarios.TabStop = False
        '
        'ChkTransporte
        '
        Me.TryDataBinding(Me.ChkTransporte, New System.Windows.Forms.Binding("BindableValue", Me, "AplicaTratamientoTransporte", True))
        Me.ChkTransporte.Location = New System.Drawing.Point(496, 12)
        Me.ChkTransporte.Name = "ChkTransporte"
        Me.ChkTransporte.Size = New System.Drawing.Size(147, 17)
        Me.ChkTransporte.TabIndex = 3
        Me.ChkTransporte.Text = "Medios Transporte"
        '
        'ChkLocales
        '
        Me.TryDataBinding(Me.ChkLocales, New System.Windows.Forms.Binding("BindableValue", Me, "AplicaTratamientoLocales", True))
        Me.ChkLocales.Location = New System.Drawing.Point(347, 12)
        Me.ChkLocales.Name = "ChkLocales"
        Me.ChkLocales.Size = New System.Drawing.Size(104, 17)
        Me.ChkLocales.TabIndex = 2
        Me.ChkLocales.Text = "Locales"
        '
        'ChkPostcosecha
        '
        Me.TryDataBinding(Me.ChkPostcosecha, New System.Windows.Forms.Binding("BindableValue", Me, "AplicaTratamientoPostcosecha", True))
        Me.ChkPostcosecha.Location = New System.Drawing.Point(206, 12)
        Me.ChkPostcosecha.Name = "ChkPostcosecha"
        Me.ChkPostcosecha.Size = New System.Drawing.Size(104, 17)
        Me.ChkPostcosecha.TabIndex = 1
        Me.ChkPostcosecha.Text = "Postcosecha"
        '
        'ChkSemilla
        '
        Me.TryDataBinding(Me.ChkSemilla, New System.Windows.Forms.Binding("BindableValue", Me, "AplicaTratamientoSemilla", True))
        Me.ChkSemilla.Location = New System.Drawing.Point(18, 12)
        Me.ChkSemilla.Name = "ChkSemilla"
        Me.ChkSemilla.Size = New System.Drawing.Size(104, 17)
        Me.ChkSemilla.TabIndex = 0
        Me.ChkSemilla.Text = "Semilla tratada"
        '
        'UiTabPageAnalisisFitosanitarios
        '
        Me.UiTabPageAnalisisFitosanitarios.Controls.Add(Me.GridAnalisisFitosanitarios)
        Me.UiTabPageAnalisisFitosanitarios.Key = "AnalisisFitosanitarios"
        Me.UiTabPageAnalisisFitosanitarios.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageAnalisisFitosanitarios.Name = "UiTabPageAnalisisFitosanitarios"
        Me.UiTabPageAnalisisFitosanitarios.Size = New System.Drawing.Size(706, 353)
        Me.UiTabPageAnalisisFitosanitarios.TabStop = True
        Me.UiTabPageAnalisisFitosanitarios.Text = "4. Análisis Fitosanitarios"
        '
        'GridAnalisisFitosanitarios
        '
        Me.GridAnalisisFitosanitarios.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca")}), "tbBdgFinca"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NAnalisisCabecera", "BdgAnalisisCabecera", "NAnalisisCabecera", "tbBdgAnalisisCabecera")})
        GridAnalisisFitosanitarios_DesignTimeLayout.LayoutString = resources.GetString("GridAnalisisFitosanitarios_DesignTimeLayout.LayoutString")
        Me.GridAnalisisFitosanitarios.DesignTimeLayout = GridAnalisisFitosanitarios_DesignTimeLayout
        Me.GridAnalisisFitosanitarios.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridAnalisisFitosanitarios.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridAnalisisFitosanitarios.EntityName = "BdgCuadernoCampoEstatalAnalisisFitosanitario"
        Me.GridAnalisisFitosanitarios.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridAnalisisFitosanitarios.Location = New System.Drawing.Point(0, 0)
        Me.GridAnalisisFitosanitarios.Name = "GridAnalisisFitosanitarios"
        Me.GridAnalisisFitosanitarios.PrimaryDataFields = "IDCuaderno"
        Me.GridAnalisisFitosanitarios.SecondaryDataFields = "IDCuaderno"
        Me.GridAnalisisFitosanitarios.Size = New System.Drawing.Size(706, 353)
        Me.GridAnalisisFitosanitarios.TabIndex = 0
        Me.GridAnalisisFitosanitarios.ViewName = "vBdgCuadernoCampoEstatalAnalisisFitosanitario"
        '
        'UiTabPageVentas
        '
        Me.UiTabPageVentas.Controls.Add(Me.GridVentas)
        Me.UiTabPageVentas.Key = "Ventas"
        Me.UiTabPageVentas.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageVentas.Name = "UiTabPageVentas"
        Me.UiTabPageVentas.Size = New System.Drawing.Size(706, 353)
        Me.UiTabPageVentas.TabStop = True
        Me.UiTabPageVentas.Text = "5. Ventas"
        '
        'GridVentas
        '
        Me.GridVentas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")}), "tbBdgFinca"), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NAlbaran", "AlbaranVentaCabecera", "NAlbaran", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAlbaran", "IDAlbaran")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDLineaAlbaran", "AlbaranVentaLinea", "IDLineaAlbaran", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAlbaran", "IDAlbaran")}), ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NFactura", "FacturaVentaCabecera", "NFactura", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFactura", "IDFactura")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDLineaFactura", "FacturaVentaLinea", "IDLineaFactura", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFactura", "IDFactura")}), ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUdInterna", "IDUdInterna")}), ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCliente", "Cliente", "IDCliente", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("RazonSocial", "RazonSocial"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("CifCliente", "CifCliente")}), "")})
        GridVentas_DesignTimeLayout.LayoutString = resources.GetString("GridVentas_DesignTimeLayout.LayoutString")
        Me.GridVentas.DesignTimeLayout = GridVentas_DesignTimeLayout
        Me.GridVentas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVentas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridVentas.EntityName = "BdgCuadernoCampoEstatalVenta"
        Me.GridVentas.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridVentas.Location = New System.Drawing.Point(0, 0)
        Me.GridVentas.Name = "GridVentas"
        Me.GridVentas.PrimaryDataFields = "IDCuaderno"
        Me.GridVentas.SecondaryDataFields = "IDCuaderno"
        Me.GridVentas.Size = New System.Drawing.Size(706, 353)
        Me.GridVentas.TabIndex = 0
        Me.GridVentas.ViewName = "vBdgCuadernoCampoEstatalVenta"
        '
        'UiTabPageFertilizacion
        '
        Me.UiTabPageFertilizacion.Controls.Add(Me.GridFertilizacion)
        Me.UiTabPageFertilizacion.Key = "Fertilizacion"
        Me.UiTabPageFertilizacion.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageFertilizacion.Name = "UiTabPageFertilizacion"
        Me.UiTabPageFertilizacion.Size = New System.Drawing.Size(706, 353)
        Me.UiTabPageFertilizacion.TabStop = True
        Me.UiTabPageFertilizacion.Text = "6. Fertilización"
        '
        'GridFertilizacion
        '
        Me.GridFertilizacion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca")}), ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NAlbaran", "AlbaranCompraCabecera", "NAlbaran", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDAlbaran", "IDAlbaran")}), ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDUDInterna", "IDUDInterna")}))})
        GridFertilizacion_DesignTimeLayout.LayoutString = resources.GetString("GridFertilizacion_DesignTimeLayout.LayoutString")
        Me.GridFertilizacion.DesignTimeLayout = GridFertilizacion_DesignTimeLayout
        Me.GridFertilizacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFertilizacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.GridFertilizacion.EntityName = "BdgCuadernoCampoEstatalFertilizacion"
        Me.GridFertilizacion.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GridFertilizacion.Location = New System.Drawing.Point(0, 0)
        Me.GridFertilizacion.Name = "GridFertilizacion"
        Me.GridFertilizacion.PrimaryDataFields = "IDCuaderno"
        Me.GridFertilizacion.SecondaryDataFields = "IDCuaderno"
        Me.GridFertilizacion.Size = New System.Drawing.Size(706, 353)
        Me.GridFertilizacion.TabIndex = 0
        Me.GridFertilizacion.ViewName = "vBdgCuadernoCampoEstatalFertilizacion"
        '
        'Observaciones
        '
        Me.Observaciones.Controls.Add(Me.FraObservaciones)
        Me.Observaciones.Key = "Observaciones"
        Me.Observaciones.Location = New System.Drawing.Point(1, 21)
        Me.Observaciones.Name = "Observaciones"
        Me.Observaciones.Size = New System.Drawing.Size(706, 353)
        Me.Observaciones.TabStop = True
        Me.Observaciones.Text = "Observaciones"
        '
        'FraObservaciones
        '
        Me.FraObservaciones.Controls.Add(Me.txtTexto)
        Me.FraObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FraObservaciones.Location = New System.Drawing.Point(0, 0)
        Me.FraObservaciones.Name = "FraObservaciones"
        Me.FraObservaciones.Size = New System.Drawing.Size(706, 353)
        Me.FraObservaciones.TabIndex = 1
        Me.FraObservaciones.TabStop = False
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTexto.Location = New System.Drawing.Point(3, 17)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(700, 333)
        Me.txtTexto.TabIndex = 7
        '
        'BdgCuadernoCampoEstatal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 524)
        Me.EntityName = "BdgCuadernoCampoEstatalCabecera"
        Me.LastUsedDescFields = "NCuaderno"
        Me.Name = "BdgCuadernoCampoEstatal"
        Me.NavigationFields = "NCuaderno"
        Me.Text = "BdgCuadernoCampoEstatal"
        Me.ViewName = "vFrmBdgCuadernoCampoEstatal"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.PanelCabecera.ResumeLayout(False)
        Me.PanelCabecera.PerformLayout()
        CType(Me.cboEstado, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTabsCuaderno.ResumeLayout(False)
        CType(Me.TabCuadernoCampoEstatal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabCuadernoCampoEstatal.ResumeLayout(False)
        Me.UiTabPageGeneral.ResumeLayout(False)
        Me.FraRepresentanteExplotacion.ResumeLayout(False)
        Me.FraRepresentanteExplotacion.PerformLayout()
        Me.FraExplotacion.ResumeLayout(False)
        Me.FraExplotacion.PerformLayout()
        Me.UiTabPageInfGeneral.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.GridOperarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        CType(Me.GridCentros, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridAsesores, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageFincas.ResumeLayout(False)
        CType(Me.TabFincasZonas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFincasZonas.ResumeLayout(False)
        Me.UiTabPageFinca.ResumeLayout(False)
        Me.PanelFincas.ResumeLayout(False)
        CType(Me.GridFincasSigpac, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageZona.ResumeLayout(False)
        Me.PanelZonas.ResumeLayout(False)
        CType(Me.GridZonas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageTratFitosanitarios.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.TabFitosanitario, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFitosanitario.ResumeLayout(False)
        Me.UiTabPageParcela.ResumeLayout(False)
        CType(Me.GridFitoParcela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageParcelaAsesorada.ResumeLayout(False)
        CType(Me.GridParcelaAsesorada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageSemilla.ResumeLayout(False)
        CType(Me.GridSemilla, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPagePostcosecha.ResumeLayout(False)
        CType(Me.GridPostcosecha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageLocales.ResumeLayout(False)
        CType(Me.GridLocales, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageTansporte.ResumeLayout(False)
        CType(Me.GridTransporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraFitosanitarios.ResumeLayout(False)
        Me.UiTabPageAnalisisFitosanitarios.ResumeLayout(False)
        CType(Me.GridAnalisisFitosanitarios, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageVentas.ResumeLayout(False)
        CType(Me.GridVentas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageFertilizacion.ResumeLayout(False)
        CType(Me.GridFertilizacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Observaciones.ResumeLayout(False)
        Me.FraObservaciones.ResumeLayout(False)
        Me.FraObservaciones.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
