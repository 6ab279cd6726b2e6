' Declares the controls and private state of a maintenance form derived from SimpleMnto. The
' constructor builds the base form and then runs InitializeComponent, and Dispose releases the
' designer component container before handing off to the base class. The remaining fields hold
' flags, two currency-info slots, shortcut caption strings and price and article values. Option
' Compare Text makes string = and Like comparisons here case-insensitive, and Option Strict Off
' permits late binding and implicit narrowing conversions.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Código generado por el Diseñador de Windows Forms"

    Public Sub New()
        ' The base constructor runs first, so InitializeComponent adds controls to an already
        ' initialised SimpleMnto.
        MyBase.New()
        'Llamada requerida por el Diseñador de Windows Forms.
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True; when it is False, only the
        ' base cleanup runs.
        If disposing Then
            ' The guard keeps Dispose from throwing when components was never assigned.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' Called in both branches and after the form's own cleanup, so the base class always gets
        ' to release its resources.
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls' events; the Public ones are also
    ''' reachable from outside the form.
    ''' </summary>
    Public WithEvents FwiIDDireccionPedido As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents Line4 As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents fwiCif As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblfwiCif As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents jngLineaPedido As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents ullPedidoVentaBDSecundaria As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ullPedidoVentaOrigen As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents chkEmpresaGrupo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkEntregaProveedor As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblcFwiIDDiaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblcfwiCondPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblcfwiFormaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblcfwiIdMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblcfwiCondicionEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents lblcfwiFormaEnvio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
#End Region

    Private mDataBases As DataTable
    Private mActualizacionAutomatica As Boolean
    Private mCAnalitica As Boolean
    Private mblnComprasEmpresasGrupo As Boolean

    Private mCompraNormal As String
    Private mCompraSubcontr As String
    Private mIDEjercicio As String

#Region " INFORMACIÓN DE MONEDAS "
    ''' <summary>
    ''' Both currency slots start as Nothing until something assigns them.
    ''' </summary>
    Private mMonedaA As MonedaInfo
    Private mMonedaB As MonedaInfo
#End Region

    Private mblnSAAS As Boolean
    Private Const ICONO_PEDIDOVENTA As Integer = 0
    Private Const ICONO_INFO As Integer = 1
#Region " CONSTANTES PARA ACCESOS DIRECTOS "
    ''' <summary>
    ''' Fixed shortcut captions; under Option Compare Text, comparing them with = ignores letter
    ''' case.
    ''' </summary>
    Private Const cnABRIRARTICULO As String = "Abrir Artículo"
    Private Const cnABRIRPROGRAMACOMPRA As String = "Abrir Programa Compra"
    Private Const cnABRIRCONTRATOCOMPRA As String = "Abrir Contrato Compra"
    Private Const cnABRIROFERTACOMPRA As String = "Abrir Oferta Compra"
    Private Const cnABRIROFERTACOMERCIAL As String = "Abrir Oferta Comercial"
    Private Const cnABRIRSOLICITUDCOMPRA As String = "Abrir Solicitud Compra"
    Private Const cnABRIROBRA As String = "Abrir Proyecto"
    Private Const cnABRIRORDENFABRICACION As String = "Abrir Orden Fabricación"
    Private Const cnABRIRORDENTRABAJO As String = "Abrir Orden Trabajo"
#End Region

    Protected mblnTratarIDTipoClasif As Boolean
    Protected mblnTratarIDTipoCompra As Boolean

    Protected mstrIDTipoClasif As String
    Protected mstrIDTipoCompra As String

    ''' <summary>
    ''' The manual-price flag starts False and the previous price starts at 0 until set.
    ''' </summary>
    Private mblnCambioPrecioManual As Boolean
    Private mPrecioAnterior As Double
    Private mblnValidatingProv As Boolean

    Private mblnStkDobleUnidad As Boolean
    Private MIDArticuloRef As String

    ''' <summary>
    ''' Created by its field initialiser before the constructor body runs, so it is never Nothing
    ''' once the form exists; Protected gives derived classes access.
    ''' </summary>
    Protected MDatArt As New Cyrinex.Expertis.Business.Negocio.AlbaranCompraLinea.DataBuscarArt

End Class
