Option Compare Text
Option Strict Off
Option Explicit On

Partial Public Class MntoFichaTrabajador
	Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
	
    Protected WithEvents ulDescOperarioSustituye As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents advIdOperarioSustituye As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents ulDatosSituacion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents ulDescCategoriaLaboral As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents lblCategoria As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxCausa As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblCausa As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblSustituyeA As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents TabPageSubvencion As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents pnlSubvencionTexto As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents txtTextoSubvencion As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents pnlSubvencionTop As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents lblTextoSubvencion As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ulDescSubvencion As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents advIdSubvencion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblIdSubvencion As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxFinSubvencion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents lblFinSubvencion As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxInicioSubvencion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents lblInicioSubvencion As Cyrinex.Expertis.Engine.UI.Label
	Protected WithEvents TabPageSS As Janus.Windows.UI.Tab.UITabPage
    Protected WithEvents pnlFichaContrato As Cyrinex.Expertis.Engine.UI.Panel
    Protected WithEvents lblPorcReduccionJornada As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ntbReduccionJornada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Protected WithEvents lblReduccionJornada As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ulDescOficioContrato As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents AdvIDOficioContrato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblOficioContrato As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxFechaFinContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents cbxFechaInicioContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblFechaFin As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ulDescContratoInem As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents advIdContratoInem As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblIdContratoInem As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxFechaIngresoContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
	Protected WithEvents lblFechaIngreso As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ulDescSeccionContrato As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents advIDSeccionContrato As Cyrinex.Expertis.Engine.UI.AdvSearch
	Protected WithEvents ulDescEmpresaContrato As Cyrinex.Expertis.Engine.UI.UnderLineLabel
	Protected WithEvents advIDEmpresaContrato As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblIDEmpresa As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblIDSeccion As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents ulDescEstado As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents chbSubvencionado As Cyrinex.Expertis.Engine.UI.CheckBox
    Protected WithEvents txtTextoBaja As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents lblTextoBaja As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxCausaBaja As Cyrinex.Expertis.Engine.UI.ComboBox
    Protected WithEvents lblCausaBaja As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents cbxFechaBajaContrato As Cyrinex.Expertis.Engine.UI.CalendarBox
    Protected WithEvents lblFechaBajaContrato As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents txtDuracionContrato As Cyrinex.Expertis.Engine.UI.TextBox
    Protected WithEvents ulDescContratoSS As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Protected WithEvents advIDContratoSS As Cyrinex.Expertis.Engine.UI.AdvSearch
    Protected WithEvents lblIDContratoSS As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblRazonContrato As Cyrinex.Expertis.Engine.UI.Label
    Protected WithEvents lblDuracionContrato As Cyrinex.Expertis.Engine.UI.Label
	
End Class
