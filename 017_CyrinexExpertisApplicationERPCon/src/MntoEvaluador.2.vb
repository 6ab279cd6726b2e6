Option Explicit On
Option Strict Off

Imports Cyrinex.Expertis.Business.Configurador.Entidades
Imports Cyrinex.Expertis.Business.Configurador.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.FreeTextParser
Imports Cyrinex.Expertis.Business.Configurador
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports System.Xml

Partial Public Class MntoEvaluador
    Inherits SimpleMnto

#Region "Codigo generado por el Diseñador de Windows Forms "

#End Region

End Class
