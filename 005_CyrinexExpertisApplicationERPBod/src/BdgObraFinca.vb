' Declares the control references and private state of BdgObraFinca, a partial class that inherits
' SimpleMnto; no method bodies are part of these declarations, so every field here starts at its
' language default (Nothing for objects and strings, 0 for Integer, False for Boolean,
' Date.MinValue for Date) until some member assigns it. All partial declarations of a class
' compile into one type, so these fields are state shared by every member in every part of
' BdgObraFinca. The controls are declared Friend WithEvents, so members of the class can attach
' handlers with Handles clauses and code anywhere in the same assembly can reach them. Option
' Compare Text sets the default string comparison for this source file only, making =, <, > and
' Like here compare text without regard to case.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.UI.DataTypeConstants
Imports Cyrinex.Expertis.Engine.UI.UIConstants
Imports Cyrinex.Expertis.Engine.UI.Complex
Imports Cyrinex.ExceptionManagement
Imports System.Math


#End Region
Partial Public Class BdgObraFinca
    Inherits SimpleMnto

#Region "Additional Declarations"
    ''' <summary>
    ''' Typed as the general IContainer interface from System.ComponentModel; the declaration
    ''' creates no container, so the field holds Nothing until assigned, and calling Dispose or Add
    ''' on it before that throws a NullReferenceException.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
#End Region

