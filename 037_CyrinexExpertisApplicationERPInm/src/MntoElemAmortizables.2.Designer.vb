Partial Public Class MntoElemAmortizables
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents ULblTipoElemento As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvTipoElemento As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ChkSubvencion As Cyrinex.Expertis.Engine.UI.CheckBox

    Public WithEvents ULblIDCentroGestion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDCentroGestion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblFechaCompra As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaCompra As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblDescElemento As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents CntIDElemento As Cyrinex.Expertis.Engine.UI.CounterTextBox
    Public WithEvents LblIDEstado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDEstado As Cyrinex.Expertis.Engine.UI.AdvSearch

    Public WithEvents LblIDGrupoAmort As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDGrupoAmort As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ULblIDActivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblIDInmovilizado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvIDInmovilizado As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents LblPorcenPrimerAño As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblBaja As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFechaBaja As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaBaja As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents FrmInfoAdicional As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents FrmBaja As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FrmPlusvalías As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents LblPlusvaliaTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbPlusvaliaTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblPlusvaliaNetoContable As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbPlusvaliaNetoContable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblPlusvaliaAmortizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbPlusvaliaAmortizado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents FrmDatosAmort As Cyrinex.Expertis.Engine.UI.Frame

    Public WithEvents LblValorAmortizado As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbValorAmortizado As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblNetoContable As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbNetoContable As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblValorTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbValorTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblValorTotalRevalElemA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbValorTotalRevalElemA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblValorResidualA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbValorResidualA As Cyrinex.Expertis.Engine.UI.NumericTextBox

    Public WithEvents LblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents LblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ClbFechaFin As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents BtnTablaAmortiz As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents SubGrid As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents ChkPorMeses As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents PnlComentarios As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TxtComentarios As Cyrinex.Expertis.Engine.UI.TextBox

    Public WithEvents SplitOtrosDatos As System.Windows.Forms.SplitContainer
    Public WithEvents SplitOtrosDatosFras As System.Windows.Forms.SplitContainer
    Public WithEvents FraComentarios As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents TabPagePICPlusvalias As Janus.Windows.UI.Tab.UITabPage

End Class
