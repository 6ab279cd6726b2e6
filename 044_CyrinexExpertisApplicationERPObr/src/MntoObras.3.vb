' Declares the controls of the MntoObras form as public WithEvents fields of this partial class,
' which inherits SimpleMnto; no logic lives here. Because each field is WithEvents, any Handles
' clause elsewhere in the class binds through it. Assigning a new instance to a field detaches
' those handlers from the old control and attaches them to the new one. Every field starts as
' Nothing, so its members cannot be used until an instance is assigned.
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Attributes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP
Imports Cyrinex.Expertis.Application.ERP.Obras.BE
Imports Cyrinex.Expertis.Application.ERP.GlobalActionsOffice
Partial Public Class MntoObras
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    ''' <summary>
    ''' The totals use NumericTextBox while the address fields below use plain TextBox, so code
    ''' reading these values should expect the numeric control type here.
    ''' </summary>
    Public WithEvents lblTotalVtoA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTotalVtoA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblTotalA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTotalA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Each Label is declared next to the input it captions; the names pair them, but nothing in
    ''' these declarations links a label to its box.
    ''' </summary>
    Public WithEvents lblDireccionObra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDireccionObra As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblProvinciaObra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtProvinciaObra As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblCodPostalObra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtCodPostalObra As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblPoblacionObra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtPoblacionObra As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' txtProvincia has no label field of its own, unlike txtProvinciaObra above it.
    ''' </summary>
    Public WithEvents txtProvincia As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' TabTrabajos comes from the engine UI library, while TabPageHitos below is a Janus UITabPage,
    ''' so code touching both must use each library's own members.
    ''' </summary>
    Public WithEvents TabTrabajos As Cyrinex.Expertis.Engine.UI.Tab
    ''' <summary>
    ''' A standard WinForms OpenFileDialog; its FileName is only meaningful after ShowDialog returns
    ''' DialogResult.OK.
    ''' </summary>
    Public WithEvents OpenDialog1 As System.Windows.Forms.OpenFileDialog
    Public WithEvents txtDescTrabajoPrev As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblTrabajoPrev As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtTrabajoPrev As Cyrinex.Expertis.Engine.UI.TextBox
    ''' <summary>
    ''' FraTotalObraPadre and Frame1 each group four total labels, and their names vary in the same
    ''' way.
    ''' </summary>
    Public WithEvents FraTotalObraPadre As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblFwTotalObraPresup As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalObraReal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalObraPresupVta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalObraFacturado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Frame1 As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblTotalObraHijaFacturado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalObraHijaReal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalObraHijaPresupVta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTotalObraHijaPresup As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' A plain WinForms TreeView rather than an engine control, so its content is managed through
    ''' its Nodes collection.
    ''' </summary>
    Public WithEvents tvwCostes As System.Windows.Forms.TreeView
    ''' <summary>
    ''' These four numeric boxes follow the same naming pattern as the total labels above.
    ''' </summary>
    Public WithEvents txtTotalCostePrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtTotalCosteReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtTotalCostePrevVta As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtTotalCosteFact As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Two engine radio buttons that share the naming prefix rbtVer, so handlers often react to
    ''' both.
    ''' </summary>
    Public WithEvents rbtVerGrid As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtVerFicha As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents TabPageHitos As Janus.Windows.UI.Tab.UITabPage
    ''' <summary>
    ''' AdvSearch fields, like AdvIDArticulo below, use the engine's search control rather than a
    ''' plain text box.
    ''' </summary>
    Public WithEvents AdvSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents FraSeguimiento As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents txtNivelTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblNivelTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraFechasTrabajo As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblFechaFinTrabajo As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Date inputs use the engine CalendarBox, declared in label-then-control pairs like the rest.
    ''' </summary>
    Public WithEvents cbxFechaFinTrabajo As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaInicioTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaInicioTrabajo As Cyrinex.Expertis.Engine.UI.CalendarBox
    ''' <summary>
    ''' cbxIDCentroGestion is declared without a companion label field.
    ''' </summary>
    Public WithEvents cbxIDCentroGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblNumPedido As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtNumPedido As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblSolapeAnt As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtSolapeAnt As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblSecuencia As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtSecuencia As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents lblDuracionPrev As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FraAvance As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents lblAvanceCalculado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAvanceCalculado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblAvanceEstimado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtAvanceEstimado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblQCertificada As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtQCertificada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    ''' <summary>
    ''' Both check boxes are declared without label fields.
    ''' </summary>
    Public WithEvents chkNoAcumular As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkFacturable As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
