Option Compare Text

Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    Public WithEvents fwiModoTransporte As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiModoTransporte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiModoTransporte As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiEnvioCompleto As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents jngBancos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents fwiAlbaranValorado As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents GenerarDaa As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents Label10 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblCCAnticipo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulCCAnticipo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvCCAnticipo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvCCFianza As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvCCRetencion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ulCCFianza As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ulCCRetencion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblNumCopiasAlbaran As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtNumCopiasAlbaran As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents jngArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents jngVacaciones As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents jngDirecciones As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents jngFamilia As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents fwiTexto2 As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiTexto2 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiBloqueado As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents FwiIDProveedorAsociado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFwiIDProveedorAsociado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcFwiIDProveedorAsociado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiFechaAlta As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblfwiFechaAlta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiIdGrupoCliente As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblfwiIdGrupoCliente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblcfwiIdGrupoCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents fwiGrupoFactura As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGrupoArticulo As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGrupoTarifa As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiGrupoDireccion As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents jngPromociones As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents jngTarifas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents jngRepresentantesArticulos As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents jngRepresentantes As Cyrinex.Expertis.Engine.UI.Grid
End Class