#Region "Controles"
    ''' <summary>
    ''' Every control field below is WithEvents: assigning a new instance to the field moves all
    ''' Handles-bound handlers from the old instance to the new one, and assigning Nothing detaches
    ''' them. Code that swaps a control must therefore assign through the field, because a control
    ''' only added to a parent's Controls collection gets no Handles-bound handlers.
    ''' </summary>
    Friend WithEvents PnlCabecera As System.Windows.Forms.Panel
    Friend WithEvents txtDescObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents txtNObra As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TabObras As Cyrinex.Expertis.Engine.UI.Tab
    ''' <summary>
    ''' The tab pages are typed directly as Janus.Windows.UI.Tab.UITabPage rather than as an engine
    ''' wrapper, so the members available on them are those of that library type, while TabObras and
    ''' TabTrabajos use the engine's own Tab type.
    ''' </summary>
    Friend WithEvents TabPageCabeceraObra As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents pnlCliente As System.Windows.Forms.Panel
    Friend WithEvents TabPageTrabajos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlTrabajos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents TabPageDetalleTrabajos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPagePrevistos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageControl As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageTareas As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlVerPrevistos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraTotalesPrev As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblTotalPrevVenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraTotalesReal As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblTotalFacturado As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' The totals boxes are all NumericTextBox fields, each a separate reference, so writing a
    ''' value to one has no effect on any other unless some member copies it across.
    ''' </summary>
    Friend WithEvents txtTotalFacturado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalPrevVenta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtTotalPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalControl As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents pnlTotalesHitos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTotalVtoA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalVtoA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents TabTrabajos As Cyrinex.Expertis.Engine.UI.Tab
    ''' <summary>
    ''' An OpenFileDialog only returns the path the user picks from ShowDialog and opens no file
    ''' itself; because the field is WithEvents, a FileOk handler can reject the choice by setting
    ''' Cancel on its CancelEventArgs.
    ''' </summary>
    Friend WithEvents OpenDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtDescTrabajoPrev As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoPrev As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TabPageHitos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents AdvSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents AdvTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraSeguimiento As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtNivelTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNivelTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraFechasTrabajo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaFinTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFinTrabajo As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicioTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicioTrabajo As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents cbxIDCentroGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblNumPedido As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNumPedido As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSolapeAnt As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSolapeAnt As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblSecuencia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSecuencia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDuracionPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraAvance As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblAvanceCalculado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAvanceCalculado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblAvanceEstimado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtAvanceEstimado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents GridVariosControl As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents rbtHitosTrabajo As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtHitosObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents pnlVerHitos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescTrabajoHitos As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoHitos As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoHitos As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridVencimientos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents rbtTareasTrabajo As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtTareasObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents pnlVerTareas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescTrabajoTareas As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoTareas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoTareas As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridTareas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents rbtOperariosTrabajo As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtOperariosObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents pnlVerOperarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescTrabajoOperarios As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoOperarios As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoOperarios As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents GridOperariosTrabajo As Cyrinex.Expertis.Engine.UI.Grid
    ''' <summary>
    ''' These lblVer labels, like Label7 further down, are plain System.Windows.Forms.Label rather
    ''' than the engine Label used for the other captions, so only the standard Label members apply
    ''' to them.
    ''' </summary>
    Friend WithEvents lblVerPrevistos As System.Windows.Forms.Label
    Friend WithEvents lblVerControl As System.Windows.Forms.Label
    Friend WithEvents lblVerHitos As System.Windows.Forms.Label
    Friend WithEvents lblVerTareas As System.Windows.Forms.Label
    Friend WithEvents lblVerOperarios As System.Windows.Forms.Label
    Friend WithEvents pnlConfigVerPrevistos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerControl As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerHitos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerTareas As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerOperarios As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlVerTrabajosGrid As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescTrabajoGrid As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoGrid As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoGrid As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlConfigVerTrabajos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblVerTrabajos As System.Windows.Forms.Label
    Friend WithEvents GridTrabajos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblQPrevPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtQPrevTrabajo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoCoste As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblQPrevResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblQReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtQReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtQPrevResponsable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents rbtPorNivelTrabajos As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtPorTrabajosObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtPorNivelPrev As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtNivelControl As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtPorMultinivelTrabajos As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtPorMultinivelPrev As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtMultinivelControl As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents FraArbol As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents rbtMinimizarTree As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtMaximizarTree As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblEstadoDistintoDE As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoDistintoDE As Cyrinex.Expertis.Engine.UI.ComboBox
    ''' <summary>
    ''' TvwTrabajos is a standard Windows Forms TreeView, so its items are reached through Nodes and
    ''' SelectedNode, and as a WithEvents field it can take handlers such as AfterSelect through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents TvwTrabajos As System.Windows.Forms.TreeView
    Friend WithEvents lblTipoLinea As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoLinea As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents AdvSubSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblSubSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMargenTrabajoFicha As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblImpUnitarioVta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImpUnitarioVta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCentroGestionTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblEstadoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoTrabajo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblEstadoFacturaTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoFacturaTrabajo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblTrabajoPresup As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvTrabajoPresup As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblIncremento As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtIncremento As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' MnuNuevoTrabajo and MnuNuevoTrabajo1, like the other numbered command pairs below, are
    ''' distinct UICommand fields, so a handler bound with Handles to one does not run for the other
    ''' unless its Handles clause names both.
    ''' </summary>
    Friend WithEvents MnuNuevoTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents TabPageOficios As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblNivel As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNivel As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblObraPadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvIDObraPadre As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlObservacines As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' An ImageList holds its images in a collection addressed by index or by key, and a control
    ''' that points at it shows an image only for an index or key that exists in that collection.
    ''' </summary>
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    ''' <summary>
    ''' MenuObras is a Janus UIContextMenu field and, like the command fields, stays Nothing until
    ''' assigned; the UICommand fields are references of their own, separate from this menu field.
    ''' </summary>
    Friend WithEvents MenuObras As Janus.Windows.UI.CommandBars.UIContextMenu
    Friend WithEvents MnuNuevoTrabajo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents Separator As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteTrabajo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGenSub As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGenSub1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDetalleTrabajo As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDetalleTrabajo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents lblTipoObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescTipoObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDTipoObra As Cyrinex.Expertis.Engine.UI.AdvSearch
#End Region

#Region "Variables"
    ''' <summary>
    ''' dtTrabajos and drTrabajos are independent fields: nothing in these declarations ties
    ''' drTrabajos to a row of dtTrabajos, and both stay Nothing until assigned, so reading Rows or
    ''' an item from either before then throws a NullReferenceException.
    ''' </summary>
    Private dtTrabajos As System.Data.DataTable
    Private drTrabajos As System.Data.DataRow
    ''' <summary>
    ''' These String fields start as Nothing, not as an empty string. String.IsNullOrEmpty treats
    ''' both as empty, while a call such as Length or Trim on an unassigned one throws.
    ''' </summary>
    Private mstrIDOperario As String
    Private strDescOperario As String
    Private mstrDescHora As String
    Private mstrIDHora As String
    Private mstrEjercicioActual As String
    Private mstrIDUDMedida As String
    ''' <summary>
    ''' The Integer fields start at 0, so reading mintIDObraSeleccionado, mintRedondeoA,
    ''' intTrabajoActual or Trabajo before any assignment returns 0, which cannot be told apart from
    ''' an explicitly stored 0.
    ''' </summary>
    Private mintIDObraSeleccionado As Integer
    Private mintRedondeoA As Integer
    Private intTrabajoActual As Integer
    Private Trabajo As Integer
    ''' <summary>
    ''' Each Boolean flag here starts False, and since all are fields of the single partial type, a
    ''' value set by a member in any part of the class is what every other member then reads; a flag
    ''' set True stays True until some member sets it back.
    ''' </summary>
    Private blnNoAcumular As Boolean
    Private blnChecked As Boolean
    Private blnPintarTrabajos As Boolean
    Private blnNoBinding As Boolean
    Private mblnAplicarMultinivel As Boolean
    Private mblnRefresh As Boolean
    Private blnVerTrabajo As Boolean
    Private blnRefreshArbol As Boolean
    Private blnRecordStateChanged As Boolean
    ''' <summary>
    ''' FechaTrabajo is a value-type Date, so it is never Nothing: unassigned it holds
    ''' Date.MinValue, and assigning Nothing to it also stores Date.MinValue, so a test against
    ''' Nothing with Is cannot detect an unset value.
    ''' </summary>
    Private FechaTrabajo As Date
    ''' <summary>
    ''' The seven ProviderNeededData fields are separate references, each Nothing until assigned;
    ''' setting one leaves the other six unchanged, and none is created by these declarations.
    ''' </summary>
    Private ndTrabajos As Cyrinex.Expertis.Engine.UI.ProviderNeededData
    Private ndMateriales As Cyrinex.Expertis.Engine.UI.ProviderNeededData
    Private ndMOD As Cyrinex.Expertis.Engine.UI.ProviderNeededData
    Private ndCentros As Cyrinex.Expertis.Engine.UI.ProviderNeededData
    Private ndGastos As Cyrinex.Expertis.Engine.UI.ProviderNeededData
    Private ndVarios As Cyrinex.Expertis.Engine.UI.ProviderNeededData
    Private ndOficios As Cyrinex.Expertis.Engine.UI.ProviderNeededData
    ''' <summary>
    ''' MakeBinding is a further Boolean that, like the flags above, starts False, and it is a
    ''' separate field from blnNoBinding, so setting one leaves the other as it was.
    ''' </summary>
    Private MakeBinding As Boolean
    ''' <summary>
    ''' mIDObra is Protected rather than Private, so classes that derive from BdgObraFinca can read
    ''' and write it directly; as an Integer it starts at 0 and holds 0 until some member assigns
    ''' it.
    ''' </summary>
    Protected mIDObra As Integer
#End Region

End Class
