Imports Cyrinex.Expertis.Engine.UI

Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents FrmCEELugarExpedicion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEExpedidor As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEOficinaExpedicion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblCodigoAduanaImportacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FrmCEEDatosExpedicion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FwiHora As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblHora As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FechaDespacho As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaDesp As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtCEENDAA As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblCEENDAA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FrmCEEDua As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblTipoExpedidorDocumentoExterno As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FrmCEEAduanaImportacion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEPresentacionDiferida As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEAduanaExportacion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEComplementarioDestinatario As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents UiTbCancelacion As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTbPerdidasExcesos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents FrmCEECancelacion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEPerdidasExcesos As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEGarantiaCirculacion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEOperadorGarante As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEDetallesTransporte As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEPrimerTransportista As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEOrganizadorTransporte As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEETransporte As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmCEEDocumentoCertificado As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents GridDetallesDocumentos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents txtPoblacionExpedidor As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblPoblacionExpedidor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtCPExpedidor As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCPExpedidor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccionExpedidor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDireccionExpedidor As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtExpedidor As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblExpedidor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblSYNOLORExpedidor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtPoblacionLugarDespacho As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblPoblacionLugarDespacho As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtCPLugarDespacho As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCPLugarDespacho As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccionLugarDespacho As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDIreccionLugarDespacho As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtLugarDespacho As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblLugarDespacho As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblSYNOLORLugarDespacho As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtSYNOLORLugarDespacho As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblEstadoMiembro As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtEstadoMiembro As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblNumeroCertificado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtNumeroCertificado As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAduanaDespacho As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtPoblacionResponsableTransporte As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblPoblacionResponsableTransporte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtCPResponsableTransporte As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCodPostalResponsableTransporte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccionResponsableTransporte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDireccionResponsableTransporte As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtResponsableTransporte As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblResponsableTransporte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNIFResponsableTransporte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtNIFResponsableTransporte As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtPoblacionTransportista As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblPoblacionTransportista As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtCPTransportista As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCPTransportista As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccionTransportista As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDireccionTransportista As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtTransportista As Cyrinex.Expertis.Engine.UI.TextBox

End Class
End Namespace
