Partial Class MntoFichaModelo
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridVtos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridVtos_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column4.ButtonImage")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MntoFichaModelo))
        Dim GridVtos_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column5.ButtonImage")
        Dim GridVtos_DesignTimeLayout_Reference_2 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column7.ButtonImage")
        Dim GridCadencia_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Dim GridCadencia_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim GridCadencia_DesignTimeLayout_Reference_1 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column3.ButtonImage")
        Me.TabFichaModelo = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageFichaModelo = New Janus.Windows.UI.Tab.UITabPage
        Me.FraHipoteca = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblImporteHipoteca = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporteHipoteca = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImporteAnticipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImporteAnticipo = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FraSuperficies = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblSuperficieGarage = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSuperficieGarage = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperficieGarageUtil = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSuperficieGarageUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperficieTrasteroCubiertaUtil = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSuperficieTrasteroCubiertaUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperficieConstruida = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSuperficieConstruida = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperficieTrastero = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSuperficieTrastero = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperficieUtil = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSuperficieUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperficieTrasteroUtil = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSuperficieTrasteroUtil = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblSuperficieTrasteroCubierta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSuperficieTrasteroCubierta = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPrecioViviendaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPrecioViviendaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPrecioGarajeA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPrecioGarajeA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblLetra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLetra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPiso = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPiso = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblEdificio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEdificio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FraLinea = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblNumeroTrasteroCubierta = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumeroTrasteroCubierta = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNumeroTrastero = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumeroTrastero = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNumeroGarage = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumeroGarage = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblImpTotalA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpTotalA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpIvaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpIvaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblImpVentaA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtImpVentaA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPrecioTrasteroA = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPrecioTrasteroA = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblIDTipoIVA = New Cyrinex.Expertis.Engine.UI.Label
        Me.ulDescTipoIVA = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDTipoIVA = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblInscripcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtInscripcion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFinca = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFolio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtFolio = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLibro = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtLibro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCuotaParticipacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCuotaParticipacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRespHipotecaria = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtRespHipotecaria = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCuotaHipotecaria = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCuotaHipotecaria = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCuotaPartTrasteroSotano = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCuotaPartTrasteroSotano = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblCuotaPartGarage = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCuotaPartGarage = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblMetrosZonasComunes = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMetrosZonasComunes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPageVencimientos = New Janus.Windows.UI.Tab.UITabPage
        Me.GridVtos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlVencimientos = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblVencimientos = New Cyrinex.Expertis.Engine.UI.Label
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.GridCadencia = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageContratos = New Janus.Windows.UI.Tab.UITabPage
        Me.pnlObservaciones = New Cyrinex.Expertis.Engine.UI.Panel
        Me.txtTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblTexto = New Cyrinex.Expertis.Engine.UI.Label
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.FraDescripciones = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblDescripcion4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescripcion4 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescripcion3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescripcion3 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescripcion2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescripcion2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDescripcion1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescripcion1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmdContratoTipo = New Cyrinex.Expertis.Engine.UI.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.lblURLContratoTipo = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtURLContratoTipo = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmdContratoTipoWord = New Cyrinex.Expertis.Engine.UI.Button
        Me.PicCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.ulDescTipoLocal = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.ulDescObra = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lbliIdClaseLocal = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtIDClaseLocal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNObra = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNObra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.OpenDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.TabFichaModelo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabFichaModelo.SuspendLayout()
        Me.TabPageFichaModelo.SuspendLayout()
        Me.FraHipoteca.SuspendLayout()
        Me.FraSuperficies.SuspendLayout()
        Me.TabPageVencimientos.SuspendLayout()
        CType(Me.GridVtos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVencimientos.SuspendLayout()
        CType(Me.GridCadencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageContratos.SuspendLayout()
        Me.pnlObservaciones.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.FraDescripciones.SuspendLayout()
        Me.PicCabecera.SuspendLayout()
        Me.SuspendLayout()
        '
        'Duplicate
        '
        Me.Duplicate.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(695, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 39)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'NewRow
        '
        Me.NewRow.Visible = Janus.Windows.UI.InheritableBoolean.[False]
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.TabFichaModelo)
        Me.MainPanel.Controls.Add(Me.PicCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(688, 452)
        '
        'TabFichaModelo
        '
        Me.TabFichaModelo.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.TabFichaModelo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabFichaModelo.Location = New System.Drawing.Point(0, 54)
        Me.TabFichaModelo.Name = "TabFichaModelo"
        Me.TabFichaModelo.Size = New System.Drawing.Size(688, 398)
        Me.TabFichaModelo.TabIndex = 0
        Me.TabFichaModelo.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageFichaModelo, Me.TabPageVencimientos, Me.TabPageContratos})
        Me.TabFichaModelo.Text = "Contrato Tipo y Descripciones"
        Me.TabFichaModelo.UseThemes = True
        '
        'TabPageFichaModelo
        '
        Me.TabPageFichaModelo.Controls.Add(Me.FraHipoteca)
        Me.TabPageFichaModelo.Controls.Add(Me.FraSuperficies)
        Me.TabPageFichaModelo.Controls.Add(Me.lblPrecioViviendaA)
        Me.TabPageFichaModelo.Controls.Add(Me.txtPrecioViviendaA)
        Me.TabPageFichaModelo.Controls.Add(Me.lblPrecioGarajeA)
        Me.TabPageFichaModelo.Controls.Add(Me.txtPrecioGarajeA)
        Me.TabPageFichaModelo.Controls.Add(Me.lblLetra)
        Me.TabPageFichaModelo.Controls.Add(Me.txtLetra)
        Me.TabPageFichaModelo.Controls.Add(Me.lblPiso)
        Me.TabPageFichaModelo.Controls.Add(Me.txtPiso)
        Me.TabPageFichaModelo.Controls.Add(Me.lblEdificio)
        Me.TabPageFichaModelo.Controls.Add(Me.txtEdificio)
        Me.TabPageFichaModelo.Controls.Add(Me.FraLinea)
        Me.TabPageFichaModelo.Controls.Add(Me.lblNumeroTrasteroCubierta)
        Me.TabPageFichaModelo.Controls.Add(Me.txtNumeroTrasteroCubierta)
        Me.TabPageFichaModelo.Controls.Add(Me.lblNumeroTrastero)
        Me.TabPageFichaModelo.Controls.Add(Me.txtNumeroTrastero)
        Me.TabPageFichaModelo.Controls.Add(Me.lblNumeroGarage)
        Me.TabPageFichaModelo.Controls.Add(Me.txtNumeroGarage)
        Me.TabPageFichaModelo.Controls.Add(Me.lblImpTotalA)
        Me.TabPageFichaModelo.Controls.Add(Me.txtImpTotalA)
        Me.TabPageFichaModelo.Controls.Add(Me.lblImpIvaA)
        Me.TabPageFichaModelo.Controls.Add(Me.txtImpIvaA)
        Me.TabPageFichaModelo.Controls.Add(Me.lblImpVentaA)
        Me.TabPageFichaModelo.Controls.Add(Me.txtImpVentaA)
        Me.TabPageFichaModelo.Controls.Add(Me.lblPrecioTrasteroA)
        Me.TabPageFichaModelo.Controls.Add(Me.txtPrecioTrasteroA)
        Me.TabPageFichaModelo.Controls.Add(Me.lblIDTipoIVA)
        Me.TabPageFichaModelo.Controls.Add(Me.ulDescTipoIVA)
        Me.TabPageFichaModelo.Controls.Add(Me.advIDTipoIVA)
        Me.TabPageFichaModelo.Controls.Add(Me.lblInscripcion)
        Me.TabPageFichaModelo.Controls.Add(Me.txtInscripcion)
        Me.TabPageFichaModelo.Controls.Add(Me.lblFinca)
        Me.TabPageFichaModelo.Controls.Add(Me.txtFinca)
        Me.TabPageFichaModelo.Controls.Add(Me.lblFolio)
        Me.TabPageFichaModelo.Controls.Add(Me.txtFolio)
        Me.TabPageFichaModelo.Controls.Add(Me.lblLibro)
        Me.TabPageFichaModelo.Controls.Add(Me.txtLibro)
        Me.TabPageFichaModelo.Controls.Add(Me.lblCuotaParticipacion)
        Me.TabPageFichaModelo.Controls.Add(Me.txtCuotaParticipacion)
        Me.TabPageFichaModelo.Controls.Add(Me.lblRespHipotecaria)
        Me.TabPageFichaModelo.Controls.Add(Me.txtRespHipotecaria)
        Me.TabPageFichaModelo.Controls.Add(Me.lblCuotaHipotecaria)
        Me.TabPageFichaModelo.Controls.Add(Me.txtCuotaHipotecaria)
        Me.TabPageFichaModelo.Controls.Add(Me.lblCuotaPartTrasteroSotano)
        Me.TabPageFichaModelo.Controls.Add(Me.txtCuotaPartTrasteroSotano)
        Me.TabPageFichaModelo.Controls.Add(Me.lblCuotaPartGarage)
        Me.TabPageFichaModelo.Controls.Add(Me.txtCuotaPartGarage)
        Me.TabPageFichaModelo.Controls.Add(Me.lblMetrosZonasComunes)
        Me.TabPageFichaModelo.Controls.Add(Me.txtMetrosZonasComunes)
        Me.TabPageFichaModelo.Key = "FichaModelo"
        Me.TabPageFichaModelo.Location = New System.Drawing.Point(1, 21)
        Me.TabPageFichaModelo.Name = "TabPageFichaModelo"
        Me.TabPageFichaModelo.Size = New System.Drawing.Size(686, 376)
        Me.TabPageFichaModelo.TabStop = True
        Me.TabPageFichaModelo.Text = "Ficha modelo"
        '
        'FraHipoteca
        '
        Me.FraHipoteca.Controls.Add(Me.lblImporteHipoteca)
        Me.FraHipoteca.Controls.Add(Me.txtImporteHipoteca)
        Me.FraHipoteca.Controls.Add(Me.lblImporteAnticipo)
        Me.FraHipoteca.Controls.Add(Me.txtImporteAnticipo)
        Me.FraHipoteca.Location = New System.Drawing.Point(485, -2)
        Me.FraHipoteca.Name = "FraHipoteca"
        Me.FraHipoteca.Size = New System.Drawing.Size(202, 65)
        Me.FraHipoteca.TabIndex = 106
        Me.FraHipoteca.TabStop = False
        '
        'lblImporteHipoteca
        '
        Me.lblImporteHipoteca.Location = New System.Drawing.Point(7, 16)
        Me.lblImporteHipoteca.Name = "lblImporteHipoteca"
        Me.lblImporteHipoteca.Size = New System.Drawing.Size(87, 13)
        Me.lblImporteHipoteca.TabIndex = 0
        Me.lblImporteHipoteca.Text = "Imp. Hipoteca"
        '
        'txtImporteHipoteca
        '
        Me.TryDataBinding(Me.txtImporteHipoteca, New System.Windows.Forms.Binding("Value", Me, "ImporteHipoteca", True))
        Me.txtImporteHipoteca.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteHipoteca.Location = New System.Drawing.Point(104, 12)
        Me.txtImporteHipoteca.Name = "txtImporteHipoteca"
        Me.txtImporteHipoteca.Size = New System.Drawing.Size(87, 21)
        Me.txtImporteHipoteca.TabIndex = 6
        '
        'lblImporteAnticipo
        '
        Me.lblImporteAnticipo.Location = New System.Drawing.Point(7, 42)
        Me.lblImporteAnticipo.Name = "lblImporteAnticipo"
        Me.lblImporteAnticipo.Size = New System.Drawing.Size(39, 13)
        Me.lblImporteAnticipo.TabIndex = 8
        Me.lblImporteAnticipo.Text = "Señal"
        '
        'txtImporteAnticipo
        '
        Me.TryDataBinding(Me.txtImporteAnticipo, New System.Windows.Forms.Binding("Value", Me, "ImporteAnticipo", True))
        Me.txtImporteAnticipo.DisabledBackColor = System.Drawing.Color.White
        Me.txtImporteAnticipo.Location = New System.Drawing.Point(104, 38)
        Me.txtImporteAnticipo.Name = "txtImporteAnticipo"
        Me.txtImporteAnticipo.Size = New System.Drawing.Size(87, 21)
        Me.txtImporteAnticipo.TabIndex = 7
        '
        'FraSuperficies
        '
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieGarage)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieGarage)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieGarageUtil)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieGarageUtil)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieTrasteroCubiertaUtil)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieTrasteroCubiertaUtil)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieConstruida)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieConstruida)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieTrastero)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieTrastero)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieUtil)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieUtil)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieTrasteroUtil)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieTrasteroUtil)
        Me.FraSuperficies.Controls.Add(Me.lblSuperficieTrasteroCubierta)
        Me.FraSuperficies.Controls.Add(Me.txtSuperficieTrasteroCubierta)
        Me.FraSuperficies.Location = New System.Drawing.Point(4, 73)
        Me.FraSuperficies.Name = "FraSuperficies"
        Me.FraSuperficies.Size = New System.Drawing.Size(681, 79)
        Me.FraSuperficies.TabIndex = 105
        Me.FraSuperficies.TabStop = False
        Me.FraSuperficies.Text = "Superficies"
        '
        'lblSuperficieGarage
        '
        Me.lblSuperficieGarage.Location = New System.Drawing.Point(537, 25)
        Me.lblSuperficieGarage.Name = "lblSuperficieGarage"
        Me.lblSuperficieGarage.Size = New System.Drawing.Size(46, 13)
        Me.lblSuperficieGarage.TabIndex = 0
        Me.lblSuperficieGarage.Text = "Garaje"
        '
        'txtSuperficieGarage
        '
        Me.TryDataBinding(Me.txtSuperficieGarage, New System.Windows.Forms.Binding("Value", Me, "SuperficieGarage", True))
        Me.txtSuperficieGarage.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieGarage.Location = New System.Drawing.Point(606, 21)
        Me.txtSuperficieGarage.Name = "txtSuperficieGarage"
        Me.txtSuperficieGarage.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieGarage.TabIndex = 14
        '
        'lblSuperficieGarageUtil
        '
        Me.lblSuperficieGarageUtil.Location = New System.Drawing.Point(537, 50)
        Me.lblSuperficieGarageUtil.Name = "lblSuperficieGarageUtil"
        Me.lblSuperficieGarageUtil.Size = New System.Drawing.Size(68, 13)
        Me.lblSuperficieGarageUtil.TabIndex = 16
        Me.lblSuperficieGarageUtil.Text = "Garaje Util"
        '
        'txtSuperficieGarageUtil
        '
        Me.TryDataBinding(Me.txtSuperficieGarageUtil, New System.Windows.Forms.Binding("Value", Me, "SuperficieGarageUtil", True))
        Me.txtSuperficieGarageUtil.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieGarageUtil.Location = New System.Drawing.Point(606, 46)
        Me.txtSuperficieGarageUtil.Name = "txtSuperficieGarageUtil"
        Me.txtSuperficieGarageUtil.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieGarageUtil.TabIndex = 15
        '
        'lblSuperficieTrasteroCubiertaUtil
        '
        Me.lblSuperficieTrasteroCubiertaUtil.Location = New System.Drawing.Point(322, 50)
        Me.lblSuperficieTrasteroCubiertaUtil.Name = "lblSuperficieTrasteroCubiertaUtil"
        Me.lblSuperficieTrasteroCubiertaUtil.Size = New System.Drawing.Size(130, 13)
        Me.lblSuperficieTrasteroCubiertaUtil.TabIndex = 17
        Me.lblSuperficieTrasteroCubiertaUtil.Text = "Trastero Cubierta Util"
        '
        'txtSuperficieTrasteroCubiertaUtil
        '
        Me.TryDataBinding(Me.txtSuperficieTrasteroCubiertaUtil, New System.Windows.Forms.Binding("Value", Me, "SuperficieTrasteroCubiertaUtil", True))
        Me.txtSuperficieTrasteroCubiertaUtil.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieTrasteroCubiertaUtil.Location = New System.Drawing.Point(456, 46)
        Me.txtSuperficieTrasteroCubiertaUtil.Name = "txtSuperficieTrasteroCubiertaUtil"
        Me.txtSuperficieTrasteroCubiertaUtil.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieTrasteroCubiertaUtil.TabIndex = 13
        '
        'lblSuperficieConstruida
        '
        Me.lblSuperficieConstruida.Location = New System.Drawing.Point(7, 25)
        Me.lblSuperficieConstruida.Name = "lblSuperficieConstruida"
        Me.lblSuperficieConstruida.Size = New System.Drawing.Size(30, 13)
        Me.lblSuperficieConstruida.TabIndex = 18
        Me.lblSuperficieConstruida.Text = "Piso"
        '
        'txtSuperficieConstruida
        '
        Me.TryDataBinding(Me.txtSuperficieConstruida, New System.Windows.Forms.Binding("Value", Me, "SuperficieConstruida", True))
        Me.txtSuperficieConstruida.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieConstruida.Location = New System.Drawing.Point(74, 21)
        Me.txtSuperficieConstruida.Name = "txtSuperficieConstruida"
        Me.txtSuperficieConstruida.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieConstruida.TabIndex = 8
        '
        'lblSuperficieTrastero
        '
        Me.lblSuperficieTrastero.Location = New System.Drawing.Point(159, 25)
        Me.lblSuperficieTrastero.Name = "lblSuperficieTrastero"
        Me.lblSuperficieTrastero.Size = New System.Drawing.Size(55, 13)
        Me.lblSuperficieTrastero.TabIndex = 19
        Me.lblSuperficieTrastero.Text = "Trastero"
        '
        'txtSuperficieTrastero
        '
        Me.TryDataBinding(Me.txtSuperficieTrastero, New System.Windows.Forms.Binding("Value", Me, "SuperficieTrastero", True))
        Me.txtSuperficieTrastero.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieTrastero.Location = New System.Drawing.Point(238, 21)
        Me.txtSuperficieTrastero.Name = "txtSuperficieTrastero"
        Me.txtSuperficieTrastero.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieTrastero.TabIndex = 10
        '
        'lblSuperficieUtil
        '
        Me.lblSuperficieUtil.Location = New System.Drawing.Point(7, 50)
        Me.lblSuperficieUtil.Name = "lblSuperficieUtil"
        Me.lblSuperficieUtil.Size = New System.Drawing.Size(52, 13)
        Me.lblSuperficieUtil.TabIndex = 20
        Me.lblSuperficieUtil.Text = "Piso Util"
        '
        'txtSuperficieUtil
        '
        Me.TryDataBinding(Me.txtSuperficieUtil, New System.Windows.Forms.Binding("Value", Me, "SuperficieUtil", True))
        Me.txtSuperficieUtil.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieUtil.Location = New System.Drawing.Point(74, 46)
        Me.txtSuperficieUtil.Name = "txtSuperficieUtil"
        Me.txtSuperficieUtil.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieUtil.TabIndex = 9
        '
        'lblSuperficieTrasteroUtil
        '
        Me.lblSuperficieTrasteroUtil.Location = New System.Drawing.Point(159, 50)
        Me.lblSuperficieTrasteroUtil.Name = "lblSuperficieTrasteroUtil"
        Me.lblSuperficieTrasteroUtil.Size = New System.Drawing.Size(77, 13)
        Me.lblSuperficieTrasteroUtil.TabIndex = 21
        Me.lblSuperficieTrasteroUtil.Text = "Trastero Util"
        '
        'txtSuperficieTrasteroUtil
        '
        Me.TryDataBinding(Me.txtSuperficieTrasteroUtil, New System.Windows.Forms.Binding("Value", Me, "SuperficieTrasteroUtil", True))
        Me.txtSuperficieTrasteroUtil.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieTrasteroUtil.Location = New System.Drawing.Point(238, 46)
        Me.txtSuperficieTrasteroUtil.Name = "txtSuperficieTrasteroUtil"
        Me.txtSuperficieTrasteroUtil.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieTrasteroUtil.TabIndex = 11
        '
        'lblSuperficieTrasteroCubierta
        '
        Me.lblSuperficieTrasteroCubierta.Location = New System.Drawing.Point(322, 25)
        Me.lblSuperficieTrasteroCubierta.Name = "lblSuperficieTrasteroCubierta"
        Me.lblSuperficieTrasteroCubierta.Size = New System.Drawing.Size(108, 13)
        Me.lblSuperficieTrasteroCubierta.TabIndex = 22
        Me.lblSuperficieTrasteroCubierta.Text = "Trastero Cubierta"
        '
        'txtSuperficieTrasteroCubierta
        '
        Me.TryDataBinding(Me.txtSuperficieTrasteroCubierta, New System.Windows.Forms.Binding("Value", Me, "SuperficieTrasteroCubierta", True))
        Me.txtSuperficieTrasteroCubierta.DisabledBackColor = System.Drawing.Color.White
        Me.txtSuperficieTrasteroCubierta.Location = New System.Drawing.Point(456, 21)
        Me.txtSuperficieTrasteroCubierta.Name = "txtSuperficieTrasteroCubierta"
        Me.txtSuperficieTrasteroCubierta.Size = New System.Drawing.Size(67, 21)
        Me.txtSuperficieTrasteroCubierta.TabIndex = 12
        '
        'lblPrecioViviendaA
        '
        Me.lblPrecioViviendaA.AutoSize = False
        Me.lblPrecioViviendaA.Location = New System.Drawing.Point(34, 302)
        Me.lblPrecioViviendaA.Name = "lblPrecioViviendaA"
        Me.lblPrecioViviendaA.Size = New System.Drawing.Size(100, 17)
        Me.lblPrecioViviendaA.TabIndex = 107
        Me.lblPrecioViviendaA.Text = "Precio Vivienda"
        Me.lblPrecioViviendaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrecioViviendaA
        '
        Me.TryDataBinding(Me.txtPrecioViviendaA, New System.Windows.Forms.Binding("Value", Me, "PrecioViviendaA", True))
        Me.txtPrecioViviendaA.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrecioViviendaA.Location = New System.Drawing.Point(34, 324)
        Me.txtPrecioViviendaA.Name = "txtPrecioViviendaA"
        Me.txtPrecioViviendaA.Size = New System.Drawing.Size(100, 21)
        Me.txtPrecioViviendaA.TabIndex = 27
        '
        'lblPrecioGarajeA
        '
        Me.lblPrecioGarajeA.AutoSize = False
        Me.lblPrecioGarajeA.Location = New System.Drawing.Point(139, 302)
        Me.lblPrecioGarajeA.Name = "lblPrecioGarajeA"
        Me.lblPrecioGarajeA.Size = New System.Drawing.Size(100, 17)
        Me.lblPrecioGarajeA.TabIndex = 108
        Me.lblPrecioGarajeA.Text = "Precio Garaje"
        Me.lblPrecioGarajeA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrecioGarajeA
        '
        Me.TryDataBinding(Me.txtPrecioGarajeA, New System.Windows.Forms.Binding("Value", Me, "PrecioGarajeA", True))
        Me.txtPrecioGarajeA.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrecioGarajeA.Location = New System.Drawing.Point(139, 324)
        Me.txtPrecioGarajeA.Name = "txtPrecioGarajeA"
        Me.txtPrecioGarajeA.Size = New System.Drawing.Size(100, 21)
        Me.txtPrecioGarajeA.TabIndex = 28
        '
        'lblLetra
        '
        Me.lblLetra.Location = New System.Drawing.Point(327, 14)
        Me.lblLetra.Name = "lblLetra"
        Me.lblLetra.Size = New System.Drawing.Size(36, 13)
        Me.lblLetra.TabIndex = 109
        Me.lblLetra.Text = "Letra"
        '
        'txtLetra
        '
        Me.TryDataBinding(Me.txtLetra, New System.Windows.Forms.Binding("Text", Me, "Letra", True))
        Me.txtLetra.DisabledBackColor = System.Drawing.Color.White
        Me.txtLetra.Location = New System.Drawing.Point(388, 10)
        Me.txtLetra.Name = "txtLetra"
        Me.txtLetra.Size = New System.Drawing.Size(89, 21)
        Me.txtLetra.TabIndex = 4
        '
        'lblPiso
        '
        Me.lblPiso.Location = New System.Drawing.Point(174, 14)
        Me.lblPiso.Name = "lblPiso"
        Me.lblPiso.Size = New System.Drawing.Size(30, 13)
        Me.lblPiso.TabIndex = 110
        Me.lblPiso.Text = "Piso"
        '
        'txtPiso
        '
        Me.TryDataBinding(Me.txtPiso, New System.Windows.Forms.Binding("Text", Me, "Piso", True))
        Me.txtPiso.DisabledBackColor = System.Drawing.Color.White
        Me.txtPiso.Location = New System.Drawing.Point(235, 10)
        Me.txtPiso.Name = "txtPiso"
        Me.txtPiso.Size = New System.Drawing.Size(89, 21)
        Me.txtPiso.TabIndex = 2
        '
        'lblEdificio
        '
        Me.lblEdificio.Location = New System.Drawing.Point(13, 14)
        Me.lblEdificio.Name = "lblEdificio"
        Me.lblEdificio.Size = New System.Drawing.Size(47, 13)
        Me.lblEdificio.TabIndex = 111
        Me.lblEdificio.Text = "Edificio"
        '
        'txtEdificio
        '
        Me.TryDataBinding(Me.txtEdificio, New System.Windows.Forms.Binding("Text", Me, "Edificio", True))
        Me.txtEdificio.DisabledBackColor = System.Drawing.Color.White
        Me.txtEdificio.Location = New System.Drawing.Point(74, 10)
        Me.txtEdificio.Name = "txtEdificio"
        Me.txtEdificio.Size = New System.Drawing.Size(89, 21)
        Me.txtEdificio.TabIndex = 0
        '
        'FraLinea
        '
        Me.FraLinea.Location = New System.Drawing.Point(0, 66)
        Me.FraLinea.Name = "FraLinea"
        Me.FraLinea.Size = New System.Drawing.Size(685, 3)
        Me.FraLinea.TabIndex = 104
        Me.FraLinea.TabStop = False
        '
        'lblNumeroTrasteroCubierta
        '
        Me.lblNumeroTrasteroCubierta.AutoSize = False
        Me.lblNumeroTrasteroCubierta.Location = New System.Drawing.Point(174, 34)
        Me.lblNumeroTrasteroCubierta.Name = "lblNumeroTrasteroCubierta"
        Me.lblNumeroTrasteroCubierta.Size = New System.Drawing.Size(52, 28)
        Me.lblNumeroTrasteroCubierta.TabIndex = 112
        Me.lblNumeroTrasteroCubierta.Text = "Trastero Cubierta"
        '
        'txtNumeroTrasteroCubierta
        '
        Me.TryDataBinding(Me.txtNumeroTrasteroCubierta, New System.Windows.Forms.Binding("Text", Me, "NumeroTrasteroCubierta", True))
        Me.txtNumeroTrasteroCubierta.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroTrasteroCubierta.Location = New System.Drawing.Point(235, 36)
        Me.txtNumeroTrasteroCubierta.Name = "txtNumeroTrasteroCubierta"
        Me.txtNumeroTrasteroCubierta.Size = New System.Drawing.Size(89, 21)
        Me.txtNumeroTrasteroCubierta.TabIndex = 3
        '
        'lblNumeroTrastero
        '
        Me.lblNumeroTrastero.Location = New System.Drawing.Point(13, 40)
        Me.lblNumeroTrastero.Name = "lblNumeroTrastero"
        Me.lblNumeroTrastero.Size = New System.Drawing.Size(55, 13)
        Me.lblNumeroTrastero.TabIndex = 113
        Me.lblNumeroTrastero.Text = "Trastero"
        '
        'txtNumeroTrastero
        '
        Me.TryDataBinding(Me.txtNumeroTrastero, New System.Windows.Forms.Binding("Text", Me, "NumeroTrastero", True))
        Me.txtNumeroTrastero.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroTrastero.Location = New System.Drawing.Point(74, 36)
        Me.txtNumeroTrastero.Name = "txtNumeroTrastero"
        Me.txtNumeroTrastero.Size = New System.Drawing.Size(89, 21)
        Me.txtNumeroTrastero.TabIndex = 1
        '
        'lblNumeroGarage
        '
        Me.lblNumeroGarage.Location = New System.Drawing.Point(327, 40)
        Me.lblNumeroGarage.Name = "lblNumeroGarage"
        Me.lblNumeroGarage.Size = New System.Drawing.Size(46, 13)
        Me.lblNumeroGarage.TabIndex = 114
        Me.lblNumeroGarage.Text = "Garaje"
        '
        'txtNumeroGarage
        '
        Me.TryDataBinding(Me.txtNumeroGarage, New System.Windows.Forms.Binding("Text", Me, "NumeroGarage", True))
        Me.txtNumeroGarage.DisabledBackColor = System.Drawing.Color.White
        Me.txtNumeroGarage.Location = New System.Drawing.Point(388, 36)
        Me.txtNumeroGarage.Name = "txtNumeroGarage"
        Me.txtNumeroGarage.Size = New System.Drawing.Size(89, 21)
        Me.txtNumeroGarage.TabIndex = 5
        '
        'lblImpTotalA
        '
        Me.lblImpTotalA.AutoSize = False
        Me.lblImpTotalA.Location = New System.Drawing.Point(559, 302)
        Me.lblImpTotalA.Name = "lblImpTotalA"
        Me.lblImpTotalA.Size = New System.Drawing.Size(100, 17)
        Me.lblImpTotalA.TabIndex = 115
        Me.lblImpTotalA.Text = "Importe Total"
        Me.lblImpTotalA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImpTotalA
        '
        Me.TryDataBinding(Me.txtImpTotalA, New System.Windows.Forms.Binding("Value", Me, "ImpTotalA", True))
        Me.txtImpTotalA.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpTotalA.Enabled = False
        Me.txtImpTotalA.Location = New System.Drawing.Point(559, 324)
        Me.txtImpTotalA.Name = "txtImpTotalA"
        Me.txtImpTotalA.Size = New System.Drawing.Size(100, 21)
        Me.txtImpTotalA.TabIndex = 103
        '
        'lblImpIvaA
        '
        Me.lblImpIvaA.AutoSize = False
        Me.lblImpIvaA.Location = New System.Drawing.Point(454, 302)
        Me.lblImpIvaA.Name = "lblImpIvaA"
        Me.lblImpIvaA.Size = New System.Drawing.Size(100, 17)
        Me.lblImpIvaA.TabIndex = 116
        Me.lblImpIvaA.Text = "Importe Iva"
        Me.lblImpIvaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImpIvaA
        '
        Me.TryDataBinding(Me.txtImpIvaA, New System.Windows.Forms.Binding("Value", Me, "ImpIvaA", True))
        Me.txtImpIvaA.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpIvaA.Enabled = False
        Me.txtImpIvaA.Location = New System.Drawing.Point(454, 324)
        Me.txtImpIvaA.Name = "txtImpIvaA"
        Me.txtImpIvaA.Size = New System.Drawing.Size(100, 21)
        Me.txtImpIvaA.TabIndex = 102
        '
        'lblImpVentaA
        '
        Me.lblImpVentaA.AutoSize = False
        Me.lblImpVentaA.Location = New System.Drawing.Point(349, 302)
        Me.lblImpVentaA.Name = "lblImpVentaA"
        Me.lblImpVentaA.Size = New System.Drawing.Size(100, 17)
        Me.lblImpVentaA.TabIndex = 117
        Me.lblImpVentaA.Text = "Importe Venta"
        Me.lblImpVentaA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtImpVentaA
        '
        Me.TryDataBinding(Me.txtImpVentaA, New System.Windows.Forms.Binding("Value", Me, "ImpVentaA", True))
        Me.txtImpVentaA.DisabledBackColor = System.Drawing.Color.White
        Me.txtImpVentaA.Enabled = False
        Me.txtImpVentaA.Location = New System.Drawing.Point(349, 324)
        Me.txtImpVentaA.Name = "txtImpVentaA"
        Me.txtImpVentaA.Size = New System.Drawing.Size(100, 21)
        Me.txtImpVentaA.TabIndex = 101
        '
        'lblPrecioTrasteroA
        '
        Me.lblPrecioTrasteroA.AutoSize = False
        Me.lblPrecioTrasteroA.Location = New System.Drawing.Point(244, 302)
        Me.lblPrecioTrasteroA.Name = "lblPrecioTrasteroA"
        Me.lblPrecioTrasteroA.Size = New System.Drawing.Size(100, 17)
        Me.lblPrecioTrasteroA.TabIndex = 118
        Me.lblPrecioTrasteroA.Text = "Precio Trastero"
        Me.lblPrecioTrasteroA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPrecioTrasteroA
        '
        Me.TryDataBinding(Me.txtPrecioTrasteroA, New System.Windows.Forms.Binding("Value", Me, "PrecioTrasteroA", True))
        Me.txtPrecioTrasteroA.DisabledBackColor = System.Drawing.Color.White
        Me.txtPrecioTrasteroA.Location = New System.Drawing.Point(244, 324)
        Me.txtPrecioTrasteroA.Name = "txtPrecioTrasteroA"
        Me.txtPrecioTrasteroA.Size = New System.Drawing.Size(100, 21)
        Me.txtPrecioTrasteroA.TabIndex = 29
        '
        'lblIDTipoIVA
        '
        Me.lblIDTipoIVA.Location = New System.Drawing.Point(11, 265)
        Me.lblIDTipoIVA.Name = "lblIDTipoIVA"
        Me.lblIDTipoIVA.Size = New System.Drawing.Size(56, 13)
        Me.lblIDTipoIVA.TabIndex = 119
        Me.lblIDTipoIVA.Text = "Tipo IVA"
        '
        'ulDescTipoIVA
        '
        Me.TryDataBinding(Me.ulDescTipoIVA, New System.Windows.Forms.Binding("Text", Me.advIDTipoIVA, "DescTipoIva", True))
        Me.ulDescTipoIVA.Location = New System.Drawing.Point(158, 261)
        Me.ulDescTipoIVA.Name = "ulDescTipoIVA"
        Me.ulDescTipoIVA.Size = New System.Drawing.Size(341, 23)
        Me.ulDescTipoIVA.TabIndex = 120
        '
        'advIDTipoIVA
        '
        Me.TryDataBinding(Me.advIDTipoIVA, New System.Windows.Forms.Binding("Text", Me, "IDTipoIVA", True))
        Me.advIDTipoIVA.DisabledBackColor = System.Drawing.Color.White
        Me.advIDTipoIVA.EntityName = "TipoIva"
        Me.advIDTipoIVA.Location = New System.Drawing.Point(69, 261)
        Me.advIDTipoIVA.Name = "advIDTipoIVA"
        Me.advIDTipoIVA.PrimaryDataFields = "IDTipoIVA"
        Me.advIDTipoIVA.SecondaryDataFields = "IDTipoIva"
        Me.advIDTipoIVA.Size = New System.Drawing.Size(85, 23)
        Me.advIDTipoIVA.TabIndex = 26
        Me.advIDTipoIVA.ViewName = "tbMaestroTipoIva"
        '
        'lblInscripcion
        '
        Me.lblInscripcion.Location = New System.Drawing.Point(506, 242)
        Me.lblInscripcion.Name = "lblInscripcion"
        Me.lblInscripcion.Size = New System.Drawing.Size(69, 13)
        Me.lblInscripcion.TabIndex = 121
        Me.lblInscripcion.Text = "Inscripción"
        '
        'txtInscripcion
        '
        Me.TryDataBinding(Me.txtInscripcion, New System.Windows.Forms.Binding("Text", Me, "Inscripcion", True))
        Me.txtInscripcion.DisabledBackColor = System.Drawing.Color.White
        Me.txtInscripcion.Location = New System.Drawing.Point(576, 238)
        Me.txtInscripcion.Name = "txtInscripcion"
        Me.txtInscripcion.Size = New System.Drawing.Size(106, 21)
        Me.txtInscripcion.TabIndex = 25
        '
        'lblFinca
        '
        Me.lblFinca.Location = New System.Drawing.Point(506, 217)
        Me.lblFinca.Name = "lblFinca"
        Me.lblFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblFinca.TabIndex = 122
        Me.lblFinca.Text = "Finca"
        '
        'txtFinca
        '
        Me.TryDataBinding(Me.txtFinca, New System.Windows.Forms.Binding("Text", Me, "Finca", True))
        Me.txtFinca.DisabledBackColor = System.Drawing.Color.White
        Me.txtFinca.Location = New System.Drawing.Point(576, 213)
        Me.txtFinca.Name = "txtFinca"
        Me.txtFinca.Size = New System.Drawing.Size(106, 21)
        Me.txtFinca.TabIndex = 24
        '
        'lblFolio
        '
        Me.lblFolio.Location = New System.Drawing.Point(506, 192)
        Me.lblFolio.Name = "lblFolio"
        Me.lblFolio.Size = New System.Drawing.Size(33, 13)
        Me.lblFolio.TabIndex = 123
        Me.lblFolio.Text = "Folio"
        '
        'txtFolio
        '
        Me.TryDataBinding(Me.txtFolio, New System.Windows.Forms.Binding("Text", Me, "Folio", True))
        Me.txtFolio.DisabledBackColor = System.Drawing.Color.White
        Me.txtFolio.Location = New System.Drawing.Point(576, 188)
        Me.txtFolio.Name = "txtFolio"
        Me.txtFolio.Size = New System.Drawing.Size(106, 21)
        Me.txtFolio.TabIndex = 23
        '
        'lblLibro
        '
        Me.lblLibro.Location = New System.Drawing.Point(506, 167)
        Me.lblLibro.Name = "lblLibro"
        Me.lblLibro.Size = New System.Drawing.Size(35, 13)
        Me.lblLibro.TabIndex = 124
        Me.lblLibro.Text = "Libro"
        '
        'txtLibro
        '
        Me.TryDataBinding(Me.txtLibro, New System.Windows.Forms.Binding("Text", Me, "Libro", True))
        Me.txtLibro.DisabledBackColor = System.Drawing.Color.White
        Me.txtLibro.Location = New System.Drawing.Point(576, 163)
        Me.txtLibro.Name = "txtLibro"
        Me.txtLibro.Size = New System.Drawing.Size(106, 21)
        Me.txtLibro.TabIndex = 22
        '
        'lblCuotaParticipacion
        '
        Me.lblCuotaParticipacion.Location = New System.Drawing.Point(283, 216)
        Me.lblCuotaParticipacion.Name = "lblCuotaParticipacion"
        Me.lblCuotaParticipacion.Size = New System.Drawing.Size(72, 13)
        Me.lblCuotaParticipacion.TabIndex = 125
        Me.lblCuotaParticipacion.Text = "Cuota Part."
        '
        'txtCuotaParticipacion
        '
        Me.TryDataBinding(Me.txtCuotaParticipacion, New System.Windows.Forms.Binding("Text", Me, "CuotaParticipacion", True))
        Me.txtCuotaParticipacion.DisabledBackColor = System.Drawing.Color.White
        Me.txtCuotaParticipacion.Location = New System.Drawing.Point(377, 212)
        Me.txtCuotaParticipacion.Name = "txtCuotaParticipacion"
        Me.txtCuotaParticipacion.Size = New System.Drawing.Size(114, 21)
        Me.txtCuotaParticipacion.TabIndex = 21
        '
        'lblRespHipotecaria
        '
        Me.lblRespHipotecaria.Location = New System.Drawing.Point(283, 190)
        Me.lblRespHipotecaria.Name = "lblRespHipotecaria"
        Me.lblRespHipotecaria.Size = New System.Drawing.Size(89, 13)
        Me.lblRespHipotecaria.TabIndex = 126
        Me.lblRespHipotecaria.Text = "Resp. Hipotec."
        '
        'txtRespHipotecaria
        '
        Me.TryDataBinding(Me.txtRespHipotecaria, New System.Windows.Forms.Binding("Value", Me, "RespHipotecaria", True))
        Me.txtRespHipotecaria.DisabledBackColor = System.Drawing.Color.White
        Me.txtRespHipotecaria.Location = New System.Drawing.Point(377, 186)
        Me.txtRespHipotecaria.Name = "txtRespHipotecaria"
        Me.txtRespHipotecaria.Size = New System.Drawing.Size(114, 21)
        Me.txtRespHipotecaria.TabIndex = 20
        '
        'lblCuotaHipotecaria
        '
        Me.lblCuotaHipotecaria.Location = New System.Drawing.Point(283, 165)
        Me.lblCuotaHipotecaria.Name = "lblCuotaHipotecaria"
        Me.lblCuotaHipotecaria.Size = New System.Drawing.Size(94, 13)
        Me.lblCuotaHipotecaria.TabIndex = 127
        Me.lblCuotaHipotecaria.Text = "Cuota Hipoteca"
        '
        'txtCuotaHipotecaria
        '
        Me.TryDataBinding(Me.txtCuotaHipotecaria, New System.Windows.Forms.Binding("Value", Me, "CuotaHipotecaria", True))
        Me.txtCuotaHipotecaria.DisabledBackColor = System.Drawing.Color.White
        Me.txtCuotaHipotecaria.Location = New System.Drawing.Point(377, 161)
        Me.txtCuotaHipotecaria.Name = "txtCuotaHipotecaria"
        Me.txtCuotaHipotecaria.Size = New System.Drawing.Size(114, 21)
        Me.txtCuotaHipotecaria.TabIndex = 19
        '
        'lblCuotaPartTrasteroSotano
        '
        Me.lblCuotaPartTrasteroSotano.AutoSize = False
        Me.lblCuotaPartTrasteroSotano.Location = New System.Drawing.Point(11, 212)
        Me.lblCuotaPartTrasteroSotano.Name = "lblCuotaPartTrasteroSotano"
        Me.lblCuotaPartTrasteroSotano.Size = New System.Drawing.Size(136, 28)
        Me.lblCuotaPartTrasteroSotano.TabIndex = 128
        Me.lblCuotaPartTrasteroSotano.Text = "Cuota Part. Trastero Sotano"
        '
        'txtCuotaPartTrasteroSotano
        '
        Me.TryDataBinding(Me.txtCuotaPartTrasteroSotano, New System.Windows.Forms.Binding("Value", Me, "CuotaPartTrasteroSotano", True))
        Me.txtCuotaPartTrasteroSotano.DisabledBackColor = System.Drawing.Color.White
        Me.txtCuotaPartTrasteroSotano.Location = New System.Drawing.Point(156, 212)
        Me.txtCuotaPartTrasteroSotano.Name = "txtCuotaPartTrasteroSotano"
        Me.txtCuotaPartTrasteroSotano.Size = New System.Drawing.Size(114, 21)
        Me.txtCuotaPartTrasteroSotano.TabIndex = 18
        '
        'lblCuotaPartGarage
        '
        Me.lblCuotaPartGarage.Location = New System.Drawing.Point(11, 188)
        Me.lblCuotaPartGarage.Name = "lblCuotaPartGarage"
        Me.lblCuotaPartGarage.Size = New System.Drawing.Size(115, 13)
        Me.lblCuotaPartGarage.TabIndex = 129
        Me.lblCuotaPartGarage.Text = "Cuota Part. Garaje"
        '
        'txtCuotaPartGarage
        '
        Me.TryDataBinding(Me.txtCuotaPartGarage, New System.Windows.Forms.Binding("Value", Me, "CuotaPartGarage", True))
        Me.txtCuotaPartGarage.DisabledBackColor = System.Drawing.Color.White
        Me.txtCuotaPartGarage.Location = New System.Drawing.Point(156, 186)
        Me.txtCuotaPartGarage.Name = "txtCuotaPartGarage"
        Me.txtCuotaPartGarage.Size = New System.Drawing.Size(114, 21)
        Me.txtCuotaPartGarage.TabIndex = 17
        '
        'lblMetrosZonasComunes
        '
        Me.lblMetrosZonasComunes.Location = New System.Drawing.Point(11, 165)
        Me.lblMetrosZonasComunes.Name = "lblMetrosZonasComunes"
        Me.lblMetrosZonasComunes.Size = New System.Drawing.Size(142, 13)
        Me.lblMetrosZonasComunes.TabIndex = 130
        Me.lblMetrosZonasComunes.Text = "Metros Zonas Comunes"
        '
        'txtMetrosZonasComunes
        '
        Me.TryDataBinding(Me.txtMetrosZonasComunes, New System.Windows.Forms.Binding("Value", Me, "MetrosZonasComunes", True))
        Me.txtMetrosZonasComunes.DisabledBackColor = System.Drawing.Color.White
        Me.txtMetrosZonasComunes.Location = New System.Drawing.Point(156, 161)
        Me.txtMetrosZonasComunes.Name = "txtMetrosZonasComunes"
        Me.txtMetrosZonasComunes.Size = New System.Drawing.Size(114, 21)
        Me.txtMetrosZonasComunes.TabIndex = 16
        '
        'TabPageVencimientos
        '
        Me.TabPageVencimientos.Controls.Add(Me.GridVtos)
        Me.TabPageVencimientos.Controls.Add(Me.pnlVencimientos)
        Me.TabPageVencimientos.Controls.Add(Me.Splitter1)
        Me.TabPageVencimientos.Controls.Add(Me.GridCadencia)
        Me.TabPageVencimientos.Key = "Vencimientos"
        Me.TabPageVencimientos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageVencimientos.Name = "TabPageVencimientos"
        Me.TabPageVencimientos.Size = New System.Drawing.Size(686, 376)
        Me.TabPageVencimientos.TabStop = True
        Me.TabPageVencimientos.Text = "Vencimientos"
        '
        'GridVtos
        '
        Me.GridVtos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormaPago", "FormaPago", "IDFormaPago", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFormaPago", "IDFormaPago")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDArticulo", "IDArticulo")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDTipoIva", "TipoIva", "IDTipoIva", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDTipoIva", "IDTipoIva")}))})
        Me.GridVtos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.[False]
        GridVtos_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridVtos_DesignTimeLayout_Reference_0.Instance"), Object)
        GridVtos_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridVtos_DesignTimeLayout_Reference_1.Instance"), Object)
        GridVtos_DesignTimeLayout_Reference_2.Instance = CType(resources.GetObject("GridVtos_DesignTimeLayout_Reference_2.Instance"), Object)
        GridVtos_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridVtos_DesignTimeLayout_Reference_0, GridVtos_DesignTimeLayout_Reference_1, GridVtos_DesignTimeLayout_Reference_2})
        GridVtos_DesignTimeLayout.LayoutString = resources.GetString("GridVtos_DesignTimeLayout.LayoutString")
        Me.GridVtos.DesignTimeLayout = GridVtos_DesignTimeLayout
        Me.GridVtos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridVtos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridVtos.EntityName = "ObraPromoTipoLocalVencimiento"
        Me.GridVtos.Location = New System.Drawing.Point(0, 166)
        Me.GridVtos.Name = "GridVtos"
        Me.GridVtos.PrimaryDataFields = "IDTipoLocal"
        Me.GridVtos.SecondaryDataFields = "IDTipoLocal"
        Me.GridVtos.Size = New System.Drawing.Size(686, 210)
        Me.GridVtos.TabIndex = 31
        Me.GridVtos.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        Me.GridVtos.ViewName = "vObraPromoMntoFichaModeloVtos"
        '
        'pnlVencimientos
        '
        Me.pnlVencimientos.Controls.Add(Me.lblVencimientos)
        Me.pnlVencimientos.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlVencimientos.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlVencimientos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlVencimientos.Location = New System.Drawing.Point(0, 142)
        Me.pnlVencimientos.Name = "pnlVencimientos"
        Me.pnlVencimientos.Size = New System.Drawing.Size(686, 24)
        Me.pnlVencimientos.TabIndex = 55
        '
        'lblVencimientos
        '
        Me.lblVencimientos.Location = New System.Drawing.Point(3, 5)
        Me.lblVencimientos.Name = "lblVencimientos"
        Me.lblVencimientos.Size = New System.Drawing.Size(83, 13)
        Me.lblVencimientos.TabIndex = 0
        Me.lblVencimientos.Text = "Vencimientos"
        '
        'Splitter1
        '
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Location = New System.Drawing.Point(0, 138)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(686, 4)
        Me.Splitter1.TabIndex = 54
        Me.Splitter1.TabStop = False
        '
        'GridCadencia
        '
        Me.GridCadencia.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDPromoClaseVencimiento", "ObraPromoClaseVencimiento", "IDPromoClaseVencimiento", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescClaseVencimiento", "DescClaseVencimiento")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDFormaPago", "FormaPago", "IDFormaPago")})
        GridCadencia_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("GridCadencia_DesignTimeLayout_Reference_0.Instance"), Object)
        GridCadencia_DesignTimeLayout_Reference_1.Instance = CType(resources.GetObject("GridCadencia_DesignTimeLayout_Reference_1.Instance"), Object)
        GridCadencia_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {GridCadencia_DesignTimeLayout_Reference_0, GridCadencia_DesignTimeLayout_Reference_1})
        GridCadencia_DesignTimeLayout.LayoutString = resources.GetString("GridCadencia_DesignTimeLayout.LayoutString")
        Me.GridCadencia.DesignTimeLayout = GridCadencia_DesignTimeLayout
        Me.GridCadencia.Dock = System.Windows.Forms.DockStyle.Top
        Me.GridCadencia.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.GridCadencia.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridCadencia.EntityName = "ObraPromoTipoVencimiento"
        Me.GridCadencia.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridCadencia.Location = New System.Drawing.Point(0, 0)
        Me.GridCadencia.Name = "GridCadencia"
        Me.GridCadencia.PrimaryDataFields = "IDTipoLocal"
        Me.GridCadencia.SecondaryDataFields = "IDTipoLocal"
        Me.GridCadencia.Size = New System.Drawing.Size(686, 138)
        Me.GridCadencia.TabIndex = 30
        Me.GridCadencia.ViewName = "vObraPromoMntoFichaModeloCadenciasVtos"
        '
        'TabPageContratos
        '
        Me.TabPageContratos.Controls.Add(Me.pnlObservaciones)
        Me.TabPageContratos.Controls.Add(Me.Panel1)
        Me.TabPageContratos.Key = "Contratos"
        Me.TabPageContratos.Location = New System.Drawing.Point(1, 21)
        Me.TabPageContratos.Name = "TabPageContratos"
        Me.TabPageContratos.Size = New System.Drawing.Size(686, 376)
        Me.TabPageContratos.TabStop = True
        Me.TabPageContratos.Text = "Contratos y descripciones"
        '
        'pnlObservaciones
        '
        Me.pnlObservaciones.Controls.Add(Me.txtTexto)
        Me.pnlObservaciones.Controls.Add(Me.Panel2)
        Me.pnlObservaciones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlObservaciones.Location = New System.Drawing.Point(0, 159)
        Me.pnlObservaciones.Name = "pnlObservaciones"
        Me.pnlObservaciones.Padding = New System.Windows.Forms.Padding(5, 0, 5, 5)
        Me.pnlObservaciones.Size = New System.Drawing.Size(686, 217)
        Me.pnlObservaciones.TabIndex = 133
        '
        'txtTexto
        '
        Me.TryDataBinding(Me.txtTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.txtTexto.DisabledBackColor = System.Drawing.Color.White
        Me.txtTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTexto.Location = New System.Drawing.Point(5, 28)
        Me.txtTexto.Multiline = True
        Me.txtTexto.Name = "txtTexto"
        Me.txtTexto.Size = New System.Drawing.Size(676, 184)
        Me.txtTexto.TabIndex = 39
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lblTexto)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(5, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(676, 28)
        Me.Panel2.TabIndex = 128
        '
        'lblTexto
        '
        Me.lblTexto.Location = New System.Drawing.Point(8, 6)
        Me.lblTexto.Name = "lblTexto"
        Me.lblTexto.Size = New System.Drawing.Size(91, 13)
        Me.lblTexto.TabIndex = 128
        Me.lblTexto.Text = "Observaciones"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.FraDescripciones)
        Me.Panel1.Controls.Add(Me.cmdContratoTipo)
        Me.Panel1.Controls.Add(Me.lblURLContratoTipo)
        Me.Panel1.Controls.Add(Me.txtURLContratoTipo)
        Me.Panel1.Controls.Add(Me.cmdContratoTipoWord)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(686, 159)
        Me.Panel1.TabIndex = 132
        '
        'FraDescripciones
        '
        Me.FraDescripciones.Controls.Add(Me.lblDescripcion4)
        Me.FraDescripciones.Controls.Add(Me.txtDescripcion4)
        Me.FraDescripciones.Controls.Add(Me.lblDescripcion3)
        Me.FraDescripciones.Controls.Add(Me.txtDescripcion3)
        Me.FraDescripciones.Controls.Add(Me.lblDescripcion2)
        Me.FraDescripciones.Controls.Add(Me.txtDescripcion2)
        Me.FraDescripciones.Controls.Add(Me.lblDescripcion1)
        Me.FraDescripciones.Controls.Add(Me.txtDescripcion1)
        Me.FraDescripciones.Location = New System.Drawing.Point(8, 34)
        Me.FraDescripciones.Name = "FraDescripciones"
        Me.FraDescripciones.Size = New System.Drawing.Size(674, 123)
        Me.FraDescripciones.TabIndex = 132
        Me.FraDescripciones.TabStop = False
        Me.FraDescripciones.Text = "Descripciones"
        '
        'lblDescripcion4
        '
        Me.lblDescripcion4.Location = New System.Drawing.Point(7, 101)
        Me.lblDescripcion4.Name = "lblDescripcion4"
        Me.lblDescripcion4.Size = New System.Drawing.Size(95, 13)
        Me.lblDescripcion4.TabIndex = 41
        Me.lblDescripcion4.Text = "Desc. Fra. Final"
        '
        'txtDescripcion4
        '
        Me.TryDataBinding(Me.txtDescripcion4, New System.Windows.Forms.Binding("Text", Me, "Descripcion4", True))
        Me.txtDescripcion4.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion4.Location = New System.Drawing.Point(121, 97)
        Me.txtDescripcion4.Name = "txtDescripcion4"
        Me.txtDescripcion4.Size = New System.Drawing.Size(547, 21)
        Me.txtDescripcion4.TabIndex = 38
        '
        'lblDescripcion3
        '
        Me.lblDescripcion3.Location = New System.Drawing.Point(7, 75)
        Me.lblDescripcion3.Name = "lblDescripcion3"
        Me.lblDescripcion3.Size = New System.Drawing.Size(114, 13)
        Me.lblDescripcion3.TabIndex = 42
        Me.lblDescripcion3.Text = "Desc. Fra. Anticipo"
        '
        'txtDescripcion3
        '
        Me.TryDataBinding(Me.txtDescripcion3, New System.Windows.Forms.Binding("Text", Me, "Descripcion3", True))
        Me.txtDescripcion3.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion3.Location = New System.Drawing.Point(121, 71)
        Me.txtDescripcion3.Name = "txtDescripcion3"
        Me.txtDescripcion3.Size = New System.Drawing.Size(547, 21)
        Me.txtDescripcion3.TabIndex = 37
        '
        'lblDescripcion2
        '
        Me.lblDescripcion2.Location = New System.Drawing.Point(7, 49)
        Me.lblDescripcion2.Name = "lblDescripcion2"
        Me.lblDescripcion2.Size = New System.Drawing.Size(112, 13)
        Me.lblDescripcion2.TabIndex = 43
        Me.lblDescripcion2.Text = "Descripción Planta"
        '
        'txtDescripcion2
        '
        Me.TryDataBinding(Me.txtDescripcion2, New System.Windows.Forms.Binding("Text", Me, "Descripcion2", True))
        Me.txtDescripcion2.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion2.Location = New System.Drawing.Point(121, 45)
        Me.txtDescripcion2.Name = "txtDescripcion2"
        Me.txtDescripcion2.Size = New System.Drawing.Size(547, 21)
        Me.txtDescripcion2.TabIndex = 36
        '
        'lblDescripcion1
        '
        Me.lblDescripcion1.Location = New System.Drawing.Point(7, 23)
        Me.lblDescripcion1.Name = "lblDescripcion1"
        Me.lblDescripcion1.Size = New System.Drawing.Size(110, 13)
        Me.lblDescripcion1.TabIndex = 44
        Me.lblDescripcion1.Text = "Descripción Venta"
        '
        'txtDescripcion1
        '
        Me.TryDataBinding(Me.txtDescripcion1, New System.Windows.Forms.Binding("Text", Me, "Descripcion1", True))
        Me.txtDescripcion1.DisabledBackColor = System.Drawing.Color.White
        Me.txtDescripcion1.Location = New System.Drawing.Point(121, 19)
        Me.txtDescripcion1.Name = "txtDescripcion1"
        Me.txtDescripcion1.Size = New System.Drawing.Size(547, 21)
        Me.txtDescripcion1.TabIndex = 35
        '
        'cmdContratoTipo
        '
        Me.cmdContratoTipo.ImageIndex = 0
        Me.cmdContratoTipo.ImageList = Me.ImageList1
        Me.cmdContratoTipo.Location = New System.Drawing.Point(637, 7)
        Me.cmdContratoTipo.Name = "cmdContratoTipo"
        Me.cmdContratoTipo.Size = New System.Drawing.Size(21, 21)
        Me.cmdContratoTipo.TabIndex = 33
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "")
        Me.ImageList1.Images.SetKeyName(1, "")
        '
        'lblURLContratoTipo
        '
        Me.lblURLContratoTipo.Location = New System.Drawing.Point(5, 11)
        Me.lblURLContratoTipo.Name = "lblURLContratoTipo"
        Me.lblURLContratoTipo.Size = New System.Drawing.Size(111, 13)
        Me.lblURLContratoTipo.TabIndex = 73
        Me.lblURLContratoTipo.Text = "URL Contrato Tipo"
        '
        'txtURLContratoTipo
        '
        Me.TryDataBinding(Me.txtURLContratoTipo, New System.Windows.Forms.Binding("Text", Me, "URLContratoTipo", True))
        Me.txtURLContratoTipo.DisabledBackColor = System.Drawing.Color.White
        Me.txtURLContratoTipo.Location = New System.Drawing.Point(119, 7)
        Me.txtURLContratoTipo.Name = "txtURLContratoTipo"
        Me.txtURLContratoTipo.Size = New System.Drawing.Size(515, 21)
        Me.txtURLContratoTipo.TabIndex = 32
        '
        'cmdContratoTipoWord
        '
        Me.cmdContratoTipoWord.ImageIndex = 1
        Me.cmdContratoTipoWord.ImageList = Me.ImageList1
        Me.cmdContratoTipoWord.Location = New System.Drawing.Point(661, 7)
        Me.cmdContratoTipoWord.Name = "cmdContratoTipoWord"
        Me.cmdContratoTipoWord.Size = New System.Drawing.Size(21, 21)
        Me.cmdContratoTipoWord.TabIndex = 34
        '
        'PicCabecera
        '
        Me.PicCabecera.Controls.Add(Me.ulDescTipoLocal)
        Me.PicCabecera.Controls.Add(Me.ulDescObra)
        Me.PicCabecera.Controls.Add(Me.lbliIdClaseLocal)
        Me.PicCabecera.Controls.Add(Me.txtIDClaseLocal)
        Me.PicCabecera.Controls.Add(Me.lblNObra)
        Me.PicCabecera.Controls.Add(Me.txtNObra)
        Me.PicCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.PicCabecera.Location = New System.Drawing.Point(0, 0)
        Me.PicCabecera.Name = "PicCabecera"
        Me.PicCabecera.Size = New System.Drawing.Size(688, 54)
        Me.PicCabecera.TabIndex = 4
        '
        'ulDescTipoLocal
        '
        Me.TryDataBinding(Me.ulDescTipoLocal, New System.Windows.Forms.Binding("Text", Me.txtIDClaseLocal, "DescLocal", True))
        Me.ulDescTipoLocal.Location = New System.Drawing.Point(181, 29)
        Me.ulDescTipoLocal.Name = "ulDescTipoLocal"
        Me.ulDescTipoLocal.Size = New System.Drawing.Size(502, 21)
        Me.ulDescTipoLocal.TabIndex = 123
        '
        'ulDescObra
        '
        Me.TryDataBinding(Me.ulDescObra, New System.Windows.Forms.Binding("Text", Me, "DescObra", True))
        Me.ulDescObra.Location = New System.Drawing.Point(181, 5)
        Me.ulDescObra.Name = "ulDescObra"
        Me.ulDescObra.Size = New System.Drawing.Size(502, 21)
        Me.ulDescObra.TabIndex = 122
        '
        'lbliIdClaseLocal
        '
        Me.lbliIdClaseLocal.Location = New System.Drawing.Point(5, 33)
        Me.lbliIdClaseLocal.Name = "lbliIdClaseLocal"
        Me.lbliIdClaseLocal.Size = New System.Drawing.Size(64, 13)
        Me.lbliIdClaseLocal.TabIndex = 118
        Me.lbliIdClaseLocal.Text = "Tipo Local"
        '
        'txtIDClaseLocal
        '
        Me.TryDataBinding(Me.txtIDClaseLocal, New System.Windows.Forms.Binding("Text", Me, "IDClaseLocal", True))
        Me.txtIDClaseLocal.DisabledBackColor = System.Drawing.Color.White
        Me.txtIDClaseLocal.Enabled = False
        Me.txtIDClaseLocal.Location = New System.Drawing.Point(69, 29)
        Me.txtIDClaseLocal.Name = "txtIDClaseLocal"
        Me.txtIDClaseLocal.Size = New System.Drawing.Size(107, 21)
        Me.txtIDClaseLocal.TabIndex = 120
        '
        'lblNObra
        '
        Me.lblNObra.Location = New System.Drawing.Point(5, 9)
        Me.lblNObra.Name = "lblNObra"
        Me.lblNObra.Size = New System.Drawing.Size(53, 13)
        Me.lblNObra.TabIndex = 121
        Me.lblNObra.Tag = "IdRec=5778;"
        Me.lblNObra.Text = "Nº Obra"
        '
        'txtNObra
        '
        Me.TryDataBinding(Me.txtNObra, New System.Windows.Forms.Binding("Text", Me, "NObra", True))
        Me.txtNObra.DisabledBackColor = System.Drawing.Color.White
        Me.txtNObra.Enabled = False
        Me.txtNObra.Location = New System.Drawing.Point(69, 5)
        Me.txtNObra.Name = "txtNObra"
        Me.txtNObra.Size = New System.Drawing.Size(107, 21)
        Me.txtNObra.TabIndex = 119
        '
        'OpenDialog1
        '
        Me.OpenDialog1.DefaultExt = "*.doc"
        '
        'MntoFichaModelo
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(696, 525)
        Me.EntityName = "ObraPromoTipoLocal"
        Me.Name = "MntoFichaModelo"
        Me.NavigationFields = "IDTipoLocal"
        Me.ViewName = "vObraPromoMntoFichaModelo"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.TabFichaModelo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabFichaModelo.ResumeLayout(False)
        Me.TabPageFichaModelo.ResumeLayout(False)
        Me.TabPageFichaModelo.PerformLayout()
        Me.FraHipoteca.ResumeLayout(False)
        Me.FraHipoteca.PerformLayout()
        Me.FraSuperficies.ResumeLayout(False)
        Me.FraSuperficies.PerformLayout()
        Me.TabPageVencimientos.ResumeLayout(False)
        CType(Me.GridVtos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVencimientos.ResumeLayout(False)
        Me.pnlVencimientos.PerformLayout()
        CType(Me.GridCadencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageContratos.ResumeLayout(False)
        Me.pnlObservaciones.ResumeLayout(False)
        Me.pnlObservaciones.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.FraDescripciones.ResumeLayout(False)
        Me.FraDescripciones.PerformLayout()
        Me.PicCabecera.ResumeLayout(False)
        Me.PicCabecera.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
