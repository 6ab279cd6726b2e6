Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Application.ERP.BodegaBascula
Imports Cyrinex.Expertis.Application.ERP.Bodega.BdgBasculaBL
Imports Cyrinex.Expertis.Application.ERP.Bodega.BdgDocumentacionBL
Imports Cyrinex.Expertis.Business.Bodega.BdgDocumentacionBP
Imports Cyrinex.Expertis.Business.Bodega.BdgBasculasBP
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo

Partial Public Class BdgObraFinca
    Inherits Engine.UI.SimpleMnto

#Region "Controls"

#End Region


End Class
