Option Strict Off
Option Explicit On
Partial Class MntoFacturaVenta
      Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Private cnMNTO_PEDIDO_VENTA As String = "MPED"
    Private cnMNTO_ALBARAN_VENTA As String = "MALB"
    Private cnMNTO_OFERTA As String = "OFERCON"
    Private cnMNTO_ALQUILER As String = "OBALQUILER"
    Private cnMNTO_OBRA As String = "MGEO"
    Private cnMNTO_OT As String = "MNTOOT"
    Private cnMNTO_TRABAJO As String = "MGEOTRALQ"
    Private cnMNTO_PROMO As String = "PROM"
    Private cnMNTO_ARTICULO As String = "MARTICULO"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        SettingNeededData()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Public WithEvents FwiIDContador As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiTotalIva As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents fwiTotalBaseImp As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblfwiTotalBaseImp As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents AdvIDCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiCIF As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiFecFactura As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents fwiRazonSocial As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiTel As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiFax As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiDir As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents FwiIdPais As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents fwiProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiFecVencimiento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents fwiNFactura As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents LblSelloContabilizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblNObra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents TabFacturas As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents jngLineaFactura As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FraRetencion As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents fwiDescMonedaA As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents fwiDescMonedaB As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiCambioA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblfwiCambioB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiIdMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiIdMoneda As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulDescMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiTipoAsiento As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiTipoAsiento As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiCondPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiCondPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiCondPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiIdDiaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiIdDiaPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiIdDiaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiIdClteBanco As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiIdClteBanco As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiBancoPropio As Cyrinex.Expertis.Engine.UI.AdvSearch
End Class
