Partial Public Class MntoEmpresa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents lblGrupoCuenta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents advIDGrupoCuenta As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents pnlDatosGenerales As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents fraDatosCuenta As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents advPoblacion As Cyrinex.Expertis.Engine.UI.AdvSearch

End Class
