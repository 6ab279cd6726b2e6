Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.InfoList

Partial Public Class MntoPedidoVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents ulDescFormaEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDFormaEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblCondicionEnvio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescCondicionEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDCondicionEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advIDModoTransporte As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblModoTransporte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraDireccionFra As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents ulProvinciaFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulPoblacionFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulCPClienteFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDirClienteFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulRazonSocialClienteFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulCifClienteFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDDirFra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents FraDirCliente As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents ulProvincia As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulPoblacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulCPCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDirCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulRazonSocialCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulCIFCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulFaxEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulTelefonoEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulFaxFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulTelefonoFra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDDireccionEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblFechaPreparcion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaPreparacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaAviso As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaAviso As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents FraCentros As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblCentroCoste As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescCentroCoste As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents cbxIDCentroCoste As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents cbxIDCentroGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents FraResumenEcomico As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents UiGroupBox1 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents Line3 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents lblImpTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPorcRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPorcDtoPedido As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPorcDtoProntoPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImpTotalConRetencion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtImpTotalConRetencion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDtoPedido As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDtoPedido As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblImpRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtImpRecFinan As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtRecFinan As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblImpREMon As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtImpREMon As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtImpTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblImpLinMon As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblBaseImpMon As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtBaseImpMon As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblDtoProntoPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDtoProntoPago As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents Panel2 As System.Windows.Forms.Panel
    Public WithEvents FraCondicionesEconomicas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblCondicionPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescCondicionPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents advIDCondicionPago As Cyrinex.Expertis.Engine.UI.AdvSearch

End Class
