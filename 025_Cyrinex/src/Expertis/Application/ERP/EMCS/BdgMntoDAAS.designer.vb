Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Ficheros.Datos


Namespace Expertis.Application.ERP.EMCS
Partial Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents lblAduanaExportacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fraEnviosAEAT As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtAEATEnvInterPerdExcCSV As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATEnvInterPerdExc As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterPerdExcFechaValida As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterPerdExcUltFich As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterPerdExcMsgID As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterCambioDestCSV As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATEnvInterCancelacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblAEATEnvInterEnvio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterCancelFechaValida As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATEnvInterCSV As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterEnvCSV As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterCancelUltFich As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtAEATEnvInterCancelMsgID As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATEnvInterUltFich As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterEnvUltFich As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATEnvInterMsgId As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterEnvMsgID As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATEnvInterFechaValida As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterEnvFechaValida As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblAEATEnvInterARC As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAEATEnvInterEnvARC As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblOrganizacionTransporteInterno As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDuracionTransporteInterno As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbOrganizadorTransporte As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents CmbRegimenFiscal As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblRegimenFiscal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtNDUAInt1 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTipoOrigenInterno As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label24 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TextBox25 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents Label27 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRefLocal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtRefLocal As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents cmbCodigoAduana As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cmbTipoDestino As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents frmInternoCancelacion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents cmbTipoOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents AdvIDPaisTransportista As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblPaisTransportista As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxTipoEnvioDAA As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxTipoDAA As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents txtPoblacionTransportistaInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtCodigoPostalTransportistaInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtDireccionTransportistaInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtTransportistaInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtNIFTransportistaInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtDuracionTransporteInterno As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtGarantia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblAutCompExpedicion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbAutCompExpedicion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents CmbAutCompDestino As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents LblAutCompDestino As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCesionInformacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cmbCodigoCancelacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cmbCodigoCancelacionIntra As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents txtDuracionTransporteIntra As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents cbxOrganizacionTransporteIntra As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxCodigoAduanaIntra As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxTipoGaranteIntra As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxLenguaDatosIntra As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents UiTbCEE As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents TabCEE As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents UiTbDatosExpedicion As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTbDatosDestino As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTbGarantia As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTbTransporte As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTbDocumentos As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents FrmCEECabecera As Cyrinex.Expertis.Engine.UI.Frame

End Class
End Namespace
