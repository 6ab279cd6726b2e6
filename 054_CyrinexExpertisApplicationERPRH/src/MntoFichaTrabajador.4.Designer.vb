Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

Partial Public Class MntoFichaTrabajador
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Protected WithEvents txtPrefijoNSS As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents lblNSS As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cmbSexo As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblEdad As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ulEdad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents clbFechaNacimiento As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents txtLugarNacimiento As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents lblLugarNacimiento As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblFechaNacimiento As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblSexo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblIdPaisNacimiento As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ntbNHijos As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Protected WithEvents cmbIDEstadoCivil As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblIDEstadoCivil As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblNHijos As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblPorcentaje2 As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ntbGrado1 As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Protected WithEvents lblIDDiscapacidad As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ulDescDiscapacidad As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents advIDDiscapacidad As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblGrado1 As Cyrinex.Expertis.Engine.UI.Label

    Protected WithEvents FraBajaContrato As Cyrinex.Expertis.Engine.UI.Frame
    Protected WithEvents chkVigenteSubvencion As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected WithEvents lblInfoITAbierta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents chkContratoActivo As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected WithEvents cbxIDTipoBaja As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblTipoBaja As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblInformacion As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents TabPageSatisfaccion As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents pnlEncuesta As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents pnllblEncuesta As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents lblEncuesta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents GridEncuesta As Cyrinex.Expertis.Engine.UI.Grid

    Protected WithEvents Splitter3 As System.Windows.Forms.Splitter
    Protected WithEvents cbxCalendarioRef As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblCalendarioRef As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents pnlDimensiones As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents GridDimension As Cyrinex.Expertis.Engine.UI.Grid
    Protected WithEvents pnllblDimensiones As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents lblDimensiones As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents Splitter4 As System.Windows.Forms.Splitter
    Protected WithEvents pnlResultadoEncuesta As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents GridResultadoEncuesta As Cyrinex.Expertis.Engine.UI.Grid
    Protected WithEvents pnllblResultadoEncuesta As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents lblResultadoEncuesta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblFechaAlta As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents CtlContrato2 As ctlContrato
    Protected WithEvents btnFiltro1 As Janus.Windows.UI.CommandBars.UICommand
    Protected WithEvents TipoFiltro1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents cmbTipoDocIdentidad As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents LblTipoDocIdent As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtDNI As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents lblDocumento As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cmbIDColectivo As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblIDColectivo As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents GridIT As Cyrinex.Expertis.Engine.UI.Grid
    Protected WithEvents clbFechaAlta As Cyrinex.Expertis.Engine.UI.CalendarBox
End Class
