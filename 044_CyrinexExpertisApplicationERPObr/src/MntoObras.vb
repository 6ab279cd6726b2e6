' Declares part of a maintenance form class derived from SimpleMnto. It holds the controls and
' Janus command-bar commands whose events the class can handle, a fixed set of caption strings,
' and private fields for totals, selection state, flags and grid data-provider descriptors. None
' of the fields is initialised here, so each one starts at its type default (Nothing, 0, 0.0 or
' False) until some code assigns it. Option Compare Text makes the =, <>, Like, InStr and StrComp
' string comparisons written in this file ignore case, and that includes comparisons against the
' caption constants below.
Option Compare Text

#Region " Imports "


Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataInterface
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BEDataEngine
Imports Cyrinex.Expertis.Engine.BE.BEBusinessService
Imports Cyrinex.Expertis.Engine.DataLayer
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.SEPA

#End Region

Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets a Handles clause anywhere in this partial class bind to these
    ''' controls' events. If a field is given a new instance, VB moves those handlers to the new
    ''' object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents lblCentroGestionTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxCentroGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtMargenReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtMargenPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblEstadoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoTrabajo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTrabajoPresup As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTrabajoPresup As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIncremento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIncremento As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    ''' <summary>
    ''' Each UICommand here is a distinct object. A name with a numeric suffix, such as
    ''' MnuNuevoTrabajo2 next to MnuNuevoTrabajo, is a separate field. A Handles clause that names
    ''' only one of the pair does not receive the events of the other, so a handler meant for both
    ''' must list both.
    ''' </summary>
    Friend WithEvents MnuNuevoTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MenuObras As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents MnuNuevoTrabajoIncremento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGeneraVtos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuNuevaTarea As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteIncremento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuAnalitica As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuADDIncremento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuNuevoConcepto As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDesgloseTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuVerFichaTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuTareasPred As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGenerarCompras As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpedir As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFacturacion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuNuevoTrabajo2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuNuevoTrabajoIncremento2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGeneraVtos2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuNuevaTarea2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteTrabajo2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteIncremento2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuADDIncremento2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDesgloseTrabajo2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuVerFichaTrabajo2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuTareasPred2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGenerarCompras2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuExpedir2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFacturacion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuNuevoConcepto1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuVerObras1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPlanificador As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPlanificador1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicioTrabajoAvance As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents mnuVerDesviaciones As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator5 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Like the other Friend fields, these panels and text boxes can be reached from any code in
    ''' the same assembly, not only from this class.
    ''' </summary>
    Friend WithEvents pnlVerTrabajosCompleto As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescTrabajoCompleto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoCompleto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoCompleto As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' ImageListGrids and ImageListAvance are separate image lists. An image index that is valid in
    ''' one list implies nothing about the other.
    ''' </summary>
    Friend WithEvents ImageListGrids As System.Windows.Forms.ImageList
    Friend WithEvents Separator6 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents pnlLeyendaAvance As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblPeriodosRecalculados As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' This is a plain Windows Forms Panel, not the engine Panel type used for the neighbouring
    ''' panels. Any members that only the engine type adds are not available through this field.
    ''' </summary>
    Friend WithEvents pnlPeriodosRecalculados As System.Windows.Forms.Panel
    ''' <summary>
    ''' Declared with the same engine AdvSearch type as AdvTrabajoPresup, so both expose the same
    ''' set of members and events.
    ''' </summary>
    Friend WithEvents AdvIDMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents MnuGuion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuAnalitica1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents ImageListAvance As System.Windows.Forms.ImageList
    Friend WithEvents mnuAltaDocumentos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVincularDocumentos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDocumentosRel As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAltaDocumentos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVincularDocumentos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDocumentosRel1 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' The two CheckBox fields and the later chkPeriodificable and chkAplicarSobreUltimo use the
    ''' engine CheckBox type. Their Checked state is separate from the Boolean fields declared
    ''' further down, which do not follow the boxes on their own.
    ''' </summary>
    Friend WithEvents chkPlanificarRecursosPorTareas As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents mnuArbolTrabajos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuArbolTrabajos1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lblQUnitaria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxQUnidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtCambioB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCambioB As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlConfigTipoMonedaHitos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblGestionMonedaHitos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraPeriodificacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents chkPeriodificable As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblPeridoPeriodificacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoPeriodoPeriodificacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxPeriodoPeriodificacion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cbxTipoPeriodoPeriodificacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkAplicarSobreUltimo As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblPorcIncrDecrPerido As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Each periodification command likewise has a counterpart with a 1 suffix, and that
    ''' counterpart is a separate object with its own events.
    ''' </summary>
    Friend WithEvents MnuGeneraVtosPeriodificados As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGenerarTrabajosPeriodificados As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuPeriodificaciones As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGenerarTrabajosPeriodificados1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGeneraVtosPeriodificados1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion8 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuPeriodificaciones1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuVerDesviaciones1 As Janus.Windows.UI.CommandBars.UICommand

#End Region

    ''' <summary>
    ''' These captions are compile-time constants. Because of Option Compare Text, a test such as
    ''' cnCOPIAROBRA = "copiar proyecto" gives True, since only case differs. Any change in spelling
    ''' or spacing still gives False.
    ''' </summary>
    Private Const cnCOPIAROBRA As String = "Copiar Proyecto"
    Private Const cnCOPIAROBRACONTROL As String = "Copiar Proyecto para Control"
    Private Const cnCOPIAROBRAFACTURACION As String = "Copiar Proyecto para Facturación"
    Private Const cnABRIRPRESUPUESTO As String = "Abrir Presupuesto"
    Private Const cnCOPIARCERTIFICACIONCLIENTE As String = "Copiar Certificación para Cliente"
    Private Const cnCOPIARCERTIFICACIONPRODUCCION As String = "Copiar Certificación para Producción"
    Private Const cnIMPORTARCERTIFICACION As String = "Importar Certificación"
    Private Const cnABRIRFACTURAVENTA As String = "Abrir Factura Venta"
    Private Const cnEXPEDICION As String = "Expedición"
    Private Const cnFACTURACION As String = "Facturación"
    Private Const cnABRIRMATERIAL As String = "Abrir Material"
    Private Const cnIMPORTARESTRUCTURA As String = "Importar Estructura"
    Private Const cnABRIRALBARANCOMPRA As String = "Abrir Albarán Compra"
    Private Const cnABRIRFACTURACOMPRA As String = "Abrir Factura Compra"
    Private Const cnABRIRCATEGORIAS As String = "Abrir Categoría"
    Private Const cnABRIRACTIVO As String = "Abrir Activo"

    ''' <summary>
    ''' Kept apart from the group above but declared the same way. The apostrophe inside each
    ''' literal needs no escaping, because VB delimits string literals only with double quotes.
    ''' </summary>
    Private Const cnGenerarOT As String = "Lanzamiento OT's"
    Private Const cnConsultaOT As String = "Resumen OT's"

