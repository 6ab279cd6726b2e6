' Declares the fields of one part of a maintenance form that inherits SimpleMnto: WithEvents
' references to its controls and command-bar commands, then private state fields. Option Compare
' Text applies per source file, so each =, <>, Like and Select Case string comparison written in
' this file ignores case, while other parts of the partial class keep their own setting. No field
' is initialised here, so each reference is Nothing, each Boolean False and the Integer 0 until
' other code assigns it. The controls mix Cyrinex Engine.UI wrappers, Janus tab and command-bar
' types, and plain Windows Forms types, so the members available depend on each declared type.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Consts
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.GlobalActions

Imports Cyrinex.Expertis.Application.ERP.XCalendar
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio

Partial Public Class MntoAlquiler
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    ''' <summary>
    ''' Private, unlike the Friend control fields, so only code inside this class can reach it; it
    ''' is Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#Region "ConstantsDetail"
#End Region

#Region "Constants"


#End Region

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' WithEvents lets any part of this partial class attach handlers through Handles clauses.
    ''' Assigning a different control to one of these fields moves those handlers to the new
    ''' instance, and setting it to Nothing detaches them.
    ''' </summary>
    Friend WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    ''' <summary>
    ''' OpenDialog1, the Splitter controls, TvwTrabajos and pnlCliente use System.Windows.Forms
    ''' types directly rather than Engine.UI wrappers. Through these fields only the standard
    ''' Windows Forms members are available.
    ''' </summary>
    Friend WithEvents OpenDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents pnlTrabajos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraCriterios As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents rbtVerGrid As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtVerFicha As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents FraArbol As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents rbtMinimizarTree As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtMaximizarTree As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblEstadoDistintoDE As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoDistintoDE As Cyrinex.Expertis.Engine.UI.ComboBox
    ''' <summary>
    ''' TabAlquiler is an Engine.UI.Tab, but its pages are Janus UITabPage objects, so page-level
    ''' properties and events come from the Janus type rather than an Engine.UI wrapper; TabTrabajos
    ''' and its page follow the same split.
    ''' </summary>
    Friend WithEvents TabAlquiler As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageCabeceraAlquiler As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageOrdenes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageCondiciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageRepresentantes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageActividades As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents lblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDCentroGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents advIDClasificacionObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDAlmacen As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents advIDObraCalendario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraClientes As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ntbDtoComercial As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtCifCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPoblacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtPoblacion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCodPostal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodPostal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblProvincia As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDireccion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDireccion As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescCliente As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblCifCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDtoComercial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTipoObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulDescTipoObra As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents FraFechas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaAlquiler As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaAlquiler As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents AdvIDTipoObra As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblAlbaranValorado As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents lblClienteGenerico As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' GridRepresentantes, GridActividades, GridRecursos, GridSegurosTarifas and
    ''' GridSegurosExcesoContadores are separate Grid fields, so a Handles clause naming one grid's
    ''' event does not cover the others.
    ''' </summary>
    Friend WithEvents GridRepresentantes As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridActividades As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageRecursos As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridRecursos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridSegurosTarifas As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents lblTarifas As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlSeguros As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents GridSegurosExcesoContadores As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnLabellSeguros As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblFianzaObligatoria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblOServicioFind As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' A Windows Forms Splitter resizes the control docked to the same edge just ahead of it in the
    ''' z-order, so changing the docking or child order of its neighbouring panels changes what it
    ''' resizes.
    ''' </summary>
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents TabTrabajos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageDetalleOrdenes As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents pnlFichaTrabajo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlFichaTrabajoFill As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtTextoTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents lblTextoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlFichaTrabajoTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents chkTraspasada As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents FraFianzas As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraDatosCliente As Cyrinex.Expertis.Engine.UI.Frame
    ''' <summary>
    ''' In this form the cmb prefix marks Button controls, and cbx is used for both ComboBox and
    ''' CalendarBox controls. Go by the declared type, not the prefix.
    ''' </summary>
    Friend WithEvents cmbSearchIDDireccion As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents FraCRM As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents lblAtendidoPor As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents lblTextoContacto As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents lblPersonaContacto As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents FraFacturacion As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents lblTipoFacturacionAlquiler As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents cbxTipoFactAlquiler As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents lblTipoFacturacion As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents cbxTipoFacturacion As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents lblImporte As Cyrinex.Expertis.Engine.UI.Label
	''' <summary>
	''' txtImporte has the txt prefix of the plain TextBox fields but is a NumericTextBox, like
	''' ntbDtoComercial.
	''' </summary>
	Friend WithEvents txtImporte As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents cmbVerPedidoCliente As Cyrinex.Expertis.Engine.UI.Button
	Friend WithEvents lblPedidoCliente As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents txtNivelTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
	Friend WithEvents lblNivelTrabajo As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents lblCentroGestionTrabajo As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents cbxCentroGestionTrabajo As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents FraFechasTrabajo As Cyrinex.Expertis.Engine.UI.Frame
	Friend WithEvents lblFechaOrden As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents cbxFechaOrdenTrabajo As Cyrinex.Expertis.Engine.UI.CalendarBox
	Friend WithEvents lblFechaFinTrabajo As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents cbxFechaFinTrabajo As Cyrinex.Expertis.Engine.UI.CalendarBox
	Friend WithEvents lblFechaInicioTrabajo As Cyrinex.Expertis.Engine.UI.Label
	Friend WithEvents cbxFechaInicioTrabajo As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblEstadoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxEstadoTrabajo As Cyrinex.Expertis.Engine.UI.ComboBox
	Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' lblDescArticulo has the lbl prefix of the Label fields but is an UnderLineLabel, like
    ''' ulDescCliente and ulDescTipoObra.
    ''' </summary>
    Friend WithEvents lblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
	Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch

    ''' <summary>
    ''' These command fields are Janus command-bar objects rather than Engine.UI controls, so their
    ''' events and properties come from the Janus library.
    ''' </summary>
    Friend WithEvents mnuGeneraHitos As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuIncidencias As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSeguimiento As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAlbaran As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSalidaRetorno As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' Each action command above has a twin with a 2 suffix. They are separate WithEvents fields,
    ''' so a Handles clause, Enabled change or Visible change on one does not reach its twin. Change
    ''' both to keep them matching.
    ''' </summary>
    Friend WithEvents MnuNuevaOrden2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteOrden2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRetornoAvisos2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuRetornoMaterial2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuPrefacturacion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuFacturacion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuADDFianza2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuDeleteFianza2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuGeneraHitos2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuIncidencias2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSeguimiento2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuAlbaran2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents mnuSalidaRetorno2 As Janus.Windows.UI.CommandBars.UICommand
    ''' <summary>
    ''' MnuGuion through MnuGuion5 are five distinct fields whose numerals do not tie them together;
    ''' a Handles clause or property change on one reaches none of the others.
    ''' </summary>
    Friend WithEvents MnuGuion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion3 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion5 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents pnlFianzaObligatoria As Cyrinex.Expertis.Engine.UI.Panel
    ''' <summary>
    ''' Each node's Tag in a TreeView is typed Object, so anything stored there has to be cast back
    ''' to its real type when read.
    ''' </summary>
    Friend WithEvents TvwTrabajos As System.Windows.Forms.TreeView
    Friend WithEvents txtIDEmpresa As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents MenuAlquiler As Janus.Windows.UI.CommandBars.UIContextMenu
#End Region

#Region "Variables propias"
    ''' <summary>
    ''' Both hold the warehouse ID as a String and are Nothing until assigned. VB's = operator
    ''' treats Nothing as equal to a zero-length string, so comparing them cannot tell an unset
    ''' field from a blank one. In this file that comparison also ignores case.
    ''' </summary>
    Private mIDAlmacenOld As String
    ''' <summary>
    ''' dtTrabajos and mTransferencias are Nothing until assigned; reading Rows or Columns on either
    ''' before then throws NullReferenceException.
    ''' </summary>
    Private dtTrabajos As DataTable
    Private mTransferencias As DataTable
    ''' <summary>
    ''' A single DataRow reference kept apart from dtTrabajos. Member access on it while it is still
    ''' Nothing throws NullReferenceException.
    ''' </summary>
    Private drTrabajos As DataRow
	''' <summary>
	''' These String fields start as Nothing. Len on Nothing returns 0, but calling an instance
	''' member such as Length or Trim on Nothing throws NullReferenceException.
	''' </summary>
	Private mstrEjercicioActual As String
    Private mIDAlmacen As String
  Private mstrIdArticuloFactura As String
  Private mstrAlbaranDeposito As String
  ''' <summary>
  ''' Every Boolean field from here down starts False, so code that reads one before setting it sees
  ''' False rather than an unset marker.
  ''' </summary>
  Private mblnCentroGestion As Boolean
  Private mblnCentroGestionTrabajo As Boolean
  Private blnPintarTrabajos As Boolean
  Private blnChecked As Boolean
  Private mbTransAutoAlquiler As Boolean
  Private blnVerTrabajo As Boolean
  ''' <summary>
  ''' Starts at 0 until assigned, so 0 cannot be told apart from a value never set.
  ''' </summary>
  Private intTrabajoActual As Integer
  Private blnRefreshArbol As Boolean
  Private blnRecordStateChanged As Boolean
  ''' <summary>
  ''' Nothing until assigned; reading any member of it before then throws NullReferenceException.
  ''' </summary>
  Private mMonedaA As Cyrinex.Expertis.Business.General.MonedaInfo
  ''' <summary>
  ''' A Boolean field despite its verb-like name, not a method; it starts False.
  ''' </summary>
  Private MakeBinding As Boolean
  ''' <summary>
  ''' Dim at class level declares a Private field, the same access as the Private fields around it.
  ''' </summary>
  Dim mTransferenciaGenerada As Boolean

#End Region

End Class
