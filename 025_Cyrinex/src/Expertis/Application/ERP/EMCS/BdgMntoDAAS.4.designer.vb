Namespace Expertis.Application.ERP.EMCS
    Partial Public Class BdgMntoDAAS
        Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

        Public WithEvents UiTab1 As Janus.Windows.UI.Tab.UITab
        Public WithEvents fraTipoPresentacionInterno As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraImportacionInterno As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraDatosExpedicionInterno As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents AdvSYNOLORExpedidorInterno As Cyrinex.Expertis.Engine.UI.AdvSearch
        Public WithEvents txtExpedidorInterno As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents Label43 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents Label44 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents txtCIFExpedidor As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents Label45 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents TabPageDatosDestino As Janus.Windows.UI.Tab.UITabPage
        Public WithEvents TabPageTransporte As Janus.Windows.UI.Tab.UITabPage
        Public WithEvents TabPageDocumentos As Janus.Windows.UI.Tab.UITabPage
        Public WithEvents fraDatosOrgani As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraDatosExporatcion As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraOperadorDestinatario As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraOrganizadorTransporte As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraTransporte As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraDetalleTransporte As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraAutoridadAgroalimentaria As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents fraDocumentoCertificado As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents TabPageSeguimientoAEAT As Janus.Windows.UI.Tab.UITabPage
        Public WithEvents FechaDespachoInterno As Cyrinex.Expertis.Engine.UI.CalendarBox
        Public WithEvents clbFechaDocInterno As Cyrinex.Expertis.Engine.UI.CalendarBox
        Public WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents txtNumDocumentoInterno As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents Label5 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents FwiHoraInterno As Cyrinex.Expertis.Engine.UI.CalendarBox
        Public WithEvents Label15 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents Label21 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents lblAutoridadFiscal As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents Label22 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents cmbCodigoAduanaDespachoInterno As Cyrinex.Expertis.Engine.UI.ComboBox
        Public WithEvents CheckBox2 As Cyrinex.Expertis.Engine.UI.CheckBox
        Public WithEvents TabPageCancelacion As Janus.Windows.UI.Tab.UITabPage
        Public WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents Label17 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents Label16 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents AdvIDPaisDestinatario As Cyrinex.Expertis.Engine.UI.AdvSearch
        Public WithEvents txtISOPaisDestinatario As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents txtISOPaisOrganismoExento As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents cbxModoTransporteInterno As Cyrinex.Expertis.Engine.UI.ComboBox
        Public WithEvents Label23 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents txtISOPaisTransportista As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents FrmInternoTransporte As Cyrinex.Expertis.Engine.UI.Frame
        Public WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
        Public WithEvents GridDetallesTransporteInterno As Cyrinex.Expertis.Engine.UI.Grid
        Public WithEvents cmbCesionInformacion As Cyrinex.Expertis.Engine.UI.ComboBox
        Public WithEvents SplitSeguimiento As System.Windows.Forms.SplitContainer
        Public WithEvents GrdDAAPedidos As Cyrinex.Expertis.Engine.UI.Grid
        Public WithEvents GridDocsCertificados As Cyrinex.Expertis.Engine.UI.Grid
        Public WithEvents TxtNDUAInt9 As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents LblNDUAInt9 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents TxtNDUAInt8 As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents LblNDUAInt8 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents TxtNDUAInt7 As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents LblNDUAInt7 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents TxtNDUAInt6 As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents LblNDUAInt6 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents TxtNDUAInt5 As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents LblNDUAInt5 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents TxtNDUAInt4 As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents LblNDUAInt4 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents TxtNDUAInt3 As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents LblNDUAInt3 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents TxtNDUAInt2 As Cyrinex.Expertis.Engine.UI.TextBox
        Public WithEvents LblNDUAInt2 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents LblNDUAInt1 As Cyrinex.Expertis.Engine.UI.Label
        Public WithEvents cmbTipoDocumento As Cyrinex.Expertis.Engine.UI.ComboBox
        Public WithEvents btnDescModoTransporteInterno As Cyrinex.Expertis.Engine.UI.Button
        Public WithEvents lblDescModoTransporteInterno As Cyrinex.Expertis.Engine.UI.Label


    End Class
End Namespace
