Partial Public Class MntoOfertaCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents pnlObservaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents pnlLblObservaciones As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblObservaciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtIDProveedor As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblProveedorUltimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPrecioUltimo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPrecioUltimo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents GridOfertas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaEntrega As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaEntrega As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaTopeResp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaTopeResp As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaOferta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaOferta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblFechaEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaEstado As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ulbDescOperario As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents cbxCentroGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvIDTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvIDObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOperario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOrigen As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxOrigen As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FraSolicitante As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlObservacionesInternas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtObservacionesInternas As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlLblObservacionesInternas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblObservacionesInternas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlUltimoProveedor As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulbIDUdInterna As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtQOfertaUDInterna As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents AdvOT As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
End Class
