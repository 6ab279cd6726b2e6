Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents GridLineaPaqueteIntra As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents pnlInterno As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Splitter3 As System.Windows.Forms.Splitter
    Public WithEvents Frame4 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GridLineaOperacionInter As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GridLineaPaqueteInterno As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Splitter2 As System.Windows.Forms.Splitter
    Public WithEvents Frame2 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GridLineaPaqueteExterno As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Public WithEvents cbxTipoInformacionIntra As Cyrinex.Expertis.Engine.UI.ComboBox
End Class

End Namespace
