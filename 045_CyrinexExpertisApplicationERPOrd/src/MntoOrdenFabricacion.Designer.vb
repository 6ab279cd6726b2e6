Option Compare Text

Partial Public Class MntoOrdenFabricacion
  Inherits Engine.UI.SimpleMnto

    Public WithEvents GridAvance As Engine.UI.Grid
    Public WithEvents TxtTexto As Engine.UI.TextBox
    Public WithEvents NtbDudosas As Engine.UI.NumericTextBox
    Public WithEvents NtbQFabricar As Engine.UI.NumericTextBox
    Public WithEvents NtbQRechazada As Engine.UI.NumericTextBox
    Public WithEvents NtbQFabricada As Engine.UI.NumericTextBox
    Public WithEvents NtbQIniciada As Engine.UI.NumericTextBox
    Public WithEvents ClbFechaCreacion As Engine.UI.CalendarBox
    Public WithEvents ClbFechaFin As Engine.UI.CalendarBox
    Public WithEvents ClbFechaInicio As Engine.UI.CalendarBox
    Public WithEvents AdvIDCentroGestion As Engine.UI.AdvSearch
    Public WithEvents ChkReproceso As Engine.UI.CheckBox
    Public WithEvents TxtNivel As Engine.UI.TextBox
    Public WithEvents AdvIDAlmacen As Engine.UI.AdvSearch
    Public WithEvents AdvIDTipoRuta As Engine.UI.AdvSearch
    Public WithEvents AdvIDRuta As Engine.UI.AdvSearch
    Public WithEvents AdvIDEstructura As Engine.UI.AdvSearch
    Public WithEvents AdvIDTipoEstructura As Engine.UI.AdvSearch
    Public WithEvents ctbNOrden As Engine.UI.CounterTextBox
    Public WithEvents ulDescArticulo As Engine.UI.UnderLineLabel
    Public WithEvents advArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents cboEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents cboPrioridad As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents grxMateriales As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents grxOperaciones As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents grxUtillaje As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents grxOrigenes As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TxtFechaInicioProg As Engine.UI.CalendarBox
    Public WithEvents TxtFechaInicioReal As Engine.UI.CalendarBox
    Public WithEvents LblOFOrigen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FrmTexto As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents LblLote As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtLote As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents LblUbicacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtIDUbicacion As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TabPageOperacionesBdg As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Public WithEvents FraOperacionesPlanificadas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GridOpPlanificadas As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FraOperacionesReales As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GridOpReales As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents TxtFechaFinProg As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents TxtFechaFinReal As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiFechaFinReal As System.Windows.Forms.Label
    Friend WithEvents lblFwiFechaInicioReal As System.Windows.Forms.Label
    Public WithEvents FrmObservaciones As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents TxtObservaciones As Cyrinex.Expertis.Engine.UI.TextBox
End Class