#Region "Declaraciones"

    ''' <summary>
    ''' drTrabajos holds a row reference that is independent of dtTrabajos. Assigning a new table to
    ''' dtTrabajos neither clears nor updates drTrabajos, so the two have to be reset together when
    ''' the table is replaced.
    ''' </summary>
    Private dtTrabajos As DataTable
    Private drTrabajos As DataRow
    ''' <summary>
    ''' These totals are binary floating point and start at 0.0. Adding 0.1 and 0.2 gives
    ''' 0.30000000000000004 rather than 0.3, so an exact equality test on an accumulated total can
    ''' fail where a decimal sum would not.
    ''' </summary>
    Private mdblTotalPrev As Double
    Private mdblTotalPrevVenta As Double
    Private mdblTotalReal As Double
    Private mdblTotalFact As Double
    ''' <summary>
    ''' These strings start as Nothing, not as an empty string. Calling an instance member such as
    ''' Length or Split on one of them before it is assigned throws NullReferenceException.
    ''' </summary>
    Private mstrListaObrasEstructura As String
    Private mstrListaObrasCoste As String
    Private mstrDescHora As String
    Private mstrIDHora As String
    Private mstrEjercicioActual As String
    Private mstrIDUDMedida As String
    Private mstrIDCGestion As String
    ''' <summary>
    ''' These Integer fields start at 0 until they are assigned. Code that reads one before
    ''' assignment gets 0, not a missing-value marker.
    ''' </summary>
    Private mintIDObraSeleccionado As Integer
    Private mintRedondeoA As Integer
    Private intTrabajoActual As Integer
    ''' <summary>
    ''' Every Boolean flag from here to blnRecordStateChanged starts as False. A check made before
    ''' any code sets the flag therefore takes the False branch.
    ''' </summary>
    Private mblnGestionConstructoras As Boolean
    Private blnNoAcumular As Boolean
    Private blnChecked As Boolean
    Private blnPintarTrabajos As Boolean
    Private mblnAplicarMultinivel As Boolean
    Private mblnAnalitica As Boolean
    Private mblnRefresh As Boolean
    Private blnTabTiposCertificacionVisible As Boolean
    Private blnVerTrabajo As Boolean
    Private mSeleccionarNodoTrabajoDesdeGrid As Boolean
    Private blnRefreshArbol As Boolean
    Private blnRecordStateChanged As Boolean
    ' Para el control del botón de replanificación en el planificador de recursos
    Private mblnCambioFacturableTrabajo As Boolean
    ''' <summary>
    ''' These two flags start as False, like the one above them. No declaration here links their
    ''' values to mblnCambioFacturableTrabajo or to each other.
    ''' </summary>
    Private mblnCambioTipoFacturacion As Boolean
    Private mblnFacturablePorConceptos As Boolean


    ' Declaraciones para gridmanager
    Private ndTrabajos As ProviderNeededData
    ''' <summary>
    ''' None of the ProviderNeededData fields is created in these declarations. Each stays Nothing
    ''' until it is assigned, and dereferencing it before then throws NullReferenceException.
    ''' </summary>
    Private ndMateriales As ProviderNeededData
    Private ndMOD As ProviderNeededData
    Private ndCentros As ProviderNeededData
    Private ndGastos As ProviderNeededData
    Private ndVarios As ProviderNeededData
    Private ndMediciones As ProviderNeededData
    Private ndTrabajoOperario As ProviderNeededData
    Private ndAvance As ProviderNeededData

    ''' <summary>
    ''' These strings, like the ones declared earlier, start as Nothing. MakeBinding is a Boolean
    ''' that starts as False.
    ''' </summary>
    Private strTipoTrabajo As String
    Private strSubTipoTrabajo As String
    Private MakeBinding As Boolean
    ''' <summary>
    ''' mIDArticulo starts as Nothing. Because of Option Compare Text, any = comparison against it
    ''' ignores case.
    ''' </summary>
    Private mIDArticulo As String

#End Region


End Class
