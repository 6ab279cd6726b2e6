Imports System.Data.SqlClient

Imports Cyrinex
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoIncidenciaProveedor
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Forms Designer generated code "
#End Region

End Class
