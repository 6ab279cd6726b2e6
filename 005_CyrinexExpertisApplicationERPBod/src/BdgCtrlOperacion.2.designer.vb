Partial Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

    Public WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
    Public WithEvents SplitContainerTop As System.Windows.Forms.SplitContainer
    Public WithEvents FraCabecera As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents pnlEstado As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxEstado As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents NtbCantidadOF As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblCantidadOF As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDOrden As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblIDOrden As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents FrmImputGlobales As System.Windows.Forms.GroupBox
    Public WithEvents ChkImputacionMaterial As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents ChkImputacionCentro As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents ChkImputacionVarios As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents ChkImputacionMOD As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents NtbTotalPendiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbTotalDestino As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbTotalOrigen As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblTotalPendiente As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTotalDestino As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblTotalOrigen As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFecha As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFecha As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblDescAnalisis As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents UlblDescTipoOperacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDAnalisis As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents AdvIDTipoOperacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents CntNOperacion As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents lblAnalisis As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents lblTipoOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblNOperacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TbcOperaciones As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents TabPageReal As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents SplDepositos1 As System.Windows.Forms.SplitContainer
    Public WithEvents FrmOrigen As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents GrdOperacionOrigen As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents SplDepositos2 As System.Windows.Forms.SplitContainer
    Public WithEvents FrmDestino As Cyrinex.Expertis.Engine.UI.Frame
End Class
