' Declares the constants and fields that this partial class, a subclass of SimpleMnto, keeps on
' the instance: two icon indices, four caption strings, several Boolean flags, stored earlier
' values, a row index and a table. Option Compare Text makes string comparisons with = or < in
' this file ignore letter case.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.PedidoVenta.Ventas
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.Global

Partial Public Class MntoPedidoVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Protected Const ICONO_PEDIDOCOMPRA As Integer = 0
    Protected Const ICONO_INFO As Integer = 1

    ''' <summary>
    ''' Under Option Compare Text, any = comparison against these captions in this file ignores
    ''' letter case.
    ''' </summary>
    Protected Const cnABRIRARTICULO As String = "Abrir Artículo"
    Protected Const cnABRIRPROGRAMA As String = "Abrir Programa"
    Protected Const cnABRIRPROMOCION As String = "Abrir Promoción"
    Protected Const cnABRIROFERTACOMERCIAL As String = "Abrir Oferta Comercial"

    Protected mblnSAAS As Boolean
    Protected mDataBases As System.Data.DataTable
    Protected mSeguimiento As Boolean
    Protected mblnCAnalitica As Boolean
    Protected mblnComprasEmpresasGrupo As Boolean
    Protected mstrEjercicio As String
    ''' <summary>
    ''' As an Int32 field, it holds 0 until assigned.
    ''' </summary>
    Protected mOriginalValueQPedida As Int32


    Protected mIDArticuloConfig As String
    Protected mblnAbrirEvaluador As Boolean
    Protected mOriginalValueArticulo As String
    Protected mintRow As Integer
    Protected mblnCambioPrecioManual As Boolean
    Protected mblnCambioDescuentos As Boolean
    ''' <summary>
    ''' All four are Double fields declared on one line, and each starts at 0.
    ''' </summary>
    Protected mPrecioAnterior As Double, mDto1Anterior As Double, mDto2Anterior As Double, mDto3Anterior As Double
    Protected mblnStkDobleUnidad As Boolean
    Protected MIDArticuloRef As String
    Protected MStrTipoLineaDef As String
    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Protected MDatArt As Cyrinex.Expertis.Business.Negocio.AlbaranVentaLinea.DataBuscarArt
    ''' <summary>
    ''' Dim at class level makes this field Private, unlike the Protected fields above. It starts as
    ''' Nothing, so it must be assigned before use.
    ''' </summary>
    Dim mdtLineasCopiadas As DataTable
End Class
