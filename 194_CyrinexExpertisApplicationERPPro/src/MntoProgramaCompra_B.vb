Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.Contabilidad
Imports Cyrinex.Expertis.Engine.DB.UniversalDataConnection
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Application.ERP
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BELogic

Partial Public Class MntoProgramaCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

#End Region

End Class
