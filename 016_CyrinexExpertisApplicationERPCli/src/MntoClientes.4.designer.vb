Partial Public Class MntoClientes
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    Public WithEvents chkGrupoRiesgo As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents lblCCEfectosCartera As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulblIDCCEfectosCartera As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDCCEfectosCartera As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents chkBoxClienteActivo As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents ulblDescCNAE As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDCNAE As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblCNAE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ulbladvCCFraPdte As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvCCFraPdte As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblFraPdte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDUDExpedicion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblUDExpedicion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblDescUDExpedicion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblRefAseguradora As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRefAseguradora As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblRiesgoConcedido As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblRiesgoInterno As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ntxRiesgoInterno As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents cboMotivoNoAsegurado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblMotivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlTarifasTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents ulblDescTarifaAbono As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDTarifaAbono As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTarifaAbono As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents BtnPoblacion As Cyrinex.Expertis.Engine.UI.Button
End Class
