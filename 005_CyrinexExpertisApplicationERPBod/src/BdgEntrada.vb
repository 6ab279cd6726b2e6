' Declares part of a maintenance form class built on SimpleMnto, holding only private state fields
' that are shared by every member of the class; no logic runs in these lines. Option Compare Text
' makes string comparisons and Like tests written in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.Bodega.BdgEntrada
Imports Cyrinex.Expertis.Business.Negocio.Ventas.Factura
Imports Cyrinex.Expertis.Business.Negocio.Maestros.ListadoPrecios
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega.BodegaManager
Imports Cyrinex.Expertis.Business.General.Maestros.Empresa
Imports Cyrinex.Expertis.Engine.UI.CommonEvents
Imports Cyrinex.Expertis.Engine.DAConstantes.Bodega.BdgEntradaAlmacen
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Bodega.LoteManager
Imports Cyrinex.Expertis.Engine.UI.WinControls
Imports Cyrinex.Expertis.Business.Negocio.Compras.ProveedoresManager
Imports Cyrinex.Expertis.Engine.DAConstantes.Agricultura.BdgCartillista
Imports System.Threading
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.Bodega.BodegaTraceability
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General.Articulos
Imports Cyrinex.Expertis.Business.Negocio.Maestros
Imports Cyrinex.Expertis.Engine.DAConstantes.Bodega.General
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Agricultura.Cartilla
Imports Cyrinex.Expertis.Engine.DAConstantes

Partial Public Class BdgEntrada
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Dim at class level declares a Private field, which stays Nothing until assigned.
    ''' </summary>
    Dim components As System.ComponentModel.IContainer

    ' Para los datos adicionales

    Private Const cnEDITARVENDIMIA As String = "Editar Vendimia"

    ''' <summary>
    ''' These flags start as False, the Boolean default, until some member sets them.
    ''' </summary>
    Private mblnNCartillaHasChanged As Boolean
    Private mblnOnCancelUpdate As Boolean
    Private mblnOnMovePrimary As Boolean
    Private mblnOnUpdate As Boolean

    ''' <summary>Al seleccionar una linea, indica si se pueden editar sus lotes (Porque ya estan facturados)</summary>
    Private mblnAllowEditLines As Boolean

    ''' <summary>
    ''' Numeric fields start at zero and the String and DataTable references at Nothing, so code
    ''' reading them must handle those values before assignment.
    ''' </summary>
    Private mlngVendimia As Integer
    Private mstrIDMercado As String
    Private mdtAV As DataTable
    Private mstrIDAnalisis As String
    Private mintEnvase As Integer
    Private mstrVariableGrado As String
    ''' <summary>
    ''' Declared with Dim, so it is Private like its neighbours.
    ''' </summary>
    Dim MBlnStatusConnection As Boolean
    Private mStrDirecIPCheckStatus As String
    Private mblAvisoCupos As Boolean
    Private mblComprobarDesglose As Boolean
    Private MIntDecimales As Integer

End Class
