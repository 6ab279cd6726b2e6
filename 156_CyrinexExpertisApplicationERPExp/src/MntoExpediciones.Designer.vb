Partial Public Class MntoExpediciones
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public WithEvents cbxNSerie As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxArticuloPorLotes As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxFechaDesde As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxFechaHasta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxEstadoServido As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxEstadoCerrado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxExpedible As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cbxFechaAlbaran As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents AdvIDContador As Engine.UI.AdvSearch
    Public WithEvents txtPendiente As Engine.UI.NumericTextBox
    Public WithEvents AdvIDCliente As Engine.UI.AdvSearch
    Public WithEvents AdvIDArticulo As Engine.UI.AdvSearch
    Public WithEvents AdvRefCliente As Engine.UI.AdvSearch
    Public WithEvents AdvIDAlmacen As Engine.UI.AdvSearch
    Public WithEvents LblCentroGestion As Engine.UI.Label
    Public WithEvents AdvCentroGestion As Engine.UI.AdvSearch
End Class
