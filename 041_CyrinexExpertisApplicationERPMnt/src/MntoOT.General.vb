' Declares part of class MntoOT, derived from SimpleMnto, holding a constant and private string
' fields; Option Compare Text makes string comparisons in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.DataTyped
Imports Cyrinex.Expertis.Engine.dm
Imports Cyrinex.Expertis.Engine.Security
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.Mnto

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.Services

#Region " Clase MntoOT "

Partial Public Class MntoOT
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declaraciones "
    Const cnABRIRFACTURACompra As String = "Abrir Factura Compra"
    Private components As System.ComponentModel.IContainer
#End Region
#Region "AUXILIARES"
    ''' <summary>
    ''' Each of these String fields starts as Nothing until assigned.
    ''' </summary>
    Private mstrIDHora, mstrDescHora, mstrIDTipoProv As String
    ''' <summary>
    ''' Dim at class level declares private fields, the same as Private above.
    ''' </summary>
    Dim strIDPrevent As String
    Dim mUbicacion As String
#End Region

End Class

#End Region
