Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoFormFinanc
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

End Class
