' Declares the constants and fields that a maintenance screen derived from SimpleMnto keeps
' between calls: action captions, short codes, option flags and values remembered during editing.
' It holds no logic of its own. Option Compare Text makes string comparisons with = and Like in
' this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaraciones"

#Region " Constantes "

    ''' <summary>
    ''' Private, so only this class sees these captions, unlike the Protected constants below, which
    ''' derived classes can also read.
    ''' </summary>
    Private Const cnABRIRARTICULO As String = "Abrir Artículo"
    Private Const cnABRIRPEDIDOVENTA As String = "Abrir Pedido Venta"
    Private Const cnABRIROBRA As String = "Abrir Proyecto"
    Private Const cnABRIRPROMOCION As String = "Abrir Promoción"

    Protected Const cnABONO_DISTRIBUIDOR As String = "Generar Abono Distribuidor"
    Protected Const cnVER_ABONO_DISTRIBUIDOR As String = "Ver Abono Distribuidor"

    ''' <summary>
    ''' Short codes, kept apart from the display captions, so renaming a caption does not change a
    ''' code.
    ''' </summary>
    Protected Const CN_TRAZABILIDAD As String = "BDGCITR"
    Protected Const cnMNTO_PEDIDO As String = "MPED"
    Protected Const cnMNTO_ALQUILER As String = "OBALQUILER"
    Protected Const cnMNTO_OBRA As String = "MGEO"
    Protected Const cnMNTO_PROMO As String = "PROM"

    ''' <summary>
    ''' The plural captions act on the lines of a whole delivery note; the singular pair at 33 names
    ''' the same actions for a single line.
    ''' </summary>
    Protected Const cnCONTABILIZAR As String = "Contabilizar Lineas Albarán"
    Protected Const cnDESCONTABILIZAR As String = "Descontabilizar Lineas Albarán"

    Protected Const cnCONTABILIZAR_LINEA As String = "Contabilizar Linea Albarán"
    Protected Const cnDESCONTABILIZAR_LINEA As String = "Descontabilizar Linea Albarán"
#End Region


#Region "Declaraciones comunes para Mnto Albaranes Venta"

    ''' <summary>
    ''' No field here is initialised, so each starts at its type default: False for Boolean, 0 for
    ''' Double and Integer, Nothing for String.
    ''' </summary>
    Protected mblnContabilidadMultiple As Boolean
    Protected mblnGestionInventarioPermanente As Boolean
    Protected mblnActualizaStockAuto As Boolean
    Protected mblnRequery As Boolean
    Protected mblnValidatingClte As Boolean
    Protected MIDArticuloRef As String
    Protected MStrTipoLineaDef As String
    Public MUdtTipoAlbaran As UdtTipoAlbaran
    Protected MBlnGestionAlquileres As Boolean
    Protected MBlnBloqueado As Boolean

    Protected MBlnCAnalitica As Boolean
    Protected MBlnEliminarLineasHijas As Boolean
    Protected MBlnEsKit As Boolean
    ''' <summary>
    ''' The array is Nothing until assigned, so code must check for Nothing before reading its
    ''' Length.
    ''' </summary>
    Protected mArrLineasPadre As String()
    Protected mstrEjercicio As String
    Protected mOperarioUsuario As String

    Protected mDtGridLineas As DataTable

    Protected MBlnExpertisSAAS As Boolean

    Protected MBlnGestionBodega As Boolean
    Protected MBlnSeguimiento As Boolean

    Protected mIDArticuloConfig As String
    Protected mblnAbrirEvaluador As Boolean
    Protected mOriginalValueArticulo As String
    Protected mOriginalValueQServida As Double
    Protected mintRow As Integer

    ''' <summary>
    ''' Each flag is paired with the earlier values stored after it.
    ''' </summary>
    Protected mblnCambioPrecioManual As Boolean
    Protected mPrecioAnterior As Double
    Protected mblnCambioDescuentos As Boolean
    Protected mDto1Anterior As Double
    Protected mDto2Anterior As Double
    Protected mDto3Anterior As Double

    Protected mblnStkDobleUnidad As Boolean
    Protected mQInterna2 As Double
    Protected mblnComprobarQInterna2 As Boolean

#End Region

#End Region

#Region "Clases Específicas"
    ''' <summary>
    ''' Public, so code outside the class can read or replace it; Nothing until set.
    ''' </summary>
    Public MSeries As Cyrinex.Expertis.Application.ERP.CommonClasses.NSerieStockableUserDialog

#End Region

#Region "Controles"

    Private components As System.ComponentModel.IContainer



#End Region

End Class
