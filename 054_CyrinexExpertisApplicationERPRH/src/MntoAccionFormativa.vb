#Region "Imports"


Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.TE
Imports Cyrinex.Expertis.Business.FN
Imports Cyrinex.Expertis.Engine.BR
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine.DL
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.XCalendar

#End Region

Partial Public Class MntoAccionFormativa
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

End Class
