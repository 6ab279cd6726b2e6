Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosInterfaz
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application
Imports Cyrinex.Expertis.Business.ProduccionAgricola
Imports Cyrinex.Expertis.Application.ProduccionAgricola
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class BdgEntrada
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    '''<summary>
    ''' Required method for Designer support - do not modify
    ''' the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridEXLayout2 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim GridFacturacion_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbIdBodega_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbIDDestinoProducto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbIDCategoriaProducto_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwiEnvase_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim FwiIDVariedad_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim cmbTipoRecogida_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jsgDepositos_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jsgAnalisis_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jsgAnalisis_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column2.ButtonImage")
        Dim jsgVariedades_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jsgVariedades_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim jsgFincas_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim jsgFincas_DesignTimeLayout_Reference_0 As Janus.Windows.Common.Layouts.JanusLayoutReference = New Janus.Windows.Common.Layouts.JanusLayoutReference("GridEXLayoutData.RootTable.Columns.Column1.ButtonImage")
        Dim jsgCartillista_DesignTimeLayout As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BdgEntrada))
        Me.lblfwiIDProveedor = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDExplotadorFincas = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiIDCartillista = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIDCartillista = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiVendimia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblFwiVendimia = New Cyrinex.Expertis.Engine.UI.Label
        Me.advIDFinca = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiIDFinca = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIDFinca = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiBrutoB = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.FwiNeto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiNeto = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiTara = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiTara = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiBruto = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFwiBruto = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblFwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIDMunicipio = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.FwiIDVariedad = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblFwiIDVariedad = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiFecha = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFwiFecha = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiNEntrada = New Cyrinex.Expertis.Engine.UI.CounterTextBox
        Me.lblFwiNEntrada = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblFwiNCartilla = New Cyrinex.Expertis.Engine.UI.Label
        Me.panelCabecera = New Cyrinex.Expertis.Engine.UI.Panel
        Me.framePesaje = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntxtDestrio = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblDestrio = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnDestrio = New Cyrinex.Expertis.Engine.UI.Button
        Me.btnBruto = New Cyrinex.Expertis.Engine.UI.Button
        Me.fwiDeclarado = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblTipoRecogida = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiDeclarado = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoRecogida = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ntxtGradoTeorico = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblGrado = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnTara = New Cyrinex.Expertis.Engine.UI.Button
        Me.ntxtPeso = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPeso = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblfwiBrutoB = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnNeto = New Cyrinex.Expertis.Engine.UI.Button
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.frameTransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblcfwiIDTractor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDTractor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblfwiIDTractor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblMatricula = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtMatricula = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.frameDatosFinca = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkPorExplotador = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkCartillista = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.chkPorProveedor = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frameDatosProveedor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FwiIdProveedor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.DescExplotador = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDCartillista = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblExplotador = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcFwiIdProveedor = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.frameNEntrada = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtEstado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.PicStatusConnection = New System.Windows.Forms.PictureBox
        Me.FwiHora = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.fwiNCartilla = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.PrvtCV1 = New prvtCV
        Me.LblFwiIdBodega = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFwiEnvase = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiEnvase = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblFwiImportePortes = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFwiPortes = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FwiImportePortes = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.cmbIdBodega = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.tspEntrada = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTabPage3 = New Janus.Windows.UI.Tab.UITabPage
        Me.frameCuadrilla = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fwiNOperarios = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiNOperarios = New Cyrinex.Expertis.Engine.UI.Label
        Me.fwiIDCuadrilla = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblcfwiIDCuadrilla = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblfwiIDCuadrilla = New Cyrinex.Expertis.Engine.UI.Label
        Me.frameDetalleTransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UnderLineLabel1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.IDTransportista = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fwiMatriculaRemolque = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fwiMatriculaTractor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIDRemolque = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblcfwiIDRemolque = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.fwiIDRemolque = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.frameAlbaranEnOrigen = New Cyrinex.Expertis.Engine.UI.Frame
        Me.dateFechaAlbaranOrigen = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.txtPesoOrigen = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblFechaAlbOrigen = New System.Windows.Forms.Label
        Me.txtAlbaranOrigen = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkAlbaranOrigen = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.lblPesoOrigen = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSuAlbaran = New System.Windows.Forms.Label
        Me.frameCajaPalet = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ntbKgPorCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbPesoTotalEmbalaje = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbPesoTotalPalets = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbPesoTotalCajas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbNumeroCajas = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbPesoPalet = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbPesoCaja = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ulbDescArticulo1 = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDArticuloPalet = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulbDescArticulo = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.advIDArticuloCaja = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblIDArticuloCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDArticuloPalet = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPesoCaja = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNumeroCajas = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbNumeroPalets = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.ntbKgPorPalet = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.lblPesoTotalCajas = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagepicAnalisis = New Janus.Windows.UI.Tab.UITabPage
        Me.jsgAnalisis = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.fwiIDAnalisis = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblfwiIDAnalisis = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPagepicVariedades = New Janus.Windows.UI.Tab.UITabPage
        Me.jsgVariedades = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicFincas = New Janus.Windows.UI.Tab.UITabPage
        Me.jsgFincas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPagepicCartillista = New Janus.Windows.UI.Tab.UITabPage
        Me.jsgCartillista = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage4 = New Janus.Windows.UI.Tab.UITabPage
        Me.frameFacturacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridFacturacion = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.chkGestionmanual = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.frameCoste = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblCosteKgUva = New Cyrinex.Expertis.Engine.UI.Label
        Me.ntbCosteKgUva = New Cyrinex.Expertis.Engine.UI.NumericTextBox
        Me.TabPagepicDepositos = New Janus.Windows.UI.Tab.UITabPage
        Me.jsgDepositos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPageAgricultura = New Janus.Windows.UI.Tab.UITabPage
        Me.frameAgricultura = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblIDDestinoProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDDestinoProducto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblIDCategoriaProducto = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbIDCategoriaProducto = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.ulblDescCartillistaConsejeria = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCartillistaConsejeria = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDCartillistaConsejeria = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.AdvIDCliente = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.ulblDescCliente = New Cyrinex.Expertis.Engine.UI.UnderLineLabel
        Me.lblCliente = New Cyrinex.Expertis.Engine.UI.Label
        Me.chkVenta = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.fwiTexto = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TimeCheck = New System.Windows.Forms.Timer(Me.components)
        Me.ImgStatusConnection = New System.Windows.Forms.ImageList(Me.components)
        Me.BgWorkStatus = New System.ComponentModel.BackgroundWorker
        Me.ToolStatus = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        CType(Me.FwiIDVariedad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelCabecera.SuspendLayout()
        Me.framePesaje.SuspendLayout()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.frameTransporte.SuspendLayout()
        Me.frameDatosFinca.SuspendLayout()
        Me.frameDatosProveedor.SuspendLayout()
        Me.frameNEntrada.SuspendLayout()
        CType(Me.PicStatusConnection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FwiEnvase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIdBodega, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tspEntrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tspEntrada.SuspendLayout()
        Me.UiTabPage3.SuspendLayout()
        Me.frameCuadrilla.SuspendLayout()
        Me.frameDetalleTransporte.SuspendLayout()
        Me.frameAlbaranEnOrigen.SuspendLayout()
        Me.frameCajaPalet.SuspendLayout()
        Me.TabPagepicAnalisis.SuspendLayout()
        CType(Me.jsgAnalisis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.TabPagepicVariedades.SuspendLayout()
        CType(Me.jsgVariedades, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicFincas.SuspendLayout()
        CType(Me.jsgFincas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPagepicCartillista.SuspendLayout()
        CType(Me.jsgCartillista, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage4.SuspendLayout()
        Me.frameFacturacion.SuspendLayout()
        CType(Me.GridFacturacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.frameCoste.SuspendLayout()
        Me.TabPagepicDepositos.SuspendLayout()
        CType(Me.jsgDepositos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPageAgricultura.SuspendLayout()
        Me.frameAgricultura.SuspendLayout()
        CType(Me.cmbIDDestinoProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbIDCategoriaProducto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolBar
        '
        Me.ToolBar.Size = New System.Drawing.Size(721, 39)
        '
        'MenuBar
        '
        Me.MenuBar.Location = New System.Drawing.Point(0, 42)
        Me.MenuBar.Size = New System.Drawing.Size(504, 26)
        '
        'MainPanel
        '
        Me.MainPanel.Controls.Add(Me.tspEntrada)
        Me.MainPanel.Controls.Add(Me.panelCabecera)
        Me.MainPanel.Size = New System.Drawing.Size(783, 584)
        '
        'lblfwiIDProveedor
        '
        Me.lblfwiIDProveedor.Location = New System.Drawing.Point(11, 19)
        Me.lblfwiIDProveedor.Name = "lblfwiIDProveedor"
        Me.lblfwiIDProveedor.Size = New System.Drawing.Size(66, 13)
        Me.lblfwiIDProveedor.TabIndex = 50
        Me.lblfwiIDProveedor.Text = "Proveedor"
        '
        'advIDExplotadorFincas
        '
        Me.TryDataBinding(Me.advIDExplotadorFincas, New System.Windows.Forms.Binding("Text", Me, "IDExplotadorFincas", True))
        Me.advIDExplotadorFincas.DisabledBackColor = System.Drawing.Color.White
        Me.advIDExplotadorFincas.DisplayField = "IDExplotadorFincas"
        Me.advIDExplotadorFincas.EntityName = "BdgExplotadorFincas"
        Me.advIDExplotadorFincas.Location = New System.Drawing.Point(393, 39)
        Me.advIDExplotadorFincas.Name = "advIDExplotadorFincas"
        Me.advIDExplotadorFincas.PrimaryDataFields = "IDExplotadorFincas"
        Me.advIDExplotadorFincas.SecondaryDataFields = "IDExplotadorFincas"
        Me.advIDExplotadorFincas.Size = New System.Drawing.Size(67, 23)
        Me.advIDExplotadorFincas.TabIndex = 8
        '
        'lblcfwiIDCartillista
        '
        Me.TryDataBinding(Me.lblcfwiIDCartillista, New System.Windows.Forms.Binding("Text", Me.fwiIDCartillista, "DescCartillista", True))
        Me.lblcfwiIDCartillista.Location = New System.Drawing.Point(157, 41)
        Me.lblcfwiIDCartillista.Name = "lblcfwiIDCartillista"
        Me.lblcfwiIDCartillista.Size = New System.Drawing.Size(155, 21)
        Me.lblcfwiIDCartillista.TabIndex = 59
        Me.lblcfwiIDCartillista.UseMnemonic = False
        '
        'lblfwiIDCartillista
        '
        Me.lblfwiIDCartillista.Location = New System.Drawing.Point(11, 43)
        Me.lblfwiIDCartillista.Name = "lblfwiIDCartillista"
        Me.lblfwiIDCartillista.Size = New System.Drawing.Size(61, 13)
        Me.lblfwiIDCartillista.TabIndex = 58
        Me.lblfwiIDCartillista.Tag = "IdRec=12498;"
        Me.lblfwiIDCartillista.Text = "Cartillista"
        '
        'FwiVendimia
        '
        Me.TryDataBinding(Me.FwiVendimia, New System.Windows.Forms.Binding("Text", Me, "Vendimia", True))
        Me.FwiVendimia.DisabledBackColor = System.Drawing.Color.White
        Me.FwiVendimia.Enabled = False
        Me.FwiVendimia.Location = New System.Drawing.Point(83, 13)
        Me.FwiVendimia.Name = "FwiVendimia"
        Me.FwiVendimia.Size = New System.Drawing.Size(67, 21)
        Me.FwiVendimia.TabIndex = 0
        '
        'lblFwiVendimia
        '
        Me.lblFwiVendimia.Location = New System.Drawing.Point(11, 17)
        Me.lblFwiVendimia.Name = "lblFwiVendimia"
        Me.lblFwiVendimia.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiVendimia.TabIndex = 60
        Me.lblFwiVendimia.Tag = "IdRec=12504;"
        Me.lblFwiVendimia.Text = "Vendimia"
        '
        'advIDFinca
        '
        Me.TryDataBinding(Me.advIDFinca, New System.Windows.Forms.Binding("Value", Me, "IDFinca", True))
        Me.advIDFinca.DisabledBackColor = System.Drawing.Color.White
        Me.advIDFinca.DisplayField = "CFinca"
        Me.advIDFinca.EntityName = "BdgFinca"
        Me.advIDFinca.Location = New System.Drawing.Point(83, 15)
        Me.advIDFinca.Name = "advIDFinca"
        Me.advIDFinca.PrimaryDataFields = "IDFinca"
        Me.advIDFinca.SecondaryDataFields = "IDFinca"
        Me.advIDFinca.Size = New System.Drawing.Size(67, 23)
        Me.advIDFinca.TabIndex = 10
        Me.advIDFinca.ViewName = "frmBdgFinca"
        '
        'lblcfwiIDFinca
        '
        Me.TryDataBinding(Me.lblcfwiIDFinca, New System.Windows.Forms.Binding("Text", Me.advIDFinca, "DescFinca", True))
        Me.lblcfwiIDFinca.Location = New System.Drawing.Point(157, 15)
        Me.lblcfwiIDFinca.Name = "lblcfwiIDFinca"
        Me.lblcfwiIDFinca.Size = New System.Drawing.Size(230, 21)
        Me.lblcfwiIDFinca.TabIndex = 62
        Me.lblcfwiIDFinca.UseMnemonic = False
        '
        'lblfwiIDFinca
        '
        Me.lblfwiIDFinca.Location = New System.Drawing.Point(11, 20)
        Me.lblfwiIDFinca.Name = "lblfwiIDFinca"
        Me.lblfwiIDFinca.Size = New System.Drawing.Size(36, 13)
        Me.lblfwiIDFinca.TabIndex = 61
        Me.lblfwiIDFinca.Tag = "IdRec=12490;"
        Me.lblfwiIDFinca.Text = "Finca"
        '
        'fwiBrutoB
        '
        Me.TryDataBinding(Me.fwiBrutoB, New System.Windows.Forms.Binding("Value", Me, "BrutoB", True))
        Me.fwiBrutoB.DisabledBackColor = System.Drawing.Color.White
        Me.fwiBrutoB.Location = New System.Drawing.Point(703, 35)
        Me.fwiBrutoB.Name = "fwiBrutoB"
        Me.fwiBrutoB.Size = New System.Drawing.Size(67, 21)
        Me.fwiBrutoB.TabIndex = 16
        Me.fwiBrutoB.Visible = False
        '
        'FwiNeto
        '
        Me.TryDataBinding(Me.FwiNeto, New System.Windows.Forms.Binding("Value", Me, "Neto", True))
        Me.FwiNeto.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNeto.Enabled = False
        Me.FwiNeto.Location = New System.Drawing.Point(703, 13)
        Me.FwiNeto.Name = "FwiNeto"
        Me.FwiNeto.Size = New System.Drawing.Size(67, 21)
        Me.FwiNeto.TabIndex = 4
        '
        'lblFwiNeto
        '
        Me.lblFwiNeto.Location = New System.Drawing.Point(644, 18)
        Me.lblFwiNeto.Name = "lblFwiNeto"
        Me.lblFwiNeto.Size = New System.Drawing.Size(33, 13)
        Me.lblFwiNeto.TabIndex = 64
        Me.lblFwiNeto.Tag = "IdRec=12489;"
        Me.lblFwiNeto.Text = "Neto"
        '
        'FwiTara
        '
        Me.TryDataBinding(Me.FwiTara, New System.Windows.Forms.Binding("Value", Me, "Tara", True))
        Me.FwiTara.DisabledBackColor = System.Drawing.Color.White
        Me.FwiTara.Location = New System.Drawing.Point(240, 13)
        Me.FwiTara.Name = "FwiTara"
        Me.FwiTara.Size = New System.Drawing.Size(67, 21)
        Me.FwiTara.TabIndex = 1
        '
        'lblFwiTara
        '
        Me.lblFwiTara.Location = New System.Drawing.Point(179, 17)
        Me.lblFwiTara.Name = "lblFwiTara"
        Me.lblFwiTara.Size = New System.Drawing.Size(32, 13)
        Me.lblFwiTara.TabIndex = 65
        Me.lblFwiTara.Tag = ""
        Me.lblFwiTara.Text = "Tara"
        '
        'FwiBruto
        '
        Me.TryDataBinding(Me.FwiBruto, New System.Windows.Forms.Binding("Value", Me, "Bruto", True))
        Me.FwiBruto.DisabledBackColor = System.Drawing.Color.White
        Me.FwiBruto.Location = New System.Drawing.Point(83, 13)
        Me.FwiBruto.Name = "FwiBruto"
        Me.FwiBruto.Size = New System.Drawing.Size(67, 21)
        Me.FwiBruto.TabIndex = 0
        '
        'lblFwiBruto
        '
        Me.lblFwiBruto.Location = New System.Drawing.Point(11, 17)
        Me.lblFwiBruto.Name = "lblFwiBruto"
        Me.lblFwiBruto.Size = New System.Drawing.Size(38, 13)
        Me.lblFwiBruto.TabIndex = 66
        Me.lblFwiBruto.Tag = "IdRec=6863;"
        Me.lblFwiBruto.Text = "Bruto"
        '
        'FwiIDMunicipio
        '
        Me.TryDataBinding(Me.FwiIDMunicipio, New System.Windows.Forms.Binding("Text", Me, "IDMunicipio", True))
        Me.FwiIDMunicipio.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDMunicipio.EntityName = "BdgMunicipio"
        Me.FwiIDMunicipio.Location = New System.Drawing.Point(83, 61)
        Me.FwiIDMunicipio.Name = "FwiIDMunicipio"
        Me.FwiIDMunicipio.PrimaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.SecondaryDataFields = "IDMunicipio"
        Me.FwiIDMunicipio.Size = New System.Drawing.Size(67, 23)
        Me.FwiIDMunicipio.TabIndex = 12
        '
        'lblFwiIDMunicipio
        '
        Me.lblFwiIDMunicipio.Location = New System.Drawing.Point(11, 65)
        Me.lblFwiIDMunicipio.Name = "lblFwiIDMunicipio"
        Me.lblFwiIDMunicipio.Size = New System.Drawing.Size(59, 13)
        Me.lblFwiIDMunicipio.TabIndex = 67
        Me.lblFwiIDMunicipio.Tag = "IdRec=12497;"
        Me.lblFwiIDMunicipio.Text = "Municipio"
        '
        'lblcFwiIDMunicipio
        '
        Me.TryDataBinding(Me.lblcFwiIDMunicipio, New System.Windows.Forms.Binding("Text", Me.FwiIDMunicipio, "DescMunicipio", True))
        Me.lblcFwiIDMunicipio.Location = New System.Drawing.Point(157, 61)
        Me.lblcFwiIDMunicipio.Name = "lblcFwiIDMunicipio"
        Me.lblcFwiIDMunicipio.Size = New System.Drawing.Size(230, 21)
        Me.lblcFwiIDMunicipio.TabIndex = 68
        Me.lblcFwiIDMunicipio.UseMnemonic = False
        '
        'FwiIDVariedad
        '
        Me.TryDataBinding(Me.FwiIDVariedad, New System.Windows.Forms.Binding("Value", Me, "IDVariedad", True))
        FwiIDVariedad_DesignTimeLayout.LayoutString = resources.GetString("FwiIDVariedad_DesignTimeLayout.LayoutString")
        Me.FwiIDVariedad.DesignTimeLayout = FwiIDVariedad_DesignTimeLayout
        Me.FwiIDVariedad.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIDVariedad.DisplayMember = "DescVariedad"
        Me.FwiIDVariedad.EntityName = "BdgVariedad"
        Me.FwiIDVariedad.Location = New System.Drawing.Point(83, 39)
        Me.FwiIDVariedad.Name = "FwiIDVariedad"
        Me.FwiIDVariedad.PrimaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.SecondaryDataFields = "IDVariedad"
        Me.FwiIDVariedad.SelectedIndex = -1
        Me.FwiIDVariedad.SelectedItem = Nothing
        Me.FwiIDVariedad.Size = New System.Drawing.Size(304, 21)
        Me.FwiIDVariedad.TabIndex = 11
        Me.FwiIDVariedad.ValueMember = "IDVariedad"
        Me.FwiIDVariedad.ViewName = "advBdgVariedad"
        '
        'lblFwiIDVariedad
        '
        Me.lblFwiIDVariedad.Location = New System.Drawing.Point(11, 43)
        Me.lblFwiIDVariedad.Name = "lblFwiIDVariedad"
        Me.lblFwiIDVariedad.Size = New System.Drawing.Size(57, 13)
        Me.lblFwiIDVariedad.TabIndex = 69
        Me.lblFwiIDVariedad.Text = "Variedad"
        '
        'lblFwiHora
        '
        Me.lblFwiHora.Location = New System.Drawing.Point(319, 41)
        Me.lblFwiHora.Name = "lblFwiHora"
        Me.lblFwiHora.Size = New System.Drawing.Size(34, 13)
        Me.lblFwiHora.TabIndex = 71
        Me.lblFwiHora.Text = "Hora"
        '
        'FwiFecha
        '
        Me.TryDataBinding(Me.FwiFecha, New System.Windows.Forms.Binding("BindableValue", Me, "Fecha", True))
        Me.FwiFecha.DisabledBackColor = System.Drawing.Color.White
        Me.FwiFecha.Location = New System.Drawing.Point(237, 38)
        Me.FwiFecha.Name = "FwiFecha"
        Me.FwiFecha.Size = New System.Drawing.Size(75, 21)
        Me.FwiFecha.TabIndex = 3
        '
        'lblFwiFecha
        '
        Me.lblFwiFecha.Location = New System.Drawing.Point(157, 41)
        Me.lblFwiFecha.Name = "lblFwiFecha"
        Me.lblFwiFecha.Size = New System.Drawing.Size(40, 13)
        Me.lblFwiFecha.TabIndex = 72
        Me.lblFwiFecha.Text = "Fecha"
        '
        'FwiNEntrada
        '
        Me.TryDataBinding(Me.FwiNEntrada, New System.Windows.Forms.Binding("Text", Me, "NEntrada", True))
        Me.FwiNEntrada.DisabledBackColor = System.Drawing.Color.White
        Me.FwiNEntrada.Location = New System.Drawing.Point(83, 36)
        Me.FwiNEntrada.Name = "FwiNEntrada"
        Me.FwiNEntrada.Size = New System.Drawing.Size(67, 23)
        Me.FwiNEntrada.TabIndex = 2
        '
        'lblFwiNEntrada
        '
        Me.lblFwiNEntrada.Location = New System.Drawing.Point(11, 41)
        Me.lblFwiNEntrada.Name = "lblFwiNEntrada"
        Me.lblFwiNEntrada.Size = New System.Drawing.Size(69, 13)
        Me.lblFwiNEntrada.TabIndex = 73
        Me.lblFwiNEntrada.Text = "Nº Entrada"
        '
        'lblFwiNCartilla
        '
        Me.lblFwiNCartilla.Location = New System.Drawing.Point(157, 17)
        Me.lblFwiNCartilla.Name = "lblFwiNCartilla"
        Me.lblFwiNCartilla.Size = New System.Drawing.Size(66, 13)
        Me.lblFwiNCartilla.TabIndex = 74
        Me.lblFwiNCartilla.Text = "Nº Cartilla"
        '
        'panelCabecera
        '
        Me.panelCabecera.Controls.Add(Me.framePesaje)
        Me.panelCabecera.Controls.Add(Me.SplitContainer1)
        Me.panelCabecera.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelCabecera.Location = New System.Drawing.Point(0, 0)
        Me.panelCabecera.Name = "panelCabecera"
        Me.panelCabecera.Size = New System.Drawing.Size(783, 316)
        Me.panelCabecera.TabIndex = 0
        '
        'framePesaje
        '
        Me.framePesaje.Controls.Add(Me.ntxtDestrio)
        Me.framePesaje.Controls.Add(Me.lblDestrio)
        Me.framePesaje.Controls.Add(Me.btnDestrio)
        Me.framePesaje.Controls.Add(Me.FwiBruto)
        Me.framePesaje.Controls.Add(Me.lblFwiBruto)
        Me.framePesaje.Controls.Add(Me.btnBruto)
        Me.framePesaje.Controls.Add(Me.fwiDeclarado)
        Me.framePesaje.Controls.Add(Me.lblTipoRecogida)
        Me.framePesaje.Controls.Add(Me.FwiTara)
        Me.framePesaje.Controls.Add(Me.lblfwiDeclarado)
        Me.framePesaje.Controls.Add(Me.FwiNeto)
        Me.framePesaje.Controls.Add(Me.lblFwiTara)
        Me.framePesaje.Controls.Add(Me.cmbTipoRecogida)
        Me.framePesaje.Controls.Add(Me.lblFwiNeto)
        Me.framePesaje.Controls.Add(Me.ntxtGradoTeorico)
        Me.framePesaje.Controls.Add(Me.lblGrado)
        Me.framePesaje.Controls.Add(Me.btnTara)
        Me.framePesaje.Controls.Add(Me.ntxtPeso)
        Me.framePesaje.Controls.Add(Me.lblPeso)
        Me.framePesaje.Controls.Add(Me.fwiBrutoB)
        Me.framePesaje.Controls.Add(Me.lblfwiBrutoB)
        Me.framePesaje.Controls.Add(Me.btnNeto)
        Me.framePesaje.Dock = System.Windows.Forms.DockStyle.Top
        Me.framePesaje.Location = New System.Drawing.Point(0, 256)
        Me.framePesaje.Name = "framePesaje"
        Me.framePesaje.Size = New System.Drawing.Size(783, 59)
        Me.framePesaje.TabIndex = 1
        Me.framePesaje.TabStop = False
        Me.framePesaje.Text = "Pesaje"
        '
        'ntxtDestrio
        '
        Me.TryDataBinding(Me.ntxtDestrio, New System.Windows.Forms.Binding("Value", Me, "QDestrio", True))
        Me.ntxtDestrio.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtDestrio.Location = New System.Drawing.Point(240, 35)
        Me.ntxtDestrio.Name = "ntxtDestrio"
        Me.ntxtDestrio.Size = New System.Drawing.Size(67, 21)
        Me.ntxtDestrio.TabIndex = 6
        '
        'lblDestrio
        '
        Me.lblDestrio.Location = New System.Drawing.Point(179, 39)
        Me.lblDestrio.Name = "lblDestrio"
        Me.lblDestrio.Size = New System.Drawing.Size(48, 13)
        Me.lblDestrio.TabIndex = 112
        Me.lblDestrio.Tag = ""
        Me.lblDestrio.Text = "Destrío"
        '
        'btnDestrio
        '
        Me.btnDestrio.Location = New System.Drawing.Point(308, 35)
        Me.btnDestrio.Name = "btnDestrio"
        Me.btnDestrio.Size = New System.Drawing.Size(24, 21)
        Me.btnDestrio.TabIndex = 113
        Me.btnDestrio.TabStop = False
        '
        'btnBruto
        '
        Me.btnBruto.Location = New System.Drawing.Point(151, 13)
        Me.btnBruto.Name = "btnBruto"
        Me.btnBruto.Size = New System.Drawing.Size(24, 21)
        Me.btnBruto.TabIndex = 81
        Me.btnBruto.TabStop = False
        '
        'fwiDeclarado
        '
        Me.TryDataBinding(Me.fwiDeclarado, New System.Windows.Forms.Binding("Value", Me, "Declarado", True))
        Me.fwiDeclarado.DisabledBackColor = System.Drawing.Color.White
        Me.fwiDeclarado.Location = New System.Drawing.Point(414, 13)
        Me.fwiDeclarado.Name = "fwiDeclarado"
        Me.fwiDeclarado.Size = New System.Drawing.Size(67, 21)
        Me.fwiDeclarado.TabIndex = 2
        '
        'lblTipoRecogida
        '
        Me.lblTipoRecogida.Location = New System.Drawing.Point(11, 40)
        Me.lblTipoRecogida.Name = "lblTipoRecogida"
        Me.lblTipoRecogida.Size = New System.Drawing.Size(59, 13)
        Me.lblTipoRecogida.TabIndex = 110
        Me.lblTipoRecogida.Text = "Recogida"
        '
        'lblfwiDeclarado
        '
        Me.lblfwiDeclarado.Location = New System.Drawing.Point(335, 18)
        Me.lblfwiDeclarado.Name = "lblfwiDeclarado"
        Me.lblfwiDeclarado.Size = New System.Drawing.Size(65, 13)
        Me.lblfwiDeclarado.TabIndex = 84
        Me.lblfwiDeclarado.Tag = "IdRec=5235;"
        Me.lblfwiDeclarado.Text = "Declarado"
        '
        'cmbTipoRecogida
        '
        Me.cmbTipoRecogida.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbTipoRecogida, New System.Windows.Forms.Binding("Value", Me, "IDTipoRecogida", True))
        cmbTipoRecogida_DesignTimeLayout.LayoutString = resources.GetString("cmbTipoRecogida_DesignTimeLayout.LayoutString")
        Me.cmbTipoRecogida.DesignTimeLayout = cmbTipoRecogida_DesignTimeLayout
        Me.cmbTipoRecogida.DisabledBackColor = System.Drawing.Color.White
        Me.cmbTipoRecogida.DisplayMember = "DescTipoRecogida"
        Me.cmbTipoRecogida.EntityName = "BdgTipoRecogida"
        Me.cmbTipoRecogida.Location = New System.Drawing.Point(83, 35)
        Me.cmbTipoRecogida.Name = "cmbTipoRecogida"
        Me.cmbTipoRecogida.PrimaryDataFields = "IDTipoRecogida"
        Me.cmbTipoRecogida.SecondaryDataFields = "IDTipoRecogida"
        Me.cmbTipoRecogida.SelectedIndex = -1
        Me.cmbTipoRecogida.SelectedItem = Nothing
        Me.cmbTipoRecogida.Size = New System.Drawing.Size(92, 21)
        Me.cmbTipoRecogida.TabIndex = 5
        Me.cmbTipoRecogida.ValueMember = "IDTipoRecogida"
        '
        'ntxtGradoTeorico
        '
        Me.TryDataBinding(Me.ntxtGradoTeorico, New System.Windows.Forms.Binding("Value", Me, "gradoteorico", True))
        Me.ntxtGradoTeorico.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtGradoTeorico.Location = New System.Drawing.Point(414, 35)
        Me.ntxtGradoTeorico.Name = "ntxtGradoTeorico"
        Me.ntxtGradoTeorico.Size = New System.Drawing.Size(67, 21)
        Me.ntxtGradoTeorico.TabIndex = 7
        '
        'lblGrado
        '
        Me.lblGrado.Location = New System.Drawing.Point(335, 39)
        Me.lblGrado.Name = "lblGrado"
        Me.lblGrado.Size = New System.Drawing.Size(42, 13)
        Me.lblGrado.TabIndex = 103
        Me.lblGrado.Tag = ""
        Me.lblGrado.Text = "Grado"
        '
        'btnTara
        '
        Me.btnTara.Location = New System.Drawing.Point(308, 13)
        Me.btnTara.Name = "btnTara"
        Me.btnTara.Size = New System.Drawing.Size(24, 21)
        Me.btnTara.TabIndex = 82
        Me.btnTara.TabStop = False
        '
        'ntxtPeso
        '
        Me.TryDataBinding(Me.ntxtPeso, New System.Windows.Forms.Binding("Value", Me, "Peso", True))
        Me.ntxtPeso.DisabledBackColor = System.Drawing.Color.White
        Me.ntxtPeso.Enabled = False
        Me.ntxtPeso.Location = New System.Drawing.Point(543, 13)
        Me.ntxtPeso.Name = "ntxtPeso"
        Me.ntxtPeso.Size = New System.Drawing.Size(67, 21)
        Me.ntxtPeso.TabIndex = 3
        '
        'lblPeso
        '
        Me.lblPeso.Location = New System.Drawing.Point(488, 17)
        Me.lblPeso.Name = "lblPeso"
        Me.lblPeso.Size = New System.Drawing.Size(34, 13)
        Me.lblPeso.TabIndex = 107
        Me.lblPeso.Text = "Peso"
        '
        'lblfwiBrutoB
        '
        Me.lblfwiBrutoB.Location = New System.Drawing.Point(644, 39)
        Me.lblfwiBrutoB.Name = "lblfwiBrutoB"
        Me.lblfwiBrutoB.Size = New System.Drawing.Size(46, 13)
        Me.lblfwiBrutoB.TabIndex = 63
        Me.lblfwiBrutoB.Tag = "IdRec=12505;"
        Me.lblfwiBrutoB.Text = "BrutoB"
        Me.lblfwiBrutoB.Visible = False
        '
        'btnNeto
        '
        Me.btnNeto.Location = New System.Drawing.Point(611, 13)
        Me.btnNeto.Name = "btnNeto"
        Me.btnNeto.Size = New System.Drawing.Size(24, 21)
        Me.btnNeto.TabIndex = 83
        Me.btnNeto.TabStop = False
        Me.btnNeto.Visible = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.frameTransporte)
        Me.SplitContainer1.Panel1.Controls.Add(Me.frameDatosFinca)
        Me.SplitContainer1.Panel1.Controls.Add(Me.frameDatosProveedor)
        Me.SplitContainer1.Panel1.Controls.Add(Me.frameNEntrada)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PrvtCV1)
        Me.SplitContainer1.Size = New System.Drawing.Size(783, 256)
        Me.SplitContainer1.SplitterDistance = 547
        Me.SplitContainer1.TabIndex = 0
        Me.SplitContainer1.TabStop = False
        '
        'frameTransporte
        '
        Me.frameTransporte.Controls.Add(Me.lblcfwiIDTractor)
        Me.frameTransporte.Controls.Add(Me.fwiIDTractor)
        Me.frameTransporte.Controls.Add(Me.lblfwiIDTractor)
        Me.frameTransporte.Controls.Add(Me.lblMatricula)
        Me.frameTransporte.Controls.Add(Me.txtMatricula)
        Me.frameTransporte.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameTransporte.Location = New System.Drawing.Point(0, 215)
        Me.frameTransporte.Name = "frameTransporte"
        Me.frameTransporte.Size = New System.Drawing.Size(547, 39)
        Me.frameTransporte.TabIndex = 13
        Me.frameTransporte.TabStop = False
        Me.frameTransporte.Text = "Transporte"
        '
        'lblcfwiIDTractor
        '
        Me.TryDataBinding(Me.lblcfwiIDTractor, New System.Windows.Forms.Binding("Text", Me.fwiIDTractor, "DescTransporte", True))
        Me.lblcfwiIDTractor.Location = New System.Drawing.Point(157, 14)
        Me.lblcfwiIDTractor.Name = "lblcfwiIDTractor"
        Me.lblcfwiIDTractor.Size = New System.Drawing.Size(155, 21)
        Me.lblcfwiIDTractor.TabIndex = 106
        Me.lblcfwiIDTractor.UseMnemonic = False
        '
        'fwiIDTractor
        '
        Me.TryDataBinding(Me.fwiIDTractor, New System.Windows.Forms.Binding("Text", Me, "IDTractor", True))
        Me.fwiIDTractor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDTractor.EntityName = "BdgTransporte"
        Me.fwiIDTractor.Location = New System.Drawing.Point(83, 12)
        Me.fwiIDTractor.Name = "fwiIDTractor"
        Me.fwiIDTractor.PrimaryDataFields = "IDTractor"
        Me.fwiIDTractor.SecondaryDataFields = "IDTransporte"
        Me.fwiIDTractor.Size = New System.Drawing.Size(67, 23)
        Me.fwiIDTractor.TabIndex = 14
        Me.fwiIDTractor.ViewName = "TbBdgTransporte"
        '
        'lblfwiIDTractor
        '
        Me.lblfwiIDTractor.Location = New System.Drawing.Point(11, 17)
        Me.lblfwiIDTractor.Name = "lblfwiIDTractor"
        Me.lblfwiIDTractor.Size = New System.Drawing.Size(68, 13)
        Me.lblfwiIDTractor.TabIndex = 105
        Me.lblfwiIDTractor.Tag = ""
        Me.lblfwiIDTractor.Text = "Transporte"
        '
        'lblMatricula
        '
        Me.lblMatricula.Location = New System.Drawing.Point(319, 17)
        Me.lblMatricula.Name = "lblMatricula"
        Me.lblMatricula.Size = New System.Drawing.Size(58, 13)
        Me.lblMatricula.TabIndex = 117
        Me.lblMatricula.Text = "Matrícula"
        '
        'txtMatricula
        '
        Me.TryDataBinding(Me.txtMatricula, New System.Windows.Forms.Binding("Text", Me, "Matricula", True))
        Me.txtMatricula.DisabledBackColor = System.Drawing.Color.White
        Me.txtMatricula.Location = New System.Drawing.Point(393, 14)
        Me.txtMatricula.Name = "txtMatricula"
        Me.txtMatricula.Size = New System.Drawing.Size(67, 21)
        Me.txtMatricula.TabIndex = 15
        '
        'frameDatosFinca
        '
        Me.frameDatosFinca.Controls.Add(Me.advIDFinca)
        Me.frameDatosFinca.Controls.Add(Me.chkPorExplotador)
        Me.frameDatosFinca.Controls.Add(Me.chkCartillista)
        Me.frameDatosFinca.Controls.Add(Me.lblcfwiIDFinca)
        Me.frameDatosFinca.Controls.Add(Me.lblfwiIDFinca)
        Me.frameDatosFinca.Controls.Add(Me.chkPorProveedor)
        Me.frameDatosFinca.Controls.Add(Me.FwiIDVariedad)
        Me.frameDatosFinca.Controls.Add(Me.lblFwiIDVariedad)
        Me.frameDatosFinca.Controls.Add(Me.lblcFwiIDMunicipio)
        Me.frameDatosFinca.Controls.Add(Me.lblFwiIDMunicipio)
        Me.frameDatosFinca.Controls.Add(Me.FwiIDMunicipio)
        Me.frameDatosFinca.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameDatosFinca.Location = New System.Drawing.Point(0, 128)
        Me.frameDatosFinca.Name = "frameDatosFinca"
        Me.frameDatosFinca.Size = New System.Drawing.Size(547, 87)
        Me.frameDatosFinca.TabIndex = 9
        Me.frameDatosFinca.TabStop = False
        Me.frameDatosFinca.Text = "Datos de la Finca"
        '
        'chkPorExplotador
        '
        Me.chkPorExplotador.Location = New System.Drawing.Point(393, 62)
        Me.chkPorExplotador.Name = "chkPorExplotador"
        Me.chkPorExplotador.Size = New System.Drawing.Size(146, 23)
        Me.chkPorExplotador.TabIndex = 152
        Me.chkPorExplotador.TabStop = False
        Me.chkPorExplotador.Text = "Fincas Por Explotador"
        '
        'chkCartillista
        '
        Me.chkCartillista.Location = New System.Drawing.Point(393, 40)
        Me.chkCartillista.Name = "chkCartillista"
        Me.chkCartillista.Size = New System.Drawing.Size(146, 23)
        Me.chkCartillista.TabIndex = 154
        Me.chkCartillista.TabStop = False
        Me.chkCartillista.Text = "Fincas Por Cartillista"
        '
        'chkPorProveedor
        '
        Me.chkPorProveedor.Location = New System.Drawing.Point(393, 18)
        Me.chkPorProveedor.Name = "chkPorProveedor"
        Me.chkPorProveedor.Size = New System.Drawing.Size(146, 23)
        Me.chkPorProveedor.TabIndex = 9
        Me.chkPorProveedor.TabStop = False
        Me.chkPorProveedor.Text = "Fincas Por Proveedor"
        '
        'frameDatosProveedor
        '
        Me.frameDatosProveedor.Controls.Add(Me.FwiIdProveedor)
        Me.frameDatosProveedor.Controls.Add(Me.lblcfwiIDCartillista)
        Me.frameDatosProveedor.Controls.Add(Me.lblfwiIDCartillista)
        Me.frameDatosProveedor.Controls.Add(Me.DescExplotador)
        Me.frameDatosProveedor.Controls.Add(Me.advIDExplotadorFincas)
        Me.frameDatosProveedor.Controls.Add(Me.fwiIDCartillista)
        Me.frameDatosProveedor.Controls.Add(Me.lblExplotador)
        Me.frameDatosProveedor.Controls.Add(Me.lblfwiIDProveedor)
        Me.frameDatosProveedor.Controls.Add(Me.lblcFwiIdProveedor)
        Me.frameDatosProveedor.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameDatosProveedor.Location = New System.Drawing.Point(0, 63)
        Me.frameDatosProveedor.Name = "frameDatosProveedor"
        Me.frameDatosProveedor.Size = New System.Drawing.Size(547, 65)
        Me.frameDatosProveedor.TabIndex = 5
        Me.frameDatosProveedor.TabStop = False
        Me.frameDatosProveedor.Text = "Datos del Proveedor"
        '
        'FwiIdProveedor
        '
        Me.TryDataBinding(Me.FwiIdProveedor, New System.Windows.Forms.Binding("Text", Me, "IDProveedorFra", True))
        Me.FwiIdProveedor.DisabledBackColor = System.Drawing.Color.White
        Me.FwiIdProveedor.EntityName = "Proveedor"
        Me.FwiIdProveedor.Location = New System.Drawing.Point(83, 15)
        Me.FwiIdProveedor.Name = "FwiIdProveedor"
        Me.FwiIdProveedor.PrimaryDataFields = "IDProveedorFra"
        Me.FwiIdProveedor.SecondaryDataFields = "IDProveedor"
        Me.FwiIdProveedor.Size = New System.Drawing.Size(67, 23)
        Me.FwiIdProveedor.TabIndex = 6
        Me.FwiIdProveedor.ViewName = "tbMaestroProveedor"
        '
        'DescExplotador
        '
        Me.TryDataBinding(Me.DescExplotador, New System.Windows.Forms.Binding("Text", Me.advIDExplotadorFincas, "DescExplotadorFincas", True))
        Me.DescExplotador.Location = New System.Drawing.Point(465, 43)
        Me.DescExplotador.Name = "DescExplotador"
        Me.DescExplotador.Size = New System.Drawing.Size(76, 19)
        Me.DescExplotador.TabIndex = 151
        Me.DescExplotador.UseMnemonic = False
        '
        'fwiIDCartillista
        '
        Me.TryDataBinding(Me.fwiIDCartillista, New System.Windows.Forms.Binding("Text", Me, "IDCartillista", True))
        Me.fwiIDCartillista.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDCartillista.EntityName = CN_CartMnto
        Me.fwiIDCartillista.Location = New System.Drawing.Point(83, 39)
        Me.fwiIDCartillista.Name = "fwiIDCartillista"
        Me.fwiIDCartillista.PrimaryDataFields = "IDCartillista"
        Me.fwiIDCartillista.SecondaryDataFields = "IDCartillista"
        Me.fwiIDCartillista.Size = New System.Drawing.Size(67, 23)
        Me.fwiIDCartillista.TabIndex = 7
        Me.fwiIDCartillista.ViewName = "tbBdgCartillista"
        '
        'lblExplotador
        '
        Me.lblExplotador.Location = New System.Drawing.Point(319, 46)
        Me.lblExplotador.Name = "lblExplotador"
        Me.lblExplotador.Size = New System.Drawing.Size(68, 13)
        Me.lblExplotador.TabIndex = 150
        Me.lblExplotador.Text = "Explotador"
        '
        'lblcFwiIdProveedor
        '
        Me.TryDataBinding(Me.lblcFwiIdProveedor, New System.Windows.Forms.Binding("Text", Me.FwiIdProveedor, "DescProveedor", True))
        Me.lblcFwiIdProveedor.Location = New System.Drawing.Point(157, 12)
        Me.lblcFwiIdProveedor.Name = "lblcFwiIdProveedor"
        Me.lblcFwiIdProveedor.Size = New System.Drawing.Size(155, 23)
        Me.lblcFwiIdProveedor.TabIndex = 80
        Me.lblcFwiIdProveedor.UseMnemonic = False
        '
        'frameNEntrada
        '
        Me.frameNEntrada.Controls.Add(Me.txtEstado)
        Me.frameNEntrada.Controls.Add(Me.FwiVendimia)
        Me.frameNEntrada.Controls.Add(Me.lblFwiVendimia)
        Me.frameNEntrada.Controls.Add(Me.PicStatusConnection)
        Me.frameNEntrada.Controls.Add(Me.lblFwiNCartilla)
        Me.frameNEntrada.Controls.Add(Me.lblFwiNEntrada)
        Me.frameNEntrada.Controls.Add(Me.FwiNEntrada)
        Me.frameNEntrada.Controls.Add(Me.lblFwiFecha)
        Me.frameNEntrada.Controls.Add(Me.FwiFecha)
        Me.frameNEntrada.Controls.Add(Me.lblFwiHora)
        Me.frameNEntrada.Controls.Add(Me.FwiHora)
        Me.frameNEntrada.Controls.Add(Me.fwiNCartilla)
        Me.frameNEntrada.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameNEntrada.Location = New System.Drawing.Point(0, 0)
        Me.frameNEntrada.Name = "frameNEntrada"
        Me.frameNEntrada.Size = New System.Drawing.Size(547, 63)
        Me.frameNEntrada.TabIndex = 0
        Me.frameNEntrada.TabStop = False
        Me.frameNEntrada.Text = "Entrada"
        '
        'txtEstado
        '
        Me.txtEstado.DisabledBackColor = System.Drawing.Color.White
        Me.txtEstado.Enabled = False
        Me.txtEstado.Location = New System.Drawing.Point(319, 13)
        Me.txtEstado.Name = "txtEstado"
        Me.txtEstado.Size = New System.Drawing.Size(141, 21)
        Me.txtEstado.TabIndex = 156
        '
        'PicStatusConnection
        '
        Me.PicStatusConnection.Image = CType(resources.GetObject("PicStatusConnection.Image"), System.Drawing.Image)
        Me.PicStatusConnection.Location = New System.Drawing.Point(496, 12)
        Me.PicStatusConnection.Name = "PicStatusConnection"
        Me.PicStatusConnection.Size = New System.Drawing.Size(45, 42)
        Me.PicStatusConnection.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PicStatusConnection.TabIndex = 155
        Me.PicStatusConnection.TabStop = False
        '
        'FwiHora
        '
        Me.FwiHora.CustomFormat = "HH:mm"
        Me.TryDataBinding(Me.FwiHora, New System.Windows.Forms.Binding("BindableValue", Me, "Hora", True))
        Me.FwiHora.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        Me.FwiHora.DisabledBackColor = System.Drawing.Color.White
        Me.FwiHora.Location = New System.Drawing.Point(393, 38)
        Me.FwiHora.Name = "FwiHora"
        Me.FwiHora.ShowDropDown = False
        Me.FwiHora.Size = New System.Drawing.Size(67, 21)
        Me.FwiHora.TabIndex = 4
        '
        'fwiNCartilla
        '
        Me.TryDataBinding(Me.fwiNCartilla, New System.Windows.Forms.Binding("Text", Me, "NCartilla", True))
        Me.fwiNCartilla.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNCartilla.EntityName = "BdgCartillistaVendimia"
        Me.fwiNCartilla.Location = New System.Drawing.Point(237, 13)
        Me.fwiNCartilla.Name = "fwiNCartilla"
        Me.fwiNCartilla.PrimaryDataFields = "NCartilla"
        Me.fwiNCartilla.SecondaryDataFields = "NCartilla"
        Me.fwiNCartilla.Size = New System.Drawing.Size(75, 23)
        Me.fwiNCartilla.TabIndex = 1
        Me.fwiNCartilla.ViewName = "tbBdgCartillistaVendimia"
        '
        'PrvtCV1
        '
        Me.PrvtCV1.AddCartillistaVendimia = False
        Me.PrvtCV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PrvtCV1.Enabled = False
        Me.PrvtCV1.LinkFields = Nothing
        Me.PrvtCV1.Location = New System.Drawing.Point(0, 0)
        Me.PrvtCV1.Name = "PrvtCV1"
        Me.PrvtCV1.ParentData = Nothing
        Me.PrvtCV1.ParentLinkFields = Nothing
        Me.PrvtCV1.Size = New System.Drawing.Size(232, 256)
        Me.PrvtCV1.TabIndex = 700
        Me.PrvtCV1.TabStop = False
        Me.PrvtCV1.UpdateOrder = 0
        '
        'LblFwiIdBodega
        '
        Me.LblFwiIdBodega.Location = New System.Drawing.Point(487, 19)
        Me.LblFwiIdBodega.Name = "LblFwiIdBodega"
        Me.LblFwiIdBodega.Size = New System.Drawing.Size(50, 13)
        Me.LblFwiIdBodega.TabIndex = 93
        Me.LblFwiIdBodega.Tag = ""
        Me.LblFwiIdBodega.Text = "Bodega"
        '
        'LblFwiEnvase
        '
        Me.LblFwiEnvase.Location = New System.Drawing.Point(8, 73)
        Me.LblFwiEnvase.Name = "LblFwiEnvase"
        Me.LblFwiEnvase.Size = New System.Drawing.Size(48, 13)
        Me.LblFwiEnvase.TabIndex = 91
        Me.LblFwiEnvase.Text = "Envase"
        Me.LblFwiEnvase.Visible = False
        '
        'FwiEnvase
        '
        Me.TryDataBinding(Me.FwiEnvase, New System.Windows.Forms.Binding("Value", Me, "Envase", True))
        FwiEnvase_DesignTimeLayout.LayoutString = resources.GetString("FwiEnvase_DesignTimeLayout.LayoutString")
        Me.FwiEnvase.DesignTimeLayout = FwiEnvase_DesignTimeLayout
        Me.FwiEnvase.DisabledBackColor = System.Drawing.Color.White
        Me.FwiEnvase.Location = New System.Drawing.Point(63, 70)
        Me.FwiEnvase.Name = "FwiEnvase"
        Me.FwiEnvase.SelectedIndex = -1
        Me.FwiEnvase.SelectedItem = Nothing
        Me.FwiEnvase.Size = New System.Drawing.Size(114, 21)
        Me.FwiEnvase.TabIndex = 8
        Me.FwiEnvase.Visible = False
        '
        'LblFwiImportePortes
        '
        Me.LblFwiImportePortes.Location = New System.Drawing.Point(487, 44)
        Me.LblFwiImportePortes.Name = "LblFwiImportePortes"
        Me.LblFwiImportePortes.Size = New System.Drawing.Size(93, 13)
        Me.LblFwiImportePortes.TabIndex = 24
        Me.LblFwiImportePortes.Text = "Importe Portes"
        '
        'LblFwiPortes
        '
        Me.TryDataBinding(Me.LblFwiPortes, New System.Windows.Forms.Binding("BindableValue", Me, "Portes", True))
        Me.LblFwiPortes.Location = New System.Drawing.Point(678, 40)
        Me.LblFwiPortes.Name = "LblFwiPortes"
        Me.LblFwiPortes.Size = New System.Drawing.Size(91, 19)
        Me.LblFwiPortes.TabIndex = 6
        Me.LblFwiPortes.Text = "Pagar Portes"
        '
        'FwiImportePortes
        '
        Me.TryDataBinding(Me.FwiImportePortes, New System.Windows.Forms.Binding("Text", Me, "ImportePortes", True))
        Me.FwiImportePortes.DisabledBackColor = System.Drawing.Color.White
        Me.FwiImportePortes.Location = New System.Drawing.Point(584, 40)
        Me.FwiImportePortes.Name = "FwiImportePortes"
        Me.FwiImportePortes.Size = New System.Drawing.Size(88, 21)
        Me.FwiImportePortes.TabIndex = 5
        '
        'cmbIdBodega
        '
        Me.cmbIdBodega.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbIdBodega, New System.Windows.Forms.Binding("Value", Me, "IdBodega", True))
        cmbIdBodega_DesignTimeLayout.LayoutString = resources.GetString("cmbIdBodega_DesignTimeLayout.LayoutString")
        Me.cmbIdBodega.DesignTimeLayout = cmbIdBodega_DesignTimeLayout
        Me.cmbIdBodega.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIdBodega.DisplayMember = "DescBodega"
        Me.cmbIdBodega.EntityName = "BdgBodega"
        Me.cmbIdBodega.Location = New System.Drawing.Point(584, 16)
        Me.cmbIdBodega.Name = "cmbIdBodega"
        Me.cmbIdBodega.PrimaryDataFields = "IdBodega"
        Me.cmbIdBodega.SecondaryDataFields = "IdBodega"
        Me.cmbIdBodega.SelectedIndex = -1
        Me.cmbIdBodega.SelectedItem = Nothing
        Me.cmbIdBodega.Size = New System.Drawing.Size(88, 21)
        Me.cmbIdBodega.TabIndex = 2
        Me.cmbIdBodega.ValueMember = "IdBodega"
        '
        'tspEntrada
        '
        Me.tspEntrada.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.tspEntrada.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tspEntrada.Location = New System.Drawing.Point(0, 316)
        Me.tspEntrada.Name = "tspEntrada"
        Me.tspEntrada.Size = New System.Drawing.Size(783, 268)
        Me.tspEntrada.TabIndex = 1
        Me.tspEntrada.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage3, Me.TabPagepicAnalisis, Me.TabPagepicVariedades, Me.TabPagepicFincas, Me.TabPagepicCartillista, Me.UiTabPage4, Me.TabPagepicDepositos, Me.UiTabPageAgricultura, Me.UiTabPage2})
        Me.tspEntrada.Text = "Depósitos"
        Me.tspEntrada.UseThemes = True
        '
        'UiTabPage3
        '
        Me.UiTabPage3.AccessibleName = "TabPagepicEntrada"
        Me.UiTabPage3.Controls.Add(Me.frameCuadrilla)
        Me.UiTabPage3.Controls.Add(Me.frameDetalleTransporte)
        Me.UiTabPage3.Controls.Add(Me.frameAlbaranEnOrigen)
        Me.UiTabPage3.Controls.Add(Me.frameCajaPalet)
        Me.UiTabPage3.Key = "Entrada (Mas)"
        Me.UiTabPage3.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage3.Name = "UiTabPage3"
        Me.UiTabPage3.Size = New System.Drawing.Size(781, 246)
        Me.UiTabPage3.TabStop = True
        Me.UiTabPage3.Text = "Entrada"
        '
        'frameCuadrilla
        '
        Me.frameCuadrilla.Controls.Add(Me.fwiNOperarios)
        Me.frameCuadrilla.Controls.Add(Me.lblfwiNOperarios)
        Me.frameCuadrilla.Controls.Add(Me.fwiIDCuadrilla)
        Me.frameCuadrilla.Controls.Add(Me.lblcfwiIDCuadrilla)
        Me.frameCuadrilla.Controls.Add(Me.lblfwiIDCuadrilla)
        Me.frameCuadrilla.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameCuadrilla.Location = New System.Drawing.Point(0, 203)
        Me.frameCuadrilla.Name = "frameCuadrilla"
        Me.frameCuadrilla.Size = New System.Drawing.Size(781, 39)
        Me.frameCuadrilla.TabIndex = 132
        Me.frameCuadrilla.TabStop = False
        Me.frameCuadrilla.Text = "Cuadrilla"
        '
        'fwiNOperarios
        '
        Me.TryDataBinding(Me.fwiNOperarios, New System.Windows.Forms.Binding("Text", Me, "NOperarios", True))
        Me.fwiNOperarios.DisabledBackColor = System.Drawing.Color.White
        Me.fwiNOperarios.Location = New System.Drawing.Point(584, 14)
        Me.fwiNOperarios.Name = "fwiNOperarios"
        Me.fwiNOperarios.Size = New System.Drawing.Size(88, 21)
        Me.fwiNOperarios.TabIndex = 1
        '
        'lblfwiNOperarios
        '
        Me.lblfwiNOperarios.Location = New System.Drawing.Point(488, 17)
        Me.lblfwiNOperarios.Name = "lblfwiNOperarios"
        Me.lblfwiNOperarios.Size = New System.Drawing.Size(81, 13)
        Me.lblfwiNOperarios.TabIndex = 136
        Me.lblfwiNOperarios.Tag = "IdRec=9083;"
        Me.lblfwiNOperarios.Text = "Nº Operarios"
        '
        'fwiIDCuadrilla
        '
        Me.TryDataBinding(Me.fwiIDCuadrilla, New System.Windows.Forms.Binding("Text", Me, "IDCuadrilla", True))
        Me.fwiIDCuadrilla.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDCuadrilla.EntityName = "Operario"
        Me.fwiIDCuadrilla.Location = New System.Drawing.Point(95, 12)
        Me.fwiIDCuadrilla.Name = "fwiIDCuadrilla"
        Me.fwiIDCuadrilla.PrimaryDataFields = "IDCuadrilla"
        Me.fwiIDCuadrilla.SecondaryDataFields = "IDOperario"
        Me.fwiIDCuadrilla.Size = New System.Drawing.Size(82, 23)
        Me.fwiIDCuadrilla.TabIndex = 0
        Me.fwiIDCuadrilla.ViewName = "tbMaestroOperario"
        '
        'lblcfwiIDCuadrilla
        '
        Me.TryDataBinding(Me.lblcfwiIDCuadrilla, New System.Windows.Forms.Binding("Text", Me.fwiIDCuadrilla, "DescOperario", True))
        Me.lblcfwiIDCuadrilla.Location = New System.Drawing.Point(184, 12)
        Me.lblcfwiIDCuadrilla.Name = "lblcfwiIDCuadrilla"
        Me.lblcfwiIDCuadrilla.Size = New System.Drawing.Size(200, 21)
        Me.lblcfwiIDCuadrilla.TabIndex = 135
        Me.lblcfwiIDCuadrilla.UseMnemonic = False
        '
        'lblfwiIDCuadrilla
        '
        Me.lblfwiIDCuadrilla.Location = New System.Drawing.Point(8, 17)
        Me.lblfwiIDCuadrilla.Name = "lblfwiIDCuadrilla"
        Me.lblfwiIDCuadrilla.Size = New System.Drawing.Size(58, 13)
        Me.lblfwiIDCuadrilla.TabIndex = 134
        Me.lblfwiIDCuadrilla.Tag = "IdRec=12526;"
        Me.lblfwiIDCuadrilla.Text = "Cuadrilla"
        '
        'frameDetalleTransporte
        '
        Me.frameDetalleTransporte.Controls.Add(Me.Label1)
        Me.frameDetalleTransporte.Controls.Add(Me.UnderLineLabel1)
        Me.frameDetalleTransporte.Controls.Add(Me.IDTransportista)
        Me.frameDetalleTransporte.Controls.Add(Me.fwiMatriculaRemolque)
        Me.frameDetalleTransporte.Controls.Add(Me.fwiMatriculaTractor)
        Me.frameDetalleTransporte.Controls.Add(Me.lblfwiIDRemolque)
        Me.frameDetalleTransporte.Controls.Add(Me.lblcfwiIDRemolque)
        Me.frameDetalleTransporte.Controls.Add(Me.fwiIDRemolque)
        Me.frameDetalleTransporte.Controls.Add(Me.LblFwiPortes)
        Me.frameDetalleTransporte.Controls.Add(Me.FwiImportePortes)
        Me.frameDetalleTransporte.Controls.Add(Me.LblFwiIdBodega)
        Me.frameDetalleTransporte.Controls.Add(Me.LblFwiImportePortes)
        Me.frameDetalleTransporte.Controls.Add(Me.cmbIdBodega)
        Me.frameDetalleTransporte.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameDetalleTransporte.Location = New System.Drawing.Point(0, 137)
        Me.frameDetalleTransporte.Name = "frameDetalleTransporte"
        Me.frameDetalleTransporte.Size = New System.Drawing.Size(781, 66)
        Me.frameDetalleTransporte.TabIndex = 130
        Me.frameDetalleTransporte.TabStop = False
        Me.frameDetalleTransporte.Text = "Transporte"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 13)
        Me.Label1.TabIndex = 142
        Me.Label1.Tag = "IdRec=12527;"
        Me.Label1.Text = "Transportista"
        '
        'UnderLineLabel1
        '
        Me.TryDataBinding(Me.UnderLineLabel1, New System.Windows.Forms.Binding("Text", Me.IDTransportista, "DescTransporte", True))
        Me.UnderLineLabel1.Location = New System.Drawing.Point(184, 14)
        Me.UnderLineLabel1.Name = "UnderLineLabel1"
        Me.UnderLineLabel1.Size = New System.Drawing.Size(200, 23)
        Me.UnderLineLabel1.TabIndex = 143
        Me.UnderLineLabel1.UseMnemonic = False
        '
        'IDTransportista
        '
        Me.TryDataBinding(Me.IDTransportista, New System.Windows.Forms.Binding("Text", Me, "IDTransportista", True))
        Me.IDTransportista.DisabledBackColor = System.Drawing.Color.White
        Me.IDTransportista.EntityName = "BdgTransporte"
        Me.IDTransportista.Location = New System.Drawing.Point(95, 14)
        Me.IDTransportista.Name = "IDTransportista"
        Me.IDTransportista.PrimaryDataFields = "IDTransportista"
        Me.IDTransportista.SecondaryDataFields = "IDTransporte"
        Me.IDTransportista.Size = New System.Drawing.Size(82, 23)
        Me.IDTransportista.TabIndex = 0
        Me.IDTransportista.ViewName = "TbBdgTransporte"
        '
        'fwiMatriculaRemolque
        '
        Me.TryDataBinding(Me.fwiMatriculaRemolque, New System.Windows.Forms.Binding("Text", Me.fwiIDRemolque, "Matricula", True))
        Me.fwiMatriculaRemolque.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMatriculaRemolque.Enabled = False
        Me.fwiMatriculaRemolque.Location = New System.Drawing.Point(392, 40)
        Me.fwiMatriculaRemolque.Name = "fwiMatriculaRemolque"
        Me.fwiMatriculaRemolque.Size = New System.Drawing.Size(88, 21)
        Me.fwiMatriculaRemolque.TabIndex = 4
        '
        'fwiMatriculaTractor
        '
        Me.fwiMatriculaTractor.DisabledBackColor = System.Drawing.Color.White
        Me.fwiMatriculaTractor.Enabled = False
        Me.fwiMatriculaTractor.Location = New System.Drawing.Point(392, 16)
        Me.fwiMatriculaTractor.Name = "fwiMatriculaTractor"
        Me.fwiMatriculaTractor.Size = New System.Drawing.Size(88, 21)
        Me.fwiMatriculaTractor.TabIndex = 1
        '
        'lblfwiIDRemolque
        '
        Me.lblfwiIDRemolque.Location = New System.Drawing.Point(8, 42)
        Me.lblfwiIDRemolque.Name = "lblfwiIDRemolque"
        Me.lblfwiIDRemolque.Size = New System.Drawing.Size(64, 13)
        Me.lblfwiIDRemolque.TabIndex = 137
        Me.lblfwiIDRemolque.Tag = "IdRec=8935;"
        Me.lblfwiIDRemolque.Text = "Remolque"
        '
        'lblcfwiIDRemolque
        '
        Me.TryDataBinding(Me.lblcfwiIDRemolque, New System.Windows.Forms.Binding("Text", Me.fwiIDRemolque, "DescTransporte", True))
        Me.lblcfwiIDRemolque.Location = New System.Drawing.Point(184, 38)
        Me.lblcfwiIDRemolque.Name = "lblcfwiIDRemolque"
        Me.lblcfwiIDRemolque.Size = New System.Drawing.Size(200, 23)
        Me.lblcfwiIDRemolque.TabIndex = 138
        Me.lblcfwiIDRemolque.UseMnemonic = False
        '
        'fwiIDRemolque
        '
        Me.TryDataBinding(Me.fwiIDRemolque, New System.Windows.Forms.Binding("Text", Me, "IDRemolque", True))
        Me.fwiIDRemolque.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDRemolque.EntityName = "BdgTransporte"
        Me.fwiIDRemolque.Location = New System.Drawing.Point(95, 38)
        Me.fwiIDRemolque.Name = "fwiIDRemolque"
        Me.fwiIDRemolque.PrimaryDataFields = "IDRemolque"
        Me.fwiIDRemolque.SecondaryDataFields = "IDTransporte"
        Me.fwiIDRemolque.Size = New System.Drawing.Size(82, 23)
        Me.fwiIDRemolque.TabIndex = 3
        Me.fwiIDRemolque.ViewName = "TbBdgTransporte"
        '
        'frameAlbaranEnOrigen
        '
        Me.frameAlbaranEnOrigen.Controls.Add(Me.dateFechaAlbaranOrigen)
        Me.frameAlbaranEnOrigen.Controls.Add(Me.txtPesoOrigen)
        Me.frameAlbaranEnOrigen.Controls.Add(Me.lblFechaAlbOrigen)
        Me.frameAlbaranEnOrigen.Controls.Add(Me.txtAlbaranOrigen)
        Me.frameAlbaranEnOrigen.Controls.Add(Me.chkAlbaranOrigen)
        Me.frameAlbaranEnOrigen.Controls.Add(Me.lblPesoOrigen)
        Me.frameAlbaranEnOrigen.Controls.Add(Me.lblSuAlbaran)
        Me.frameAlbaranEnOrigen.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameAlbaranEnOrigen.Location = New System.Drawing.Point(0, 96)
        Me.frameAlbaranEnOrigen.Name = "frameAlbaranEnOrigen"
        Me.frameAlbaranEnOrigen.Size = New System.Drawing.Size(781, 41)
        Me.frameAlbaranEnOrigen.TabIndex = 25
        Me.frameAlbaranEnOrigen.TabStop = False
        Me.frameAlbaranEnOrigen.Text = "Albarán en Origen"
        '
        'dateFechaAlbaranOrigen
        '
        Me.TryDataBinding(Me.dateFechaAlbaranOrigen, New System.Windows.Forms.Binding("BindableValue", Me, "SuFechaAlbaranOrigen", True))
        Me.dateFechaAlbaranOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.dateFechaAlbaranOrigen.Location = New System.Drawing.Point(392, 13)
        Me.dateFechaAlbaranOrigen.Name = "dateFechaAlbaranOrigen"
        Me.dateFechaAlbaranOrigen.Size = New System.Drawing.Size(88, 21)
        Me.dateFechaAlbaranOrigen.TabIndex = 2
        '
        'txtPesoOrigen
        '
        Me.TryDataBinding(Me.txtPesoOrigen, New System.Windows.Forms.Binding("Text", Me, "PesoOrigen", True))
        Me.txtPesoOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.txtPesoOrigen.Location = New System.Drawing.Point(584, 13)
        Me.txtPesoOrigen.Name = "txtPesoOrigen"
        Me.txtPesoOrigen.Size = New System.Drawing.Size(88, 21)
        Me.txtPesoOrigen.TabIndex = 3
        '
        'lblFechaAlbOrigen
        '
        Me.lblFechaAlbOrigen.AutoSize = True
        Me.lblFechaAlbOrigen.Location = New System.Drawing.Point(346, 18)
        Me.lblFechaAlbOrigen.Name = "lblFechaAlbOrigen"
        Me.lblFechaAlbOrigen.Size = New System.Drawing.Size(40, 13)
        Me.lblFechaAlbOrigen.TabIndex = 173
        Me.lblFechaAlbOrigen.Text = "Fecha"
        '
        'txtAlbaranOrigen
        '
        Me.TryDataBinding(Me.txtAlbaranOrigen, New System.Windows.Forms.Binding("Text", Me, "SuAlbaranOrigen", True))
        Me.txtAlbaranOrigen.DisabledBackColor = System.Drawing.Color.White
        Me.txtAlbaranOrigen.Location = New System.Drawing.Point(256, 13)
        Me.txtAlbaranOrigen.Name = "txtAlbaranOrigen"
        Me.txtAlbaranOrigen.Size = New System.Drawing.Size(88, 21)
        Me.txtAlbaranOrigen.TabIndex = 1
        '
        'chkAlbaranOrigen
        '
        Me.chkAlbaranOrigen.AutoSize = True
        Me.TryDataBinding(Me.chkAlbaranOrigen, New System.Windows.Forms.Binding("BindableValue", Me, "TieneAlbaranOrigen", True))
        Me.chkAlbaranOrigen.Location = New System.Drawing.Point(8, 15)
        Me.chkAlbaranOrigen.Name = "chkAlbaranOrigen"
        Me.chkAlbaranOrigen.Size = New System.Drawing.Size(125, 18)
        Me.chkAlbaranOrigen.TabIndex = 0
        Me.chkAlbaranOrigen.Text = "Albarán en Origen"
        '
        'lblPesoOrigen
        '
        Me.lblPesoOrigen.Location = New System.Drawing.Point(540, 18)
        Me.lblPesoOrigen.Name = "lblPesoOrigen"
        Me.lblPesoOrigen.Size = New System.Drawing.Size(34, 13)
        Me.lblPesoOrigen.TabIndex = 171
        Me.lblPesoOrigen.Text = "Peso"
        '
        'lblSuAlbaran
        '
        Me.lblSuAlbaran.AutoSize = True
        Me.lblSuAlbaran.Location = New System.Drawing.Point(184, 18)
        Me.lblSuAlbaran.Name = "lblSuAlbaran"
        Me.lblSuAlbaran.Size = New System.Drawing.Size(70, 13)
        Me.lblSuAlbaran.TabIndex = 170
        Me.lblSuAlbaran.Text = "Su Albarán"
        '
        'frameCajaPalet
        '
        Me.frameCajaPalet.Controls.Add(Me.ntbKgPorCaja)
        Me.frameCajaPalet.Controls.Add(Me.ntbPesoTotalEmbalaje)
        Me.frameCajaPalet.Controls.Add(Me.ntbPesoTotalPalets)
        Me.frameCajaPalet.Controls.Add(Me.ntbPesoTotalCajas)
        Me.frameCajaPalet.Controls.Add(Me.Label2)
        Me.frameCajaPalet.Controls.Add(Me.ntbNumeroCajas)
        Me.frameCajaPalet.Controls.Add(Me.ntbPesoPalet)
        Me.frameCajaPalet.Controls.Add(Me.ntbPesoCaja)
        Me.frameCajaPalet.Controls.Add(Me.ulbDescArticulo1)
        Me.frameCajaPalet.Controls.Add(Me.advIDArticuloPalet)
        Me.frameCajaPalet.Controls.Add(Me.ulbDescArticulo)
        Me.frameCajaPalet.Controls.Add(Me.advIDArticuloCaja)
        Me.frameCajaPalet.Controls.Add(Me.lblIDArticuloCaja)
        Me.frameCajaPalet.Controls.Add(Me.lblIDArticuloPalet)
        Me.frameCajaPalet.Controls.Add(Me.lblPesoCaja)
        Me.frameCajaPalet.Controls.Add(Me.lblNumeroCajas)
        Me.frameCajaPalet.Controls.Add(Me.FwiEnvase)
        Me.frameCajaPalet.Controls.Add(Me.ntbNumeroPalets)
        Me.frameCajaPalet.Controls.Add(Me.ntbKgPorPalet)
        Me.frameCajaPalet.Controls.Add(Me.lblPesoTotalCajas)
        Me.frameCajaPalet.Controls.Add(Me.LblFwiEnvase)
        Me.frameCajaPalet.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameCajaPalet.Location = New System.Drawing.Point(0, 0)
        Me.frameCajaPalet.Name = "frameCajaPalet"
        Me.frameCajaPalet.Size = New System.Drawing.Size(781, 96)
        Me.frameCajaPalet.TabIndex = 24
        Me.frameCajaPalet.TabStop = False
        Me.frameCajaPalet.Text = "Embalaje"
        '
        'ntbKgPorCaja
        '
        Me.TryDataBinding(Me.ntbKgPorCaja, New System.Windows.Forms.Binding("Value", Me, "KgPorCaja", True))
        Me.ntbKgPorCaja.DisabledBackColor = System.Drawing.Color.White
        Me.ntbKgPorCaja.Enabled = False
        Me.ntbKgPorCaja.Location = New System.Drawing.Point(680, 24)
        Me.ntbKgPorCaja.Name = "ntbKgPorCaja"
        Me.ntbKgPorCaja.ReadOnly = True
        Me.ntbKgPorCaja.Size = New System.Drawing.Size(88, 21)
        Me.ntbKgPorCaja.TabIndex = 149
        Me.ntbKgPorCaja.TabStop = False
        '
        'ntbPesoTotalEmbalaje
        '
        Me.TryDataBinding(Me.ntbPesoTotalEmbalaje, New System.Windows.Forms.Binding("Value", Me, "PesoTotalEmbalaje", True))
        Me.ntbPesoTotalEmbalaje.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPesoTotalEmbalaje.Enabled = False
        Me.ntbPesoTotalEmbalaje.Location = New System.Drawing.Point(584, 72)
        Me.ntbPesoTotalEmbalaje.Name = "ntbPesoTotalEmbalaje"
        Me.ntbPesoTotalEmbalaje.ReadOnly = True
        Me.ntbPesoTotalEmbalaje.Size = New System.Drawing.Size(88, 21)
        Me.ntbPesoTotalEmbalaje.TabIndex = 166
        Me.ntbPesoTotalEmbalaje.TabStop = False
        '
        'ntbPesoTotalPalets
        '
        Me.TryDataBinding(Me.ntbPesoTotalPalets, New System.Windows.Forms.Binding("Value", Me, "PesoTotalPalets", True))
        Me.ntbPesoTotalPalets.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPesoTotalPalets.Enabled = False
        Me.ntbPesoTotalPalets.Location = New System.Drawing.Point(584, 48)
        Me.ntbPesoTotalPalets.Name = "ntbPesoTotalPalets"
        Me.ntbPesoTotalPalets.ReadOnly = True
        Me.ntbPesoTotalPalets.Size = New System.Drawing.Size(88, 21)
        Me.ntbPesoTotalPalets.TabIndex = 6
        Me.ntbPesoTotalPalets.TabStop = False
        '
        'ntbPesoTotalCajas
        '
        Me.TryDataBinding(Me.ntbPesoTotalCajas, New System.Windows.Forms.Binding("Value", Me, "PesoTotalCajas", True))
        Me.ntbPesoTotalCajas.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPesoTotalCajas.Enabled = False
        Me.ntbPesoTotalCajas.Location = New System.Drawing.Point(584, 24)
        Me.ntbPesoTotalCajas.Name = "ntbPesoTotalCajas"
        Me.ntbPesoTotalCajas.ReadOnly = True
        Me.ntbPesoTotalCajas.Size = New System.Drawing.Size(88, 21)
        Me.ntbPesoTotalCajas.TabIndex = 164
        Me.ntbPesoTotalCajas.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = False
        Me.Label2.Location = New System.Drawing.Point(680, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 17)
        Me.Label2.TabIndex = 162
        Me.Label2.Text = "Peso/Ud."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ntbNumeroCajas
        '
        Me.TryDataBinding(Me.ntbNumeroCajas, New System.Windows.Forms.Binding("Value", Me, "NumeroCajas", True))
        Me.ntbNumeroCajas.DisabledBackColor = System.Drawing.Color.White
        Me.ntbNumeroCajas.Location = New System.Drawing.Point(488, 24)
        Me.ntbNumeroCajas.Name = "ntbNumeroCajas"
        Me.ntbNumeroCajas.Size = New System.Drawing.Size(88, 21)
        Me.ntbNumeroCajas.TabIndex = 2
        '
        'ntbPesoPalet
        '
        Me.TryDataBinding(Me.ntbPesoPalet, New System.Windows.Forms.Binding("Value", Me, "PesoPalet", True))
        Me.ntbPesoPalet.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPesoPalet.Location = New System.Drawing.Point(392, 48)
        Me.ntbPesoPalet.Name = "ntbPesoPalet"
        Me.ntbPesoPalet.Size = New System.Drawing.Size(88, 21)
        Me.ntbPesoPalet.TabIndex = 4
        '
        'ntbPesoCaja
        '
        Me.TryDataBinding(Me.ntbPesoCaja, New System.Windows.Forms.Binding("Value", Me, "PesoCaja", True))
        Me.ntbPesoCaja.DisabledBackColor = System.Drawing.Color.White
        Me.ntbPesoCaja.Location = New System.Drawing.Point(392, 24)
        Me.ntbPesoCaja.Name = "ntbPesoCaja"
        Me.ntbPesoCaja.Size = New System.Drawing.Size(88, 21)
        Me.ntbPesoCaja.TabIndex = 1
        '
        'ulbDescArticulo1
        '
        Me.TryDataBinding(Me.ulbDescArticulo1, New System.Windows.Forms.Binding("Text", Me.advIDArticuloPalet, "DescArticulo", True))
        Me.ulbDescArticulo1.Location = New System.Drawing.Point(184, 46)
        Me.ulbDescArticulo1.Name = "ulbDescArticulo1"
        Me.ulbDescArticulo1.Size = New System.Drawing.Size(200, 23)
        Me.ulbDescArticulo1.TabIndex = 156
        Me.ulbDescArticulo1.UseMnemonic = False
        '
        'advIDArticuloPalet
        '
        Me.TryDataBinding(Me.advIDArticuloPalet, New System.Windows.Forms.Binding("Text", Me, "IDArticuloPalet", True))
        Me.advIDArticuloPalet.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticuloPalet.EntityName = "Articulo"
        Me.advIDArticuloPalet.Location = New System.Drawing.Point(63, 46)
        Me.advIDArticuloPalet.Name = "advIDArticuloPalet"
        Me.advIDArticuloPalet.PrimaryDataFields = "IDArticuloPalet"
        Me.advIDArticuloPalet.SecondaryDataFields = "IDArticulo"
        Me.advIDArticuloPalet.Size = New System.Drawing.Size(114, 23)
        Me.advIDArticuloPalet.TabIndex = 3
        '
        'ulbDescArticulo
        '
        Me.TryDataBinding(Me.ulbDescArticulo, New System.Windows.Forms.Binding("Text", Me.advIDArticuloCaja, "DescArticulo", True))
        Me.ulbDescArticulo.Location = New System.Drawing.Point(184, 22)
        Me.ulbDescArticulo.Name = "ulbDescArticulo"
        Me.ulbDescArticulo.Size = New System.Drawing.Size(200, 23)
        Me.ulbDescArticulo.TabIndex = 153
        Me.ulbDescArticulo.UseMnemonic = False
        '
        'advIDArticuloCaja
        '
        Me.TryDataBinding(Me.advIDArticuloCaja, New System.Windows.Forms.Binding("Text", Me, "IDArticuloCaja", True))
        Me.advIDArticuloCaja.DisabledBackColor = System.Drawing.Color.White
        Me.advIDArticuloCaja.EntityName = "Articulo"
        Me.advIDArticuloCaja.Location = New System.Drawing.Point(63, 22)
        Me.advIDArticuloCaja.Name = "advIDArticuloCaja"
        Me.advIDArticuloCaja.PrimaryDataFields = "IDArticuloCaja"
        Me.advIDArticuloCaja.SecondaryDataFields = "IDArticulo"
        Me.advIDArticuloCaja.Size = New System.Drawing.Size(114, 23)
        Me.advIDArticuloCaja.TabIndex = 0
        '
        'lblIDArticuloCaja
        '
        Me.lblIDArticuloCaja.Location = New System.Drawing.Point(8, 26)
        Me.lblIDArticuloCaja.Name = "lblIDArticuloCaja"
        Me.lblIDArticuloCaja.Size = New System.Drawing.Size(34, 13)
        Me.lblIDArticuloCaja.TabIndex = 151
        Me.lblIDArticuloCaja.Text = "Caja"
        '
        'lblIDArticuloPalet
        '
        Me.lblIDArticuloPalet.Location = New System.Drawing.Point(8, 50)
        Me.lblIDArticuloPalet.Name = "lblIDArticuloPalet"
        Me.lblIDArticuloPalet.Size = New System.Drawing.Size(35, 13)
        Me.lblIDArticuloPalet.TabIndex = 154
        Me.lblIDArticuloPalet.Text = "Palet"
        '
        'lblPesoCaja
        '
        Me.lblPesoCaja.AutoSize = False
        Me.lblPesoCaja.Location = New System.Drawing.Point(392, 8)
        Me.lblPesoCaja.Name = "lblPesoCaja"
        Me.lblPesoCaja.Size = New System.Drawing.Size(88, 23)
        Me.lblPesoCaja.TabIndex = 157
        Me.lblPesoCaja.Text = "Peso/Ud."
        Me.lblPesoCaja.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNumeroCajas
        '
        Me.lblNumeroCajas.AutoSize = False
        Me.lblNumeroCajas.Location = New System.Drawing.Point(488, 8)
        Me.lblNumeroCajas.Name = "lblNumeroCajas"
        Me.lblNumeroCajas.Size = New System.Drawing.Size(88, 23)
        Me.lblNumeroCajas.TabIndex = 160
        Me.lblNumeroCajas.Text = "Cantidad"
        Me.lblNumeroCajas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ntbNumeroPalets
        '
        Me.TryDataBinding(Me.ntbNumeroPalets, New System.Windows.Forms.Binding("Value", Me, "NumeroPalets", True))
        Me.ntbNumeroPalets.DisabledBackColor = System.Drawing.Color.White
        Me.ntbNumeroPalets.Location = New System.Drawing.Point(488, 48)
        Me.ntbNumeroPalets.Name = "ntbNumeroPalets"
        Me.ntbNumeroPalets.Size = New System.Drawing.Size(88, 21)
        Me.ntbNumeroPalets.TabIndex = 5
        '
        'ntbKgPorPalet
        '
        Me.TryDataBinding(Me.ntbKgPorPalet, New System.Windows.Forms.Binding("Value", Me, "KgPorPalet", True))
        Me.ntbKgPorPalet.DisabledBackColor = System.Drawing.Color.White
        Me.ntbKgPorPalet.Enabled = False
        Me.ntbKgPorPalet.Location = New System.Drawing.Point(680, 48)
        Me.ntbKgPorPalet.Name = "ntbKgPorPalet"
        Me.ntbKgPorPalet.ReadOnly = True
        Me.ntbKgPorPalet.Size = New System.Drawing.Size(88, 21)
        Me.ntbKgPorPalet.TabIndex = 7
        Me.ntbKgPorPalet.TabStop = False
        '
        'lblPesoTotalCajas
        '
        Me.lblPesoTotalCajas.AutoSize = False
        Me.lblPesoTotalCajas.Location = New System.Drawing.Point(584, 8)
        Me.lblPesoTotalCajas.Name = "lblPesoTotalCajas"
        Me.lblPesoTotalCajas.Size = New System.Drawing.Size(88, 23)
        Me.lblPesoTotalCajas.TabIndex = 163
        Me.lblPesoTotalCajas.Text = "Peso Total"
        Me.lblPesoTotalCajas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'TabPagepicAnalisis
        '
        Me.TabPagepicAnalisis.Controls.Add(Me.jsgAnalisis)
        Me.TabPagepicAnalisis.Controls.Add(Me.Panel2)
        Me.TabPagepicAnalisis.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicAnalisis.Name = "TabPagepicAnalisis"
        Me.TabPagepicAnalisis.Size = New System.Drawing.Size(781, 287)
        Me.TabPagepicAnalisis.TabStop = True
        Me.TabPagepicAnalisis.Text = "Análisis"
        '
        'jsgAnalisis
        '
        jsgAnalisis_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jsgAnalisis_DesignTimeLayout_Reference_0.Instance"), Object)
        jsgAnalisis_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jsgAnalisis_DesignTimeLayout_Reference_0})
        jsgAnalisis_DesignTimeLayout.LayoutString = resources.GetString("jsgAnalisis_DesignTimeLayout.LayoutString")
        Me.jsgAnalisis.DesignTimeLayout = jsgAnalisis_DesignTimeLayout
        Me.jsgAnalisis.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgAnalisis.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsgAnalisis.EntityName = "BdgEntradaAnalisis"
        Me.jsgAnalisis.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsgAnalisis.Location = New System.Drawing.Point(0, 32)
        Me.jsgAnalisis.Name = "jsgAnalisis"
        Me.jsgAnalisis.PrimaryDataFields = "IDEntrada"
        Me.jsgAnalisis.SecondaryDataFields = "IDEntrada"
        Me.jsgAnalisis.Size = New System.Drawing.Size(781, 255)
        Me.jsgAnalisis.TabIndex = 24
        Me.jsgAnalisis.Tag = "IdRec=12487:47266:5190:4753:;"
        Me.jsgAnalisis.ViewName = "frmBdgEntradaAnalisis"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.fwiIDAnalisis)
        Me.Panel2.Controls.Add(Me.lblfwiIDAnalisis)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(781, 32)
        Me.Panel2.TabIndex = 23
        '
        'fwiIDAnalisis
        '
        Me.TryDataBinding(Me.fwiIDAnalisis, New System.Windows.Forms.Binding("Text", Me, "IDAnalisis", True))
        Me.fwiIDAnalisis.DisabledBackColor = System.Drawing.Color.White
        Me.fwiIDAnalisis.Enabled = False
        Me.fwiIDAnalisis.Location = New System.Drawing.Point(72, 8)
        Me.fwiIDAnalisis.Name = "fwiIDAnalisis"
        Me.fwiIDAnalisis.ReadOnly = True
        Me.fwiIDAnalisis.Size = New System.Drawing.Size(88, 21)
        Me.fwiIDAnalisis.TabIndex = 140
        '
        'lblfwiIDAnalisis
        '
        Me.lblfwiIDAnalisis.Location = New System.Drawing.Point(8, 10)
        Me.lblfwiIDAnalisis.Name = "lblfwiIDAnalisis"
        Me.lblfwiIDAnalisis.Size = New System.Drawing.Size(50, 13)
        Me.lblfwiIDAnalisis.TabIndex = 141
        Me.lblfwiIDAnalisis.Text = "Análisis"
        '
        'TabPagepicVariedades
        '
        Me.TabPagepicVariedades.Controls.Add(Me.jsgVariedades)
        Me.TabPagepicVariedades.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicVariedades.Name = "TabPagepicVariedades"
        Me.TabPagepicVariedades.Size = New System.Drawing.Size(781, 246)
        Me.TabPagepicVariedades.TabStop = True
        Me.TabPagepicVariedades.Text = "Variedades"
        Me.TabPagepicVariedades.Visible = False
        '
        'jsgVariedades
        '
        jsgVariedades_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jsgVariedades_DesignTimeLayout_Reference_0.Instance"), Object)
        jsgVariedades_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jsgVariedades_DesignTimeLayout_Reference_0})
        jsgVariedades_DesignTimeLayout.LayoutString = resources.GetString("jsgVariedades_DesignTimeLayout.LayoutString")
        Me.jsgVariedades.DesignTimeLayout = jsgVariedades_DesignTimeLayout
        Me.jsgVariedades.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgVariedades.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsgVariedades.EntityName = "BdgEntradaVariedad"
        Me.jsgVariedades.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsgVariedades.Location = New System.Drawing.Point(0, 0)
        Me.jsgVariedades.Name = "jsgVariedades"
        Me.jsgVariedades.PrimaryDataFields = "IDEntrada"
        Me.jsgVariedades.SecondaryDataFields = "IDEntrada"
        Me.jsgVariedades.Size = New System.Drawing.Size(781, 246)
        Me.jsgVariedades.TabIndex = 25
        Me.jsgVariedades.Tag = "IdRec=12487:12488:6002:4445:12489:;"
        Me.jsgVariedades.ViewName = "frmBdgEntradaVariedad"
        '
        'TabPagepicFincas
        '
        Me.TabPagepicFincas.Controls.Add(Me.jsgFincas)
        Me.TabPagepicFincas.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicFincas.Name = "TabPagepicFincas"
        Me.TabPagepicFincas.Size = New System.Drawing.Size(781, 246)
        Me.TabPagepicFincas.TabStop = True
        Me.TabPagepicFincas.Text = "Fincas"
        Me.TabPagepicFincas.Visible = False
        '
        'jsgFincas
        '
        Me.jsgFincas.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("CFinca", "BdgFinca", "CFinca", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDFinca", "IDFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescFinca", "DescFinca"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Poligono", "Poligono"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Parcela", "Parcela"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Subparcela", "SubParcela"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Año", "Año"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Superficie", "Superficie"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDVariedad", "IdVariedad")}), "frmBdgFincaPorProveedor")})
        jsgFincas_DesignTimeLayout_Reference_0.Instance = CType(resources.GetObject("jsgFincas_DesignTimeLayout_Reference_0.Instance"), Object)
        jsgFincas_DesignTimeLayout.LayoutReferences.AddRange(New Janus.Windows.Common.Layouts.JanusLayoutReference() {jsgFincas_DesignTimeLayout_Reference_0})
        jsgFincas_DesignTimeLayout.LayoutString = resources.GetString("jsgFincas_DesignTimeLayout.LayoutString")
        Me.jsgFincas.DesignTimeLayout = jsgFincas_DesignTimeLayout
        Me.jsgFincas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgFincas.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgFincas.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsgFincas.EntityName = "BdgEntradaFinca"
        Me.jsgFincas.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsgFincas.Location = New System.Drawing.Point(0, 0)
        Me.jsgFincas.Name = "jsgFincas"
        Me.jsgFincas.PrimaryDataFields = "IDEntrada"
        Me.jsgFincas.SecondaryDataFields = "IDEntrada"
        Me.jsgFincas.Size = New System.Drawing.Size(781, 246)
        Me.jsgFincas.TabIndex = 36
        Me.jsgFincas.Tag = "IdRec=12487:12490:6002:4445:12489:;"
        Me.jsgFincas.ViewName = "frmBdgEntradaFinca"
        '
        'TabPagepicCartillista
        '
        Me.TabPagepicCartillista.Controls.Add(Me.jsgCartillista)
        Me.TabPagepicCartillista.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicCartillista.Name = "TabPagepicCartillista"
        Me.TabPagepicCartillista.Size = New System.Drawing.Size(781, 246)
        Me.TabPagepicCartillista.TabStop = True
        Me.TabPagepicCartillista.Text = "Cartillistas"
        Me.TabPagepicCartillista.Visible = False
        '
        'jsgCartillista
        '
        Me.jsgCartillista.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDCartillista", CN_CartMnto, "IDCartillista", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDProveedor", "IdProveedor"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescCartillista", "DescCartillista")}), ""), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("NCartilla", "BdgCartillistaVendimia", "NCartilla", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("IDCartillista", "IDCartillista")}))})
        jsgCartillista_DesignTimeLayout.LayoutString = resources.GetString("jsgCartillista_DesignTimeLayout.LayoutString")
        Me.jsgCartillista.DesignTimeLayout = jsgCartillista_DesignTimeLayout
        Me.jsgCartillista.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgCartillista.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsgCartillista.EntityName = "BdgEntradaCartillista"
        Me.jsgCartillista.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsgCartillista.Location = New System.Drawing.Point(0, 0)
        Me.jsgCartillista.Name = "jsgCartillista"
        Me.jsgCartillista.PrimaryDataFields = "IDEntrada"
        Me.jsgCartillista.SecondaryDataFields = "IDEntrada"
        Me.jsgCartillista.Size = New System.Drawing.Size(781, 246)
        Me.jsgCartillista.TabIndex = 23
        Me.jsgCartillista.Tag = "IdRec=12487:12498:4445:5235:12499:12497:12500:;"
        Me.jsgCartillista.ViewName = "frmBdgEntradaCartillista"
        '
        'UiTabPage4
        '
        Me.UiTabPage4.Controls.Add(Me.frameFacturacion)
        Me.UiTabPage4.Controls.Add(Me.frameCoste)
        Me.UiTabPage4.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage4.Name = "UiTabPage4"
        Me.UiTabPage4.Size = New System.Drawing.Size(781, 246)
        Me.UiTabPage4.TabStop = True
        Me.UiTabPage4.Text = "Facturación"
        '
        'frameFacturacion
        '
        Me.frameFacturacion.Controls.Add(Me.GridFacturacion)
        Me.frameFacturacion.Controls.Add(Me.Panel3)
        Me.frameFacturacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameFacturacion.Location = New System.Drawing.Point(0, 40)
        Me.frameFacturacion.Name = "frameFacturacion"
        Me.frameFacturacion.Size = New System.Drawing.Size(781, 206)
        Me.frameFacturacion.TabIndex = 133
        Me.frameFacturacion.TabStop = False
        Me.frameFacturacion.Text = "Facturación"
        '
        'GridFacturacion
        '
        Me.GridFacturacion.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDProveedor", "Proveedor", "IDProveedor", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescProveedor", "DescProveedor")}), "")})
        GridFacturacion_DesignTimeLayout.LayoutString = resources.GetString("GridFacturacion_DesignTimeLayout.LayoutString")
        Me.GridFacturacion.DesignTimeLayout = GridFacturacion_DesignTimeLayout
        Me.GridFacturacion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridFacturacion.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.GridFacturacion.EntityName = "BdgEntradaFacturacion"
        Me.GridFacturacion.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.GridFacturacion.Location = New System.Drawing.Point(3, 17)
        Me.GridFacturacion.Name = "GridFacturacion"
        Me.GridFacturacion.PrimaryDataFields = "IDEntrada"
        Me.GridFacturacion.SecondaryDataFields = "IDEntrada"
        Me.GridFacturacion.Size = New System.Drawing.Size(775, 154)
        Me.GridFacturacion.TabIndex = 24
        Me.GridFacturacion.Tag = ""
        Me.GridFacturacion.ViewName = "frmBdgEntradaFacturacion"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.chkGestionmanual)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(3, 171)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(775, 32)
        Me.Panel3.TabIndex = 25
        '
        'chkGestionmanual
        '
        Me.TryDataBinding(Me.chkGestionmanual, New System.Windows.Forms.Binding("BindableValue", Me, "GestionManualFacturacion", True))
        Me.chkGestionmanual.Location = New System.Drawing.Point(5, 3)
        Me.chkGestionmanual.Name = "chkGestionmanual"
        Me.chkGestionmanual.Size = New System.Drawing.Size(128, 23)
        Me.chkGestionmanual.TabIndex = 25
        Me.chkGestionmanual.Text = "Gestión Manual"
        '
        'frameCoste
        '
        Me.frameCoste.Controls.Add(Me.lblCosteKgUva)
        Me.frameCoste.Controls.Add(Me.ntbCosteKgUva)
        Me.frameCoste.Dock = System.Windows.Forms.DockStyle.Top
        Me.frameCoste.Location = New System.Drawing.Point(0, 0)
        Me.frameCoste.Name = "frameCoste"
        Me.frameCoste.Size = New System.Drawing.Size(781, 40)
        Me.frameCoste.TabIndex = 132
        Me.frameCoste.TabStop = False
        Me.frameCoste.Text = "Coste"
        '
        'lblCosteKgUva
        '
        Me.lblCosteKgUva.Location = New System.Drawing.Point(8, 17)
        Me.lblCosteKgUva.Name = "lblCosteKgUva"
        Me.lblCosteKgUva.Size = New System.Drawing.Size(86, 13)
        Me.lblCosteKgUva.TabIndex = 144
        Me.lblCosteKgUva.Text = "Coste por Kg."
        '
        'ntbCosteKgUva
        '
        Me.TryDataBinding(Me.ntbCosteKgUva, New System.Windows.Forms.Binding("Value", Me, "CosteKgUva", True))
        Me.ntbCosteKgUva.DisabledBackColor = System.Drawing.Color.White
        Me.ntbCosteKgUva.FormatString = "#,##0.0000"
        Me.ntbCosteKgUva.Location = New System.Drawing.Point(95, 13)
        Me.ntbCosteKgUva.Name = "ntbCosteKgUva"
        Me.ntbCosteKgUva.Size = New System.Drawing.Size(82, 21)
        Me.ntbCosteKgUva.TabIndex = 4
        '
        'TabPagepicDepositos
        '
        Me.TabPagepicDepositos.Controls.Add(Me.jsgDepositos)
        Me.TabPagepicDepositos.Location = New System.Drawing.Point(1, 21)
        Me.TabPagepicDepositos.Name = "TabPagepicDepositos"
        Me.TabPagepicDepositos.Size = New System.Drawing.Size(781, 246)
        Me.TabPagepicDepositos.TabStop = True
        Me.TabPagepicDepositos.Text = "Depósitos"
        Me.TabPagepicDepositos.Visible = False
        '
        'jsgDepositos
        '
        Me.jsgDepositos.AdvSearchColumns = New Cyrinex.Expertis.Engine.UI.AdvSearchColumns(New Cyrinex.Expertis.Engine.UI.AdvSearchColumn() {New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IdDeposito", "BdgDeposito", "IdDeposito", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Ocupacion", "Ocupacion"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("CapacidadKg", "CapacidadKg"), New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("Capacidad", "Capacidad")})), New Cyrinex.Expertis.Engine.UI.AdvSearchColumn("IDArticulo", "Articulo", "IDArticulo", New Cyrinex.Expertis.Engine.UI.ASSelectedColumns(New Cyrinex.Expertis.Engine.UI.ASSelectedColumn() {New Cyrinex.Expertis.Engine.UI.ASSelectedColumn("DescArticulo", "DescArticulo")}))})
        jsgDepositos_DesignTimeLayout.LayoutString = resources.GetString("jsgDepositos_DesignTimeLayout.LayoutString")
        Me.jsgDepositos.DesignTimeLayout = jsgDepositos_DesignTimeLayout
        Me.jsgDepositos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.jsgDepositos.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.jsgDepositos.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.NextCell
        Me.jsgDepositos.EntityName = "BdgEntradaDeposito"
        Me.jsgDepositos.Font = New System.Drawing.Font("Verdana", 8.25!)
        Me.jsgDepositos.Location = New System.Drawing.Point(0, 0)
        Me.jsgDepositos.Name = "jsgDepositos"
        Me.jsgDepositos.PrimaryDataFields = "IDEntrada"
        Me.jsgDepositos.SecondaryDataFields = "IDEntrada"
        Me.jsgDepositos.Size = New System.Drawing.Size(781, 246)
        Me.jsgDepositos.TabIndex = 34
        Me.jsgDepositos.Tag = "IdRec=12487:4625:4498:12491:;"
        Me.jsgDepositos.ViewName = "FrmBdgEntradaDeposito"
        '
        'UiTabPageAgricultura
        '
        Me.UiTabPageAgricultura.Controls.Add(Me.frameAgricultura)
        Me.UiTabPageAgricultura.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPageAgricultura.Name = "UiTabPageAgricultura"
        Me.UiTabPageAgricultura.Size = New System.Drawing.Size(781, 246)
        Me.UiTabPageAgricultura.TabStop = True
        Me.UiTabPageAgricultura.Text = "Agricultura"
        '
        'frameAgricultura
        '
        Me.frameAgricultura.Controls.Add(Me.Label3)
        Me.frameAgricultura.Controls.Add(Me.lblIDDestinoProducto)
        Me.frameAgricultura.Controls.Add(Me.cmbIDDestinoProducto)
        Me.frameAgricultura.Controls.Add(Me.lblIDCategoriaProducto)
        Me.frameAgricultura.Controls.Add(Me.cmbIDCategoriaProducto)
        Me.frameAgricultura.Controls.Add(Me.ulblDescCartillistaConsejeria)
        Me.frameAgricultura.Controls.Add(Me.lblCartillistaConsejeria)
        Me.frameAgricultura.Controls.Add(Me.AdvIDCartillistaConsejeria)
        Me.frameAgricultura.Controls.Add(Me.AdvIDCliente)
        Me.frameAgricultura.Controls.Add(Me.ulblDescCliente)
        Me.frameAgricultura.Controls.Add(Me.lblCliente)
        Me.frameAgricultura.Controls.Add(Me.chkVenta)
        Me.frameAgricultura.Dock = System.Windows.Forms.DockStyle.Fill
        Me.frameAgricultura.Location = New System.Drawing.Point(0, 0)
        Me.frameAgricultura.Name = "frameAgricultura"
        Me.frameAgricultura.Size = New System.Drawing.Size(781, 246)
        Me.frameAgricultura.TabIndex = 1
        Me.frameAgricultura.TabStop = False
        Me.frameAgricultura.Text = "Consejería Agricultura"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(128, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(343, 13)
        Me.Label3.TabIndex = 164
        Me.Label3.Tag = ""
        Me.Label3.Text = "* Sólo si es diferente del Cartillista del Consejo Regulador."
        '
        'lblIDDestinoProducto
        '
        Me.lblIDDestinoProducto.Location = New System.Drawing.Point(128, 109)
        Me.lblIDDestinoProducto.Name = "lblIDDestinoProducto"
        Me.lblIDDestinoProducto.Size = New System.Drawing.Size(50, 13)
        Me.lblIDDestinoProducto.TabIndex = 163
        Me.lblIDDestinoProducto.Text = "Destino"
        '
        'cmbIDDestinoProducto
        '
        Me.cmbIDDestinoProducto.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbIDDestinoProducto, New System.Windows.Forms.Binding("Value", Me, "IDDestinoProducto", True))
        cmbIDDestinoProducto_DesignTimeLayout.LayoutString = resources.GetString("cmbIDDestinoProducto_DesignTimeLayout.LayoutString")
        Me.cmbIDDestinoProducto.DesignTimeLayout = cmbIDDestinoProducto_DesignTimeLayout
        Me.cmbIDDestinoProducto.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDDestinoProducto.DisplayMember = "DescDestinoProducto"
        Me.cmbIDDestinoProducto.EntityName = "BdgDestinoProducto"
        Me.cmbIDDestinoProducto.Location = New System.Drawing.Point(200, 104)
        Me.cmbIDDestinoProducto.Name = "cmbIDDestinoProducto"
        Me.cmbIDDestinoProducto.PrimaryDataFields = "IDDestinoProducto"
        Me.cmbIDDestinoProducto.SecondaryDataFields = "IDDestinoProducto"
        Me.cmbIDDestinoProducto.SelectedIndex = -1
        Me.cmbIDDestinoProducto.SelectedItem = Nothing
        Me.cmbIDDestinoProducto.Size = New System.Drawing.Size(525, 21)
        Me.cmbIDDestinoProducto.TabIndex = 162
        Me.cmbIDDestinoProducto.ValueMember = "IDDestinoProducto"
        '
        'lblIDCategoriaProducto
        '
        Me.lblIDCategoriaProducto.Location = New System.Drawing.Point(128, 82)
        Me.lblIDCategoriaProducto.Name = "lblIDCategoriaProducto"
        Me.lblIDCategoriaProducto.Size = New System.Drawing.Size(63, 13)
        Me.lblIDCategoriaProducto.TabIndex = 161
        Me.lblIDCategoriaProducto.Text = "Categoría"
        '
        'cmbIDCategoriaProducto
        '
        Me.cmbIDCategoriaProducto.ComboStyle = Janus.Windows.GridEX.ComboStyle.DropDownList
        Me.TryDataBinding(Me.cmbIDCategoriaProducto, New System.Windows.Forms.Binding("Value", Me, "IDCategoriaProducto", True))
        cmbIDCategoriaProducto_DesignTimeLayout.LayoutString = resources.GetString("cmbIDCategoriaProducto_DesignTimeLayout.LayoutString")
        Me.cmbIDCategoriaProducto.DesignTimeLayout = cmbIDCategoriaProducto_DesignTimeLayout
        Me.cmbIDCategoriaProducto.DisabledBackColor = System.Drawing.Color.White
        Me.cmbIDCategoriaProducto.DisplayMember = "DescCategoriaProducto"
        Me.cmbIDCategoriaProducto.EntityName = "BdgCategoriaProducto"
        Me.cmbIDCategoriaProducto.Location = New System.Drawing.Point(200, 77)
        Me.cmbIDCategoriaProducto.Name = "cmbIDCategoriaProducto"
        Me.cmbIDCategoriaProducto.PrimaryDataFields = "IDCategoriaProducto"
        Me.cmbIDCategoriaProducto.SecondaryDataFields = "IDCategoriaProducto"
        Me.cmbIDCategoriaProducto.SelectedIndex = -1
        Me.cmbIDCategoriaProducto.SelectedItem = Nothing
        Me.cmbIDCategoriaProducto.Size = New System.Drawing.Size(525, 21)
        Me.cmbIDCategoriaProducto.TabIndex = 160
        Me.cmbIDCategoriaProducto.ValueMember = "IDCategoriaProducto"
        '
        'ulblDescCartillistaConsejeria
        '
        Me.TryDataBinding(Me.ulblDescCartillistaConsejeria, New System.Windows.Forms.Binding("Text", Me.AdvIDCartillistaConsejeria, "DescCartillista", True))
        Me.ulblDescCartillistaConsejeria.Location = New System.Drawing.Point(309, 49)
        Me.ulblDescCartillistaConsejeria.Name = "ulblDescCartillistaConsejeria"
        Me.ulblDescCartillistaConsejeria.Size = New System.Drawing.Size(416, 21)
        Me.ulblDescCartillistaConsejeria.TabIndex = 159
        Me.ulblDescCartillistaConsejeria.UseMnemonic = False
        '
        'lblCartillistaConsejeria
        '
        Me.lblCartillistaConsejeria.Location = New System.Drawing.Point(128, 53)
        Me.lblCartillistaConsejeria.Name = "lblCartillistaConsejeria"
        Me.lblCartillistaConsejeria.Size = New System.Drawing.Size(72, 13)
        Me.lblCartillistaConsejeria.TabIndex = 158
        Me.lblCartillistaConsejeria.Tag = ""
        Me.lblCartillistaConsejeria.Text = "Cartillista *"
        '
        'AdvIDCartillistaConsejeria
        '
        Me.TryDataBinding(Me.AdvIDCartillistaConsejeria, New System.Windows.Forms.Binding("Text", Me, "IDCartillistaConsejeria", True))
        Me.AdvIDCartillistaConsejeria.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCartillistaConsejeria.EntityName = CN_CartMnto
        Me.AdvIDCartillistaConsejeria.Location = New System.Drawing.Point(200, 48)
        Me.AdvIDCartillistaConsejeria.Name = "AdvIDCartillistaConsejeria"
        Me.AdvIDCartillistaConsejeria.PrimaryDataFields = "IDCartillistaConsejeria"
        Me.AdvIDCartillistaConsejeria.SecondaryDataFields = "IDCartillista"
        Me.AdvIDCartillistaConsejeria.Size = New System.Drawing.Size(103, 23)
        Me.AdvIDCartillistaConsejeria.TabIndex = 157
        '
        'AdvIDCliente
        '
        Me.TryDataBinding(Me.AdvIDCliente, New System.Windows.Forms.Binding("Text", Me, "IDCliente", True))
        Me.AdvIDCliente.DisabledBackColor = System.Drawing.Color.White
        Me.AdvIDCliente.EntityName = "Cliente"
        Me.AdvIDCliente.Location = New System.Drawing.Point(200, 21)
        Me.AdvIDCliente.Name = "AdvIDCliente"
        Me.AdvIDCliente.PrimaryDataFields = "IDCliente"
        Me.AdvIDCliente.SecondaryDataFields = "IDCliente"
        Me.AdvIDCliente.Size = New System.Drawing.Size(103, 23)
        Me.AdvIDCliente.TabIndex = 154
        '
        'ulblDescCliente
        '
        Me.TryDataBinding(Me.ulblDescCliente, New System.Windows.Forms.Binding("Text", Me.AdvIDCliente, "DescCliente", True))
        Me.ulblDescCliente.Location = New System.Drawing.Point(309, 22)
        Me.ulblDescCliente.Name = "ulblDescCliente"
        Me.ulblDescCliente.Size = New System.Drawing.Size(416, 21)
        Me.ulblDescCliente.TabIndex = 156
        Me.ulblDescCliente.UseMnemonic = False
        '
        'lblCliente
        '
        Me.lblCliente.Location = New System.Drawing.Point(128, 26)
        Me.lblCliente.Name = "lblCliente"
        Me.lblCliente.Size = New System.Drawing.Size(47, 13)
        Me.lblCliente.TabIndex = 155
        Me.lblCliente.Tag = ""
        Me.lblCliente.Text = "Cliente"
        '
        'chkVenta
        '
        Me.TryDataBinding(Me.chkVenta, New System.Windows.Forms.Binding("Checked", Me, "Venta", True))
        Me.chkVenta.Location = New System.Drawing.Point(13, 21)
        Me.chkVenta.Name = "chkVenta"
        Me.chkVenta.Size = New System.Drawing.Size(94, 23)
        Me.chkVenta.TabIndex = 153
        Me.chkVenta.TabStop = False
        Me.chkVenta.Text = "Venta"
        '
        'UiTabPage2
        '
        Me.UiTabPage2.Controls.Add(Me.fwiTexto)
        Me.UiTabPage2.Location = New System.Drawing.Point(1, 21)
        Me.UiTabPage2.Name = "UiTabPage2"
        Me.UiTabPage2.Size = New System.Drawing.Size(781, 287)
        Me.UiTabPage2.TabStop = True
        Me.UiTabPage2.Text = "Observaciones"
        '
        'fwiTexto
        '
        Me.TryDataBinding(Me.fwiTexto, New System.Windows.Forms.Binding("Text", Me, "Texto", True))
        Me.fwiTexto.DisabledBackColor = System.Drawing.Color.White
        Me.fwiTexto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.fwiTexto.Location = New System.Drawing.Point(0, 0)
        Me.fwiTexto.Multiline = True
        Me.fwiTexto.Name = "fwiTexto"
        Me.fwiTexto.Size = New System.Drawing.Size(781, 287)
        Me.fwiTexto.TabIndex = 46
        '
        'TimeCheck
        '
        Me.TimeCheck.Interval = 5000
        '
        'ImgStatusConnection
        '
        Me.ImgStatusConnection.ImageStream = CType(resources.GetObject("ImgStatusConnection.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgStatusConnection.TransparentColor = System.Drawing.Color.Transparent
        Me.ImgStatusConnection.Images.SetKeyName(0, "trafficlight_green.ico")
        Me.ImgStatusConnection.Images.SetKeyName(1, "trafficlight_red.ico")
        Me.ImgStatusConnection.Images.SetKeyName(2, "trafficlight_off.ico")
        '
        'BdgEntrada
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 14)
        Me.ClientSize = New System.Drawing.Size(791, 657)
        Me.CreateTransaction = True
        Me.EntityName = "BdgEntrada"
        Me.FindTextField = "NEntrada"
        Me.LastUsedDescFields = "NEntrada"
        Me.Name = "BdgEntrada"
        Me.NavigationFields = "Vendimia;NEntrada"
        Me.Text = "Entradas de uva"
        Me.ViewName = "frmBdgEntrada"
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        CType(Me.FwiIDVariedad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelCabecera.ResumeLayout(False)
        Me.framePesaje.ResumeLayout(False)
        Me.framePesaje.PerformLayout()
        CType(Me.cmbTipoRecogida, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.frameTransporte.ResumeLayout(False)
        Me.frameTransporte.PerformLayout()
        Me.frameDatosFinca.ResumeLayout(False)
        Me.frameDatosFinca.PerformLayout()
        Me.frameDatosProveedor.ResumeLayout(False)
        Me.frameDatosProveedor.PerformLayout()
        Me.frameNEntrada.ResumeLayout(False)
        Me.frameNEntrada.PerformLayout()
        CType(Me.PicStatusConnection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FwiEnvase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIdBodega, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tspEntrada, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tspEntrada.ResumeLayout(False)
        Me.UiTabPage3.ResumeLayout(False)
        Me.frameCuadrilla.ResumeLayout(False)
        Me.frameCuadrilla.PerformLayout()
        Me.frameDetalleTransporte.ResumeLayout(False)
        Me.frameDetalleTransporte.PerformLayout()
        Me.frameAlbaranEnOrigen.ResumeLayout(False)
        Me.frameAlbaranEnOrigen.PerformLayout()
        Me.frameCajaPalet.ResumeLayout(False)
        Me.frameCajaPalet.PerformLayout()
        Me.TabPagepicAnalisis.ResumeLayout(False)
        CType(Me.jsgAnalisis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.TabPagepicVariedades.ResumeLayout(False)
        CType(Me.jsgVariedades, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicFincas.ResumeLayout(False)
        CType(Me.jsgFincas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPagepicCartillista.ResumeLayout(False)
        CType(Me.jsgCartillista, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage4.ResumeLayout(False)
        Me.frameFacturacion.ResumeLayout(False)
        CType(Me.GridFacturacion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.frameCoste.ResumeLayout(False)
        Me.frameCoste.PerformLayout()
        Me.TabPagepicDepositos.ResumeLayout(False)
        CType(Me.jsgDepositos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPageAgricultura.ResumeLayout(False)
        Me.frameAgricultura.ResumeLayout(False)
        Me.frameAgricultura.PerformLayout()
        CType(Me.cmbIDDestinoProducto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbIDCategoriaProducto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.UiTabPage2.ResumeLayout(False)
        Me.UiTabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
