' Declares the controls, menu commands, caption constants and shared state of a maintenance form
' derived from SimpleMnto; no methods appear here, so the behaviour lives in other parts of this
' partial class and in subclasses. Controls are WithEvents fields, so event handlers elsewhere
' attach through Handles clauses. Option Compare Text makes the = operator and Like compare
' strings in this file without case sensitivity, using the text sort order. Most state is
' Protected, so subclasses share it, while two fields are Private and stay inside this class.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DN
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BC3
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Contab
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.ObraPresup
Imports Cyrinex.Expertis.Engine.UI.CommonClasses

Partial Public Class MntoObraPresup
    Inherits SimpleMnto

    'Requerido por el diseñador
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The totals come in label/NumericTextBox pairs; MOD, Centros, Gastos and Varios each have a
    ''' plain total and a "Venta" total, while Material has a single total.
    ''' </summary>
    Friend WithEvents lblTotalMaterial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalMaterial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalMODVenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalMODVenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalMOD As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalMOD As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalCentrosVenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalCentrosVenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalCentros As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalCentros As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalGastosVenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalGastosVenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalGastos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalVariosVenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalVariosVenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalVarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalVarios As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Each of the six categories (Mat, Mod, Centros, Gastos, Varios, Medicion) gets the same set:
    ''' a label, a RadioButton, a description TextBox, and a label with a code TextBox.
    ''' </summary>
    Friend WithEvents lblVerPresupMat As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtPresupMat As Cyrinex.Expertis.Engine.UI.RadioButton
    ''' <summary>
    ''' Only Material keeps its quantity box inside its category block; the Gastos, Varios and
    ''' Mediciones quantity boxes are declared further down.
    ''' </summary>
    Friend WithEvents txtQPresupTrabajoMat As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDescTrabajoMat As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoMat As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoMat As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblVerPresupMod As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtPresupMod As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents txtDescTrabajoMod As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoMod As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoMod As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblVerPresupCentros As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtPresupCentros As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents txtDescTrabajoCentros As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoCentro As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoCentros As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblVerPresupGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtPresupGastos As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents txtDescTrabajoGastos As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoGasto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoGastos As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblVerPresupVarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtPresupVarios As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents txtDescTrabajoVarios As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoVarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoVarios As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblVerPresupMedicion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtPresupMedicion As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents txtDescTrabajoMediciones As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoMedicion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoMedicion As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' The two panels and two frames are separate containers, so controls placed in one are laid
    ''' out independently of the other.
    ''' </summary>
    Friend WithEvents pnlFicha As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridGastos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridVarios As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlGridTrabajo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraImportesTrabajoGrid As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraImportesTrabajoFicha As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblTipoCoste As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblQPresupGastos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtQPresupTrabajoGastos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQPresupVarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtQPresupTrabajoVarios As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblQPresupMediciones As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtQPresupTrabajoMediciones As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Trabajos, Materiales, MOD, Centros, Gastos and Varios each have a grid; Mediciones has none
    ''' here.
    ''' </summary>
    Friend WithEvents GridMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCentros As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridMOD As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridTrabajos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblIncremento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIncremento As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' CheckBox next to the increment and margin boxes; its Checked state is read in other parts of
    ''' the class.
    ''' </summary>
    Friend WithEvents chkVerPorcentajes As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents txtMargenPresupTrabajo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxCentroGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    ''' <summary>
    ''' Janus UICommand fields; each is its own object, so a Click handler bound to one command does
    ''' not fire for any other.
    ''' </summary>
    Friend WithEvents MnuNuevoTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuNuevoTrabajoIncremento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteIncremento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuADDIncremento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuNuevoConcepto As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDesgloseTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuVerFichaTrabajo As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Context menu holding the presupuesto commands.
    ''' </summary>
    Friend WithEvents MenuPresupuestos As Janus.Windows.UI.CommandBars.UIContextMenu
    ''' <summary>
    ''' Second set of commands with the same base names as the ones above; handlers must name these
    ''' fields explicitly, because a Handles clause on MnuNuevoTrabajo does not cover
    ''' MnuNuevoTrabajo1.
    ''' </summary>
    Friend WithEvents MnuNuevoTrabajo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuNuevoTrabajoIncremento1 As Janus.Windows.UI.CommandBars.UICommand

    ''' <summary>
    ''' Menu captions declared Protected Const so subclasses reuse the same strings; under Option
    ''' Compare Text a caption compared with = matches even if its letter case differs.
    ''' </summary>
    Protected Const cnPRESUPENOBRA As String = "Convertir Presupuesto en Proyecto"
    Protected Const cnADDPRESUPENOBRA As String = "Añadir Presupuesto en Proyecto"
    Protected Const cnBC3 As String = "Importar de fichero BC3"
    Protected Const cnABRIRPROYECTO As String = "Abrir Proyecto"
    Protected Const cnABRIRMATERIAL As String = "Abrir Material"
    Protected Const cnIMPORTARESTRUCTURA As String = "Importar Estructura"
    Protected Const cnNUEVOTRABAJO As String = "Nuevo Trabajo"

    ''' <summary>
    ''' Both start as Nothing, so code must assign them before reading columns or rows.
    ''' </summary>
    Protected dtTrabajos As DataTable, drTrabajos As DataRow
    ''' <summary>
    ''' Three flags on one line; like every Boolean field here they begin False.
    ''' </summary>
    Protected mblnGestionConstructoras As Boolean, blnNoAcumular As Boolean, blnChecked As Boolean
    Protected blnPintarTrabajos As Boolean
    Protected mblnAplicarMultinivel As Boolean
    ''' <summary>
    ''' Seven ProviderNeededData fields, one for each of Trabajos, Materiales, MOD, Centros, Gastos,
    ''' Varios and Mediciones; each starts as Nothing.
    ''' </summary>
    Protected ndTrabajos As ProviderNeededData, _
    ndMateriales As ProviderNeededData, _
    ndMOD As ProviderNeededData, ndCentros As ProviderNeededData, _
    ndGastos As ProviderNeededData, ndVarios As ProviderNeededData, _
    ndMediciones As ProviderNeededData

    ''' <summary>
    ''' String fields start as Nothing, not as an empty string, until something assigns them.
    ''' </summary>
    Protected mstrIDHora As String, mstrDescHora As String, mstrIDCGestion As String, _
    mstrIDUDMedida As String

    ''' <summary>
    ''' Flag fields that read False until set by the form's event code.
    ''' </summary>
    Protected blnRefreshArbol As Boolean
    Protected blnRecordStateChanged As Boolean
    Protected mSeleccionarNodoTrabajoDesdeGrid As Boolean
    ''' <summary>
    ''' Starts at 0, the same value as the first row index, so the default cannot be told apart from
    ''' a real selection of row 0.
    ''' </summary>
    Protected intTrabajoActual As Integer
    ''' <summary>
    ''' mIDArticuloConfig starts as Nothing and mblnAbrirEvaluador starts as False.
    ''' </summary>
    Protected mIDArticuloConfig As String, mblnAbrirEvaluador As Boolean
    Protected mOriginalValueArticulo As String
    ''' <summary>
    ''' Private, so subclasses cannot read it. It is declared Integer, so it holds whole numbers
    ''' only.
    ''' </summary>
    Private mOriginalValueQPresup As Integer
    ''' <summary>
    ''' Protected String that starts as Nothing until it is set.
    ''' </summary>
    Protected mOriginalCodTrabajo As String
    ''' <summary>
    ''' Private like the quantity field above, so only this class can read or change it.
    ''' </summary>
    Private mOriginalIDTrabajoPresup As String

    ''' <summary>
    ''' Integer that also defaults to 0, a valid row index, so a stored 0 is ambiguous in the same
    ''' way.
    ''' </summary>
    Protected mintRow As Integer

    ''' <summary>
    ''' Four permission flags for the Trabajos data, one each for read, insert, update and delete;
    ''' all four are False when the form is constructed.
    ''' </summary>
    Protected mDenyReadTrabajos As Boolean
    Protected mDenyInsertTrabajos As Boolean
    Protected mDenyUpdateTrabajos As Boolean
    Protected mDenyDeleteTrabajos As Boolean

    'Private o Protected
    Protected MakeBinding As Boolean

End Class
