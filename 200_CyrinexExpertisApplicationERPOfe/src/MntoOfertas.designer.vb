Option Compare Text

Partial Public Class MntoOfertas
    Inherits Engine.UI.SimpleMnto


#Region "Declaraciones de controles"
    Public WithEvents TabPageDatosCabecera As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaEstado As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents ulDescCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDescEmpresa As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDescTipoOferta As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulDescEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents txtEmail As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblEmail As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblBarra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblPlazoEntrega As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblUsuario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraCondEconomicas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FraEmpresaCliente As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblTipoOferta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNumOferta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblMTransporte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCEnvio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFEnvio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblMoneda As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkIndefinida As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblMargen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImporteCoste As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblImporteOferta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TreeVentas As Seguimiento
    Public WithEvents TreeCompras As Seguimiento
    Public WithEvents chkVigenciaQConsumida As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents cboTipoOferta As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxFechaValidez As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaOferta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cboIDUsuario As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents advCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents txtPlazoEntrega As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents ntxMargen As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents ntxImpCoste As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents ntxImpOferta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents advModoTransporte As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advCondicionEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advFormaEnvio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advCondicionPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advFormaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cbxFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents advCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advEmpresa As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ctbNumOferta As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents IconosSeguimientoVentas As System.Windows.Forms.ImageList
    Public WithEvents IconosSeguimientoCompras As System.Windows.Forms.ImageList
    Public WithEvents txtDescOferta As Expertis.Engine.UI.TextBox
    Public WithEvents txtRevOferta As Expertis.Engine.UI.TextBox
    Public WithEvents lblAbreviatura1Moneda As Expertis.Engine.UI.Label
    Public WithEvents lblAbreviatura2Moneda As Expertis.Engine.UI.Label
#End Region


    Public WithEvents grxArticulo As DetalleOferta
    Public WithEvents grxConcepto As Expertis.Engine.UI.Grid
    Public WithEvents grxDesglose As Expertis.Engine.UI.Grid
    Public WithEvents grxDto As DetalleOferta
End Class
