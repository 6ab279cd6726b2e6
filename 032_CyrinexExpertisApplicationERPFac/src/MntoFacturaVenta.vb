' Declares one part of the MntoFacturaVenta maintenance form, which builds on SimpleMnto. It holds
' the form's WithEvents controls (frames, labels, lookups and inputs), a set of caption constants,
' and the state fields that other parts of the class read and write. Because the class is Partial,
' every field here is shared by all of its parts, and Handles clauses in those parts bind to these
' WithEvents fields. Option Compare Text on this line makes =, <>, Like and similar string
' comparisons in this source file ignore case; it does not carry over to the class's other source
' files.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.FacturaVenta
Imports Cyrinex.Expertis.Business.PedidoVenta
Imports Cyrinex.Expertis.Business.GestionDocumental
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.CJMB
Imports Cyrinex.Expertis.Business.BusinessEnum.NumerosDeSerie
Imports System.ComponentModel

Imports Cyrinex.Expertis.Application
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.EMCS
Imports span = Cyrinex.Expertis.Business.Operaciones

#End Region

Partial Public Class MntoFacturaVenta
    Inherits Engine.UI.SimpleMnto


#Region " Código generado por el Diseñador de Windows Forms "

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Each WithEvents control here can be wired to handlers through a Handles clause, and Friend
    ''' scope lets any code in the same assembly reach it, not only this form.
    ''' </summary>
    Friend WithEvents ulRazonSocialClienteFra As Engine.UI.UnderLineLabel
    Friend WithEvents ulCIFClienteFra As Engine.UI.UnderLineLabel
    Friend WithEvents AdvDirecFra As Engine.UI.AdvSearch
    Friend WithEvents Panel2 As Engine.UI.Panel
    Friend WithEvents fraClaveIntracomunitaria As Engine.UI.Frame
    Friend WithEvents fraClaveOperacion As Engine.UI.Frame
    Friend WithEvents Panel3 As Engine.UI.Panel
    Friend WithEvents ToolTipMensajes As System.Windows.Forms.ToolTip
    Friend WithEvents lblfwiBaseRetencion As Engine.UI.Label
    Friend WithEvents fwiBaseRetencion As Engine.UI.NumericTextBox
    Friend WithEvents fwiRetencionManual As Engine.UI.CheckBox
    Friend WithEvents fraGestorCobro As Engine.UI.Frame
    Friend WithEvents ulDescOperario As Engine.UI.UnderLineLabel
    Friend WithEvents lblOperario As Engine.UI.Label
    Friend WithEvents ulDescProveedor As Engine.UI.UnderLineLabel
    Friend WithEvents lblProveedor As Engine.UI.Label
    Friend WithEvents cbxFechaComunicacionGestorCobro As Engine.UI.CalendarBox
    ''' <summary>
    ''' Cyrinex.Expertis.Engine.UI and the shorter Engine.UI name the same namespace here.
    ''' Engine.UI resolves through the enclosing Cyrinex.Expertis namespace, so both spellings
    ''' declare the same control types.
    ''' </summary>
    Friend WithEvents chkComunicadoGestorCobro As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblFechaComunicacionGestorCobro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraSEPA As Engine.UI.Frame
    Friend WithEvents lblMandato As Engine.UI.Label
    Friend WithEvents advMandato As Engine.UI.AdvSearch
    Friend WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox3 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents NumericTextBox2 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmAdmonPublica As Engine.UI.Frame
    Friend WithEvents ULblDescUnidadTramitadora As Engine.UI.UnderLineLabel
    Friend WithEvents AdvUnidadTramitadora As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblUnidadTramitadora As Engine.UI.Label
    Friend WithEvents ULblDescOrganoGestor As Engine.UI.UnderLineLabel
    Friend WithEvents AdvOrganoGestor As Engine.UI.AdvSearch
    Friend WithEvents LblOrganoGestor As Engine.UI.Label
    Friend WithEvents ULblDescOficinaContable As Engine.UI.UnderLineLabel
    Friend WithEvents AdvOficinaContable As Engine.UI.AdvSearch
    Friend WithEvents LblIDOficinaContable As Engine.UI.Label
    Friend WithEvents cboMotivoNoAsegurado As Engine.UI.ComboBox
    Friend WithEvents lblMotivo As Engine.UI.Label
    Friend WithEvents fraCorreoElectronico As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents fraComentarios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblSelloSII As Engine.UI.Label
    Friend WithEvents lblFechaOperacion As Engine.UI.Label
    Friend WithEvents FwiFechaOperacion As Engine.UI.CalendarBox
    Friend WithEvents fraContabilizada As Engine.UI.Frame

#End Region

    ''' <summary>
    ''' These captions are Const, so their text is fixed at compile time and copied into every place
    ''' that uses them. Derived forms can read them through Protected scope but cannot change them.
    ''' </summary>
    Protected Const cnABRIRPEDIDOVENTA As String = "Abrir Pedido Venta"
    Protected Const cnABRIRALBARANVENTA As String = "Abrir Albarán Venta"
    Protected Const cnABRIROFERTA As String = "Abrir Oferta"
    Protected Const cnABRIROBRA As String = "Abrir Proyecto"
    Protected Const cnABRIROT As String = "Abrir Orden Trabajo"
    Protected Const cnABRIRPROMOCION As String = "Abrir Promoción"
    Protected Const cnABRIRALQUILER As String = "Abrir Alquiler"
    Protected Const cnABRIRALBARANRETORNO As String = "Abrir Albarán de Retorno"
    Protected Const cnABRIRORDENSERVICIO As String = "Abrir Orden Servicio"
    Protected Const cnINFOCHEQUE As String = "Ver/Modificar Información del Cheque"
    Protected Const cnINFOTARJETA As String = "Ver/Modificar Información de la Tarjeta"

#Region "Variables"

    ''' <summary>
    ''' Nothing here assigns this field, so it starts as Nothing, and any code that reads it before
    ''' another part of the class sets it must allow for that.
    ''' </summary>
    Protected mndEntregasACtaCliente As NeededData

    ''' <summary>
    ''' Like the other Boolean flags in this region, these start as False and stay so until some
    ''' other part of the class sets them.
    ''' </summary>
    Protected mblnGestionAlquileres As Boolean
    Protected mblnAnalitica As Boolean

    Protected MBlnExpertisSAAS As Boolean

    Protected MBlnExpContabilidad As Boolean

    Protected mblnGaiaNetExchange As Boolean

    ''' <summary>
    ''' These are two separate MonedaInfo references with no initializer, so both are Nothing until
    ''' something assigns them.
    ''' </summary>
    Protected MonInfoA As Business.General.MonedaInfo
    Protected MonInfoB As Business.General.MonedaInfo

    Protected IDTipoLineaPredeterminado As String

    'Variables oferta:
    ''' <summary>
    ''' This AdvancedSearch and sctOfertaComercial are declared WithEvents outside the designer
    ''' region. Assigning a new instance to either field rebinds its Handles methods to that
    ''' instance.
    ''' </summary>
    Friend WithEvents FwSearchDireccion As AdvancedSearch

    Protected mIDArticuloConfig As String
    Protected mblnAbrirEvaluador As Boolean

    ''' <summary>
    ''' As fields rather than locals, these keep their values between handler calls. The String
    ''' starts as Nothing, and the two Integer fields start at 0 until something sets them.
    ''' </summary>
    Protected mOriginalValueArticulo As String
    Protected mOriginalValueCantidad As Integer
    Protected mintRow As Integer

    Protected mblnCambioPrecioManual As Boolean
    Protected mblnBodegas As Boolean
    Protected mPrecioAnterior As Double

    Protected mblnCambioDescuentos As Boolean
    ''' <summary>
    ''' In VB.NET a single As clause after a comma list gives every name in the list that type, so
    ''' mDto1Anterior, mDto2Anterior and mDto3Anterior are all Double, and each starts at 0.
    ''' </summary>
    Protected mDto1Anterior, mDto2Anterior, mDto3Anterior As Double

    Protected mblnValidatingClte As Boolean

    Protected mblnNavigating As Boolean

    Protected mblnStkDobleUnidad As Boolean

    Protected MIDArticuloRef As String

    Protected mblnEnviadaSII As Boolean

#End Region

    ''' <summary>
    ''' This field is Private, unlike the Protected fields around it, so only code inside
    ''' MntoFacturaVenta can use it, across all of its partial parts. Forms derived from this class
    ''' cannot use it.
    ''' </summary>
    Private ndImpuestos As ProviderNeededData

End Class
