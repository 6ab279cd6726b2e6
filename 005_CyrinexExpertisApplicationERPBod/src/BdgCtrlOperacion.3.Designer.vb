Imports Cyrinex.Expertis.Engine.UI

Partial Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

    Public WithEvents GrdOperacionDestino As Grid
    Public WithEvents TbcLineasDestino As Tab
    Public WithEvents tbpMaterial As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GrdOperacionVinoMaterial As Grid
    Public WithEvents tbpCentro As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GrdOperacionVinoCentro As Grid
    Public WithEvents tbpMOD As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GrdOperacionVinoMOD As Grid
    Public WithEvents FrmGrupoOperarios As Frame
    Public WithEvents ULblDescHora As UnderLineLabel
    Public WithEvents AdvIDHora As AdvSearch
    Public WithEvents LblTipoHora As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFactor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmbFactor As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents NtbCantidad As NumericTextBox
    Public WithEvents LblCantidad As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents CmdAsignarOperariosGrupo As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents ULblDescGrupo As UnderLineLabel
    Public WithEvents AdvIDGrupo As AdvSearch
    Public WithEvents LblGrupoOperario As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents tbpVarios As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GrdOperacionVinoVarios As Grid
    Public WithEvents tbpAnalisis As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GrdOperacionVinoAnalisis As Grid
    Public WithEvents TabPageObservaciones As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents pnlTexto As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents SplGlobales1 As System.Windows.Forms.SplitContainer
    Public WithEvents FrmMaterialesGlobal As Frame
End Class
