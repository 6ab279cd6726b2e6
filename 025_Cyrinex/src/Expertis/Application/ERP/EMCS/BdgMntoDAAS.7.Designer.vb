Namespace Expertis.Application.ERP.EMCS

Partial Public Class BdgMntoDAAS
	Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.pnlLin = New Cyrinex.Expertis.Engine.UI.Panel
        Me.TabsDAAs = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTbInterno = New Janus.Windows.UI.Tab.UITabPage
        Me.Tab1 = New Cyrinex.Expertis.Engine.UI.Tab
        Me.TabPageExpedicion = New Janus.Windows.UI.Tab.UITabPage
        Me.fraTipoPresentacionInterno = New Cyrinex.Expertis.Engine.UI.Frame
        Me.CheckBox2 = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.fraImportacionInterno = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtNDUAInt9 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt9 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNDUAInt8 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt8 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNDUAInt7 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNDUAInt6 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNDUAInt5 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNDUAInt4 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNDUAInt3 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNDUAInt2 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtNDUAInt1 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblNDUAInt1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.fraDatosExpedicionInterno = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtRefLocalRc = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cmbTipoDocumento = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cmbCodigoAduanaDespachoInterno = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtGarantia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAutoridadFiscal = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label22 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FechaDespachoInterno = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaDocInterno = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label3 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumDocumentoInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label5 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiHoraInterno = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label15 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label21 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoOrigenInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoOrigen = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblRegimenFiscal = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbRegimenFiscal = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtRefLocal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblRefLocal = New Cyrinex.Expertis.Engine.UI.Label
        Me.fraOperadorExpedidorInterno = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtCIFExpedidor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label45 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvSYNOLORExpedidorInterno = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtExpedidorInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label43 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label44 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPageDatosDestino = New Janus.Windows.UI.Tab.UITabPage
        Me.fraDatosOrgani = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtISOPaisOrganismoExento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblTipoOrganismo = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbTipoOrganismo = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label29 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDPaisOrganismoExento = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.fraDatosExporatcion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtISOPaisDestinatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label4 = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDPaisDestinatario = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblAduanaExportacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbCodigoAduana = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fraOperadorDestinatario = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Label16 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPoblacionDestinatarioInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label1 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label17 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodPostalDestinatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label18 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbTipoDestino = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblDestinatarioNIF = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDestinatarioNIF = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label20 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDestinatarioSynolor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNombreDestinatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label19 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccionDestinatarioInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPageTransporte = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmInternoTransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel2 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridDetallesTransporteInterno = New Cyrinex.Expertis.Engine.UI.Grid
        Me.fraDetalleTransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.fraOrganizadorTransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtISOPaisTransportista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtDireccionTransportistaInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label38 = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label39 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtTransportistaInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtPoblacionTransportistaInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtNIFTransportistaInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label40 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblPaisTransportista = New Cyrinex.Expertis.Engine.UI.Label
        Me.AdvIDPaisTransportista = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.lblCodigoPostalInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.Label32 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCodigoPostalTransportistaInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fraTransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.btnDescModoTransporteInterno = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblDescModoTransporteInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescModoTransporteInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbxModoTransporteInterno = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label23 = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblOrganizacionTransporteInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbOrganizadorTransporte = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDuracionTransporteInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDuracionTransporteInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TabPageDocumentos = New Janus.Windows.UI.Tab.UITabPage
        Me.fraAutoridadAgroalimentaria = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbCesionInformacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCesionInformacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbAutCompDestino = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblAutCompDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblAutCompExpedicion = New Cyrinex.Expertis.Engine.UI.Label
        Me.CmbAutCompExpedicion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.fraDocumentoCertificado = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridDocsCertificados = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageCancelacion = New Janus.Windows.UI.Tab.UITabPage
        Me.frmInternoCancelacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Button2 = New Cyrinex.Expertis.Engine.UI.Button
        Me.cmbCodigoCancelacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label24 = New Cyrinex.Expertis.Engine.UI.Label
        Me.TextBox25 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label27 = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiTab1 = New Janus.Windows.UI.Tab.UITab
        Me.UiTbCEE = New Janus.Windows.UI.Tab.UITabPage
        Me.TabCEE = New Cyrinex.Expertis.Engine.UI.Tab
        Me.UiTbDatosExpedicion = New Janus.Windows.UI.Tab.UITabPage
        Me.Frame3 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.ChkAutCesionInfAgri = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmCEEPresentacionDiferida = New Cyrinex.Expertis.Engine.UI.Frame
        Me.chkIndicadorPresentacionDiferida = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.FrmCEEAduanaImportacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbCodigoAduanaDespachoIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblAduanaDespacho = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCEEDua = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtDUA09 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA09 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDUA08 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA08 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDUA07 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA07 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDUA06 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA06 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDUA05 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA05 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDUA04 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA04 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDUA03 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA03 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDUA02 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA02 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDUA01 = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblDUA01 = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCEEDatosExpedicion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtCEENDAARc = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FechaDespacho = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.clbFechaDoc = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.Label41 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumDocumento = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNumDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoExpedidorDocumentoExterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.FwiHora = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.cbxTipoExpedidorDocumentoIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblHora = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblFechaDesp = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCEENDAA = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCEENDAA = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCEEOficinaExpedicion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cmbCodigoAduanaImport = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCodigoAduanaImportacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FrmCEELugarExpedicion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtPoblacionLugarDespacho = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacionLugarDespacho = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCPLugarDespacho = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCPLugarDespacho = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccionLugarDespacho = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDIreccionLugarDespacho = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtLugarDespacho = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblLugarDespacho = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSYNOLORLugarDespacho = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSYNOLORLugarDespacho = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmCEEExpedidor = New Cyrinex.Expertis.Engine.UI.Frame
        Me.advSYNOLORExpedidor = New Cyrinex.Expertis.Engine.UI.AdvSearch
        Me.txtPoblacionExpedidor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacionExpedidor = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCPExpedidor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCPExpedidor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccionExpedidor = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccionExpedidor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtExpedidor = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblExpedidor = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSYNOLORExpedidor = New Cyrinex.Expertis.Engine.UI.Label
        Me.UiTbDatosDestino = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCEEAduanaExportacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblCodigoAduanaExportacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxCodigoAduanaIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.FrmCEELugarEntrega = New Cyrinex.Expertis.Engine.UI.Frame
        Me.TxtPoblacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPoblacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblCodigoPostal = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCodigoPostal = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDireccionLugarEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDDireccion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblRazonSocial = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtRazonSocial = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblSYNOLORLugarEntrega = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtIDCAE = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmCEEComplementarioDestinatario = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblEstadoMiembro = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtEstadoMiembro = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNumeroCertificado = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumeroCertificado = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmCEEDestinatario = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxTipoDestino = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblCodigoTipoDestino = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtPoblacionDestinatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblPoblacionDestinatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtCodigoPostalDestinatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblCodigoPostalDestinatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblDireccionDestinatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.TxtDireccionDestinatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.TxtDestinatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.LblDestDestinatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblSYNOLORDestinatario = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSYNOLORDestinatario = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.UiTbGarantia = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCEEOperadorGarante = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtNumeroGarante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNumGarante = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtPoblacionGarante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacionGarante = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCPGarante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCPGarante = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccionGarante = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccionGarante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtGarante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblGarante = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblSYNOLORGarante = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtSYNOLORGarante = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmCEEGarantiaCirculacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblTipoGarante = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoGaranteIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.UiTbTransporte = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCEEDetallesTransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.Panel1 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.GridDetallesTransporte = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FrmCEEPrimerTransportista = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtPoblacionTransportista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacionTransportista = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCPTransportista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCPTransportista = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccionTransportista = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccionTransportista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtTransportista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblTransportista = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNIFTransportista = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNIFTransportista = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmCEEOrganizadorTransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtPoblacionResponsableTransporte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblPoblacionResponsableTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtCPResponsableTransporte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblCodPostalResponsableTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDireccionResponsableTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDireccionResponsableTransporte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtResponsableTransporte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblResponsableTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblNIFResponsableTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNIFResponsableTransporte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmCEETransporte = New Cyrinex.Expertis.Engine.UI.Frame
        Me.cbxModoTransporteIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.Label2 = New Cyrinex.Expertis.Engine.UI.Label
        Me.btnDescModoTransporte = New Cyrinex.Expertis.Engine.UI.Button
        Me.LblDuracionTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.LblOrganizacionTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblDescModoTransporte = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDuracionTransporteIntra = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.cbxOrganizacionTransporteIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.txtDescModoTransporte = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.UiTbDocumentos = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCEEDocumentoCertificado = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridDetallesDocumentos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTbCancelacion = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCEECancelacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.btnDescMotivoCancelacion = New Cyrinex.Expertis.Engine.UI.Button
        Me.lblCodigoCancelacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbCodigoCancelacionIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblDescMotivoCancelacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtDescMotivoCancelacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.UiTbPerdidasExcesos = New Janus.Windows.UI.Tab.UITabPage
        Me.FrmCEEPerdidasExcesos = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblFechaAnalisisPerExc = New Cyrinex.Expertis.Engine.UI.Label
        Me.FechaAnalisisPerExc = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblNumeroSecuenciaPerExc = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtNumeroSecuenciaPerExc = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.FrmCEECabecera = New Cyrinex.Expertis.Engine.UI.Frame
        Me.LblLenguaDatos = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxLenguaDatosIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.LblTipoInformacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoInformacionIntra = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.UiTabDaaLineas = New Janus.Windows.UI.Tab.UITabPage
        Me.GrdDaaLineas = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter1 = New System.Windows.Forms.Splitter
        Me.Splitter4 = New System.Windows.Forms.Splitter
        Me.Panel3 = New Cyrinex.Expertis.Engine.UI.Panel
        Me.pnlInterno = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Splitter3 = New System.Windows.Forms.Splitter
        Me.Frame4 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridLineaOperacionInter = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Frame1 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridLineaPaqueteInterno = New Cyrinex.Expertis.Engine.UI.Grid
        Me.Splitter2 = New System.Windows.Forms.Splitter
        Me.Frame2 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridLineaPaqueteExterno = New Cyrinex.Expertis.Engine.UI.Grid
        Me.pnlCEE = New Cyrinex.Expertis.Engine.UI.Panel
        Me.Frame6 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridLineaOperacionIntra = New Cyrinex.Expertis.Engine.UI.Grid
        Me.splLineas = New System.Windows.Forms.Splitter
        Me.Frame5 = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridLineaPaqueteIntra = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UITbControlCEE = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitContainerEMCSControl = New System.Windows.Forms.SplitContainer
        Me.FraBandejaSalida = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GrdControlCEE = New Cyrinex.Expertis.Engine.UI.Grid
        Me.FraBandejaEntrada = New Cyrinex.Expertis.Engine.UI.Frame
        Me.GridBandejaEntrada = New Cyrinex.Expertis.Engine.UI.Grid
        Me.TabPageSeguimientoAEAT = New Janus.Windows.UI.Tab.UITabPage
        Me.FraRecepcionesAEAT = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtAEATEnvInterEnvArcSecuenciaRc = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterCambioDestMsgIDRc = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterCambioDestUltFichRc = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterCambioDestFechaValidaRc = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label7 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATRecepcionPerdExcCSV = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATRecepcionPerdExc = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATRecepcionPerdExcFechaValida = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATRecepcionPerdExcUltFich = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATRecepcionMsgIDPerdidasExcesos = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATRecepcionCancelCSV = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATRecepcionCancelacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAEATRecepcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATRecepcionCancelFechaValida = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATRecepcionCSV = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATRecepcionCSV = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATRecepcionCancelUltFich = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATRecepcionMsgIDCancelacion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATRecepcionUltFich = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATRecepcionUltFich = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATRecepcionMsgId = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATRecepcionMsgIDRecepcion = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATRecepcionFechaValida = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATRecepcionFechaValida = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATRecepcionARC = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATRecepcionARC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.fraEnviosAEAT = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtAEATEnvInterCambioDestMsgID = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterCambioDestUltFich = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterCambioDestFechaValida = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterEnvArcSecuencia = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.Label6 = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATEnvInterCancelCSV = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterPerdExcCSV = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATEnvInterPerdExc = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATEnvInterPerdExcFechaValida = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterPerdExcUltFich = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterPerdExcMsgID = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterCambioDestCSV = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATEnvInterCancelacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblAEATEnvInterEnvio = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATEnvInterCancelFechaValida = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATEnvInterCSV = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATEnvInterEnvCSV = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterCancelUltFich = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.txtAEATEnvInterCancelMsgID = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATEnvInterUltFich = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATEnvInterEnvUltFich = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATEnvInterMsgId = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATEnvInterEnvMsgID = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATEnvInterFechaValida = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATEnvInterEnvFechaValida = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblAEATEnvInterARC = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtAEATEnvInterEnvARC = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.UiTabDaaAlbaranes = New Janus.Windows.UI.Tab.UITabPage
        Me.SplitSeguimiento = New System.Windows.Forms.SplitContainer
        Me.GrdDAAAlbaranes = New Cyrinex.Expertis.Engine.UI.Grid
        Me.GrdDAAPedidos = New Cyrinex.Expertis.Engine.UI.Grid
        Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.FraRecepcion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraInfoComplRecepcion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtInfoComplementariaRecep = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlInfoRecepcion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.cmbResultadoRecepcion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblResultadoRecepcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.clbFechaRecepcion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaRecepcion = New Cyrinex.Expertis.Engine.UI.Label
        Me.FraCancelacion = New Cyrinex.Expertis.Engine.UI.Frame
        Me.FraInforComplementariaCancel = New Cyrinex.Expertis.Engine.UI.Frame
        Me.txtInfoComplementariaCancel = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.pnlCancelacion = New Cyrinex.Expertis.Engine.UI.Panel
        Me.clbFechaCancelacion = New Cyrinex.Expertis.Engine.UI.CalendarBox
        Me.lblFechaCancelacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.cmbResultadoCancelacion = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblResultadoCancelacion = New Cyrinex.Expertis.Engine.UI.Label
        Me.frmComun = New Cyrinex.Expertis.Engine.UI.Frame
        Me.lblRecepcion = New System.Windows.Forms.Label
        Me.lblCancelado = New System.Windows.Forms.Label
        Me.cmbResultadoRecepcionCab = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblResultadoRecepcionCab = New Cyrinex.Expertis.Engine.UI.Label
        Me.cbxTipoEnvioDAA = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.cbxTipoDAA = New Cyrinex.Expertis.Engine.UI.ComboBox
        Me.lblARCInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.txtARCInterno = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.chkTestEMCSInterno = New Cyrinex.Expertis.Engine.UI.CheckBox
        Me.txtNDAA = New Cyrinex.Expertis.Engine.UI.TextBox
        Me.lblNDAAInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoDAAInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.lblTipoEnvioInterno = New Cyrinex.Expertis.Engine.UI.Label
        Me.TabPage1 = New Janus.Windows.UI.Tab.UITabPage
        Me.TabPage2 = New Janus.Windows.UI.Tab.UITabPage
        Me.LblTipoExpedidorDocumento = New Cyrinex.Expertis.Engine.UI.Label
        Me.pnlModoPruebas = New Cyrinex.Expertis.Engine.UI.Panel
        Me.lblModoPruebas = New Cyrinex.Expertis.Engine.UI.Label
        CType(Me.ToolBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MenuBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiCommandManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.pnlLin.SuspendLayout()
        CType(Me.TabsDAAs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabsDAAs.SuspendLayout()
        Me.UiTbInterno.SuspendLayout()
        CType(Me.Tab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab1.SuspendLayout()
        Me.TabPageExpedicion.SuspendLayout()
        Me.fraTipoPresentacionInterno.SuspendLayout()
        Me.fraImportacionInterno.SuspendLayout()
        Me.fraDatosExpedicionInterno.SuspendLayout()
        CType(Me.cmbTipoDocumento, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbCodigoAduanaDespachoInterno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbTipoOrigen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbRegimenFiscal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOperadorExpedidorInterno.SuspendLayout()
        Me.TabPageDatosDestino.SuspendLayout()
        Me.fraDatosOrgani.SuspendLayout()
        CType(Me.CmbTipoOrganismo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDatosExporatcion.SuspendLayout()
        CType(Me.cmbCodigoAduana, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOperadorDestinatario.SuspendLayout()
        CType(Me.cmbTipoDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageTransporte.SuspendLayout()
        Me.FrmInternoTransporte.SuspendLayout()
        Me.Panel2.suspendlayout()
        CType(Me.GridDetallesTransporteInterno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraOrganizadorTransporte.SuspendLayout()
        Me.fraTransporte.SuspendLayout()
        CType(Me.cbxModoTransporteInterno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbOrganizadorTransporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageDocumentos.SuspendLayout()
        Me.fraAutoridadAgroalimentaria.SuspendLayout()
        CType(Me.cmbCesionInformacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbAutCompDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbAutCompExpedicion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraDocumentoCertificado.SuspendLayout()
        CType(Me.GridDocsCertificados, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageCancelacion.SuspendLayout()
        Me.frmInternoCancelacion.SuspendLayout()
        CType(Me.cmbCodigoCancelacion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UiTab1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTbCEE.SuspendLayout()
        CType(Me.TabCEE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabCEE.SuspendLayout()
        Me.UiTbDatosExpedicion.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.FrmCEEPresentacionDiferida.SuspendLayout()
        Me.FrmCEEAduanaImportacion.SuspendLayout()
        CType(Me.cmbCodigoAduanaDespachoIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCEEDua.SuspendLayout()
        Me.FrmCEEDatosExpedicion.SuspendLayout()
        CType(Me.cbxTipoExpedidorDocumentoIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCEEOficinaExpedicion.SuspendLayout()
        CType(Me.cmbCodigoAduanaImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCEELugarExpedicion.SuspendLayout()
        Me.FrmCEEExpedidor.SuspendLayout()
        Me.UiTbDatosDestino.SuspendLayout()
        Me.FrmCEEAduanaExportacion.SuspendLayout()
        CType(Me.cbxCodigoAduanaIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCEELugarEntrega.SuspendLayout()
        Me.FrmCEEComplementarioDestinatario.SuspendLayout()
        Me.FrmCEEDestinatario.SuspendLayout()
        CType(Me.cbxTipoDestino, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTbGarantia.SuspendLayout()
        Me.FrmCEEOperadorGarante.SuspendLayout()
        Me.FrmCEEGarantiaCirculacion.SuspendLayout()
        CType(Me.cbxTipoGaranteIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTbTransporte.SuspendLayout()
        Me.FrmCEEDetallesTransporte.SuspendLayout()
        Me.Panel1.suspendlayout()
        CType(Me.GridDetallesTransporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FrmCEEPrimerTransportista.SuspendLayout()
        Me.FrmCEEOrganizadorTransporte.SuspendLayout()
        Me.FrmCEETransporte.SuspendLayout()
        CType(Me.cbxModoTransporteIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxOrganizacionTransporteIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTbDocumentos.SuspendLayout()
        Me.FrmCEEDocumentoCertificado.SuspendLayout()
        CType(Me.GridDetallesDocumentos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTbCancelacion.SuspendLayout()
        Me.FrmCEECancelacion.SuspendLayout()
        CType(Me.cmbCodigoCancelacionIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTbPerdidasExcesos.SuspendLayout()
        Me.FrmCEEPerdidasExcesos.SuspendLayout()
        Me.FrmCEECabecera.SuspendLayout()
        CType(Me.cbxLenguaDatosIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoInformacionIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabDaaLineas.SuspendLayout()
        CType(Me.GrdDaaLineas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.suspendlayout()
        Me.pnlInterno.suspendlayout()
        Me.Frame4.SuspendLayout()
        CType(Me.GridLineaOperacionInter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame1.SuspendLayout()
        CType(Me.GridLineaPaqueteInterno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame2.SuspendLayout()
        CType(Me.GridLineaPaqueteExterno, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCEE.suspendlayout()
        Me.Frame6.SuspendLayout()
        CType(Me.GridLineaOperacionIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Frame5.SuspendLayout()
        CType(Me.GridLineaPaqueteIntra, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UITbControlCEE.SuspendLayout()
        Me.SplitContainerEMCSControl.Panel1.SuspendLayout()
        Me.SplitContainerEMCSControl.Panel2.SuspendLayout()
        Me.SplitContainerEMCSControl.SuspendLayout()
        Me.FraBandejaSalida.SuspendLayout()
        CType(Me.GrdControlCEE, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraBandejaEntrada.SuspendLayout()
        CType(Me.GridBandejaEntrada, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageSeguimientoAEAT.SuspendLayout()
        Me.FraRecepcionesAEAT.SuspendLayout()
        Me.fraEnviosAEAT.SuspendLayout()
        Me.UiTabDaaAlbaranes.SuspendLayout()
        Me.SplitSeguimiento.Panel1.SuspendLayout()
        Me.SplitSeguimiento.Panel2.SuspendLayout()
        Me.SplitSeguimiento.SuspendLayout()
        CType(Me.GrdDAAAlbaranes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrdDAAPedidos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.UiTabPage1.SuspendLayout()
        Me.FraRecepcion.SuspendLayout()
        Me.FraInfoComplRecepcion.SuspendLayout()
        Me.pnlInfoRecepcion.suspendlayout()
        CType(Me.cmbResultadoRecepcion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FraCancelacion.SuspendLayout()
        Me.FraInforComplementariaCancel.SuspendLayout()
        Me.pnlCancelacion.suspendlayout()
        CType(Me.cmbResultadoCancelacion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmComun.SuspendLayout()
        CType(Me.cmbResultadoRecepcionCab, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoEnvioDAA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbxTipoDAA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlModoPruebas.suspendlayout()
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
        Me.MainPanel.Controls.Add(Me.pnlLin)
        Me.MainPanel.Controls.Add(Me.frmComun)
        Me.MainPanel.Controls.Add(Me.pnlModoPruebas)
        Me.MainPanel.Size = New System.Drawing.Size(760, 576)
        '
        'pnlLin
        '
        Me.pnlLin.Controls.Add(Me.TabsDAAs)
        Me.pnlLin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLin.Location = New System.Drawing.Point(0, 93)
        Me.pnlLin.Name = "pnlLin"
        Me.pnlLin.Size = New System.Drawing.Size(760, 483)
        Me.pnlLin.TabIndex = 1
        '
        'TabsDAAs
        '
        Me.TabsDAAs.BackColor = System.Drawing.Color.White
        Me.TabsDAAs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabsDAAs.Location = New System.Drawing.Point(0, 0)
        Me.TabsDAAs.Name = "TabsDAAs"
        Me.TabsDAAs.Size = New System.Drawing.Size(760, 483)
        Me.TabsDAAs.TabIndex = 0
        Me.TabsDAAs.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTbInterno, Me.UiTbCEE, Me.UiTabDaaLineas, Me.UITbControlCEE, Me.TabPageSeguimientoAEAT, Me.UiTabDaaAlbaranes, Me.UiTabPage1})
        Me.TabsDAAs.UseThemes = True
        '
        'UiTbInterno
        '
        Me.UiTbInterno.Controls.Add(Me.Tab1)
        Me.UiTbInterno.Controls.Add(Me.UiTab1)
        Me.UiTbInterno.Key = "tbInterno"
        Me.UiTbInterno.Location = New System.Drawing.Point(1, 21)
        Me.UiTbInterno.Name = "UiTbInterno"
        Me.UiTbInterno.Size = New System.Drawing.Size(758, 461)
        Me.UiTbInterno.TabStop = True
        Me.UiTbInterno.Text = "Interno"
        '
        'Tab1
        '
        Me.Tab1.BackColor = System.Drawing.Color.FromArgb(CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.Tab1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tab1.Location = New System.Drawing.Point(0, 0)
        Me.Tab1.Name = "Tab1"
        Me.Tab1.Size = New System.Drawing.Size(758, 461)
        Me.Tab1.TabIndex = 16
        Me.Tab1.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.TabPageExpedicion, Me.TabPageDatosDestino, Me.TabPageTransporte, Me.TabPageDocumentos, Me.TabPageCancelacion})
        Me.Tab1.UseThemes = True
        '
        'TabPageExpedicion
        '
        Me.TabPageExpedicion.Controls.Add(Me.fraTipoPresentacionInterno)
        Me.TabPageExpedicion.Controls.Add(Me.fraImportacionInterno)
        Me.TabPageExpedicion.Controls.Add(Me.fraDatosExpedicionInterno)
        Me.TabPageExpedicion.Controls.Add(Me.fraOperadorExpedidorInterno)
        Me.TabPageExpedicion.Key = "tbDatosExpedicion"
        Me.TabPageExpedicion.Location = New System.Drawing.Point(1, 21)
        Me.TabPageExpedicion.Name = "TabPageExpedicion"
        Me.TabPageExpedicion.Size = New System.Drawing.Size(756, 439)
        Me.TabPageExpedicion.TabStop = True
        Me.TabPageExpedicion.Tag = ""
        Me.TabPageExpedicion.Text = "Datos Expedición"
        '
        'fraTipoPresentacionInterno
        '
        Me.fraTipoPresentacionInterno.Controls.Add(Me.CheckBox2)
        Me.fraTipoPresentacionInterno.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraTipoPresentacionInterno.Location = New System.Drawing.Point(0, 246)
        Me.fraTipoPresentacionInterno.Name = "fraTipoPresentacionInterno"
        Me.fraTipoPresentacionInterno.Size = New System.Drawing.Size(756, 49)
        Me.fraTipoPresentacionInterno.TabIndex = 9
        Me.fraTipoPresentacionInterno.TabStop = False
        Me.fraTipoPresentacionInterno.Text = "Tipo Presentación"
        '
        'CheckBox2
        '
        Me.TryDataBinding(Me.CheckBox2, New System.Windows.Forms.Binding("BindableValue", Me, "IndicadorPresentacionDiferida", True))
        Me.CheckBox2.Location = New System.Drawing.Point(9, 20)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(282, 23)
        Me.CheckBox2.TabIndex = 27
        Me.CheckBox2.Text = "2h. Indicador de la Declaración Diferida"
        '
        'fraImportacionInterno
        '
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt9)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt9)
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt8)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt8)
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt7)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt7)
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt6)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt6)
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt5)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt5)
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt4)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt4)
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt3)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt3)
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt2)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt2)
        Me.fraImportacionInterno.Controls.Add(Me.TxtNDUAInt1)
        Me.fraImportacionInterno.Controls.Add(Me.LblNDUAInt1)
        Me.fraImportacionInterno.Dock = System.Windows.Forms.DockStyle.Top
        Me.fraImportacionInterno.Location = New System.Drawing.Point(0, 149)
        Me.fraImportacionInterno.Name = "fraImportacionInterno"
        Me.fraImportacionInterno.Size = New System.Drawing.Size(756, 97)
        Me.fraImportacionInterno.TabIndex = 8
        Me.fraImportacionInterno.TabStop = False
        Me.fraImportacionInterno.Text = "3. Datos referentes a la importación"
        '
        'TxtNDUAInt9
        '
        Me.TryDataBinding(Me.TxtNDUAInt9, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion09", True))
        Me.TxtNDUAInt9.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt9.Location = New System.Drawing.Point(92, 66)
        Me.TxtNDUAInt9.Name = "TxtNDUAInt9"
        Me.TxtNDUAInt9.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt9.TabIndex = 57
        '
        'LblNDUAInt9
        '
        Me.LblNDUAInt9.Location = New System.Drawing.Point(3, 70)
        Me.LblNDUAInt9.Name = "LblNDUAInt9"
        Me.LblNDUAInt9.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt9.TabIndex = 66
        Me.LblNDUAInt9.Text = "3a. Nº DUA (9)"
        Me.LblNDUAInt9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNDUAInt8
        '
        Me.TryDataBinding(Me.TxtNDUAInt8, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion08", True))
        Me.TxtNDUAInt8.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt8.Location = New System.Drawing.Point(657, 43)
        Me.TxtNDUAInt8.Name = "TxtNDUAInt8"
        Me.TxtNDUAInt8.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt8.TabIndex = 56
        '
        'LblNDUAInt8
        '
        Me.LblNDUAInt8.Location = New System.Drawing.Point(569, 47)
        Me.LblNDUAInt8.Name = "LblNDUAInt8"
        Me.LblNDUAInt8.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt8.TabIndex = 65
        Me.LblNDUAInt8.Text = "3a. Nº DUA (8)"
        Me.LblNDUAInt8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNDUAInt7
        '
        Me.TryDataBinding(Me.TxtNDUAInt7, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion07", True))
        Me.TxtNDUAInt7.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt7.Location = New System.Drawing.Point(470, 43)
        Me.TxtNDUAInt7.Name = "TxtNDUAInt7"
        Me.TxtNDUAInt7.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt7.TabIndex = 55
        '
        'LblNDUAInt7
        '
        Me.LblNDUAInt7.Location = New System.Drawing.Point(380, 47)
        Me.LblNDUAInt7.Name = "LblNDUAInt7"
        Me.LblNDUAInt7.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt7.TabIndex = 64
        Me.LblNDUAInt7.Text = "3a. Nº DUA (7)"
        Me.LblNDUAInt7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNDUAInt6
        '
        Me.TryDataBinding(Me.TxtNDUAInt6, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion06", True))
        Me.TxtNDUAInt6.DisabledBackColor = System.Drawing.Color.White
        Me.TxtNDUAInt6.Location = New System.Drawing.Point(280, 43)
        Me.TxtNDUAInt6.Name = "TxtNDUAInt6"
        Me.TxtNDUAInt6.Size = New System.Drawing.Size(98, 21)
        Me.TxtNDUAInt6.TabIndex = 54
        '
        'LblNDUAInt6
        '
        Me.LblNDUAInt6.Location = New System.Drawing.Point(191, 47)
        Me.LblNDUAInt6.Name = "LblNDUAInt6"
        Me.LblNDUAInt6.Size = New System.Drawing.Size(93, 13)
        Me.LblNDUAInt6.TabIndex = 63
        Me.LblNDUAInt6.Text = "3a. Nº DUA (6)"
        Me.LblNDUAInt6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtNDUAInt5
        '
        Me.TryDataBinding(Me.TxtNDUAInt5, New System.Windows.Forms.Binding("Text", Me, "DuaImportacion05", True))
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
        Me.InitializeComponentPart8()
    End Sub
End Class
End Namespace
