#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.Global

#End Region

Partial Public Class PresupuestoSimulacion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declaraciones de Ventanas "

#End Region

End Class
