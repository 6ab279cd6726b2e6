Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Util
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Application.ERP.Obras

Partial Class MntoAlquiler
#Region " Código generado por el Diseñador de Windows Forms "


#End Region

    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    Friend WithEvents lblTextoInfo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSucursal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSucursal As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblDC As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtDC As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblNCuenta As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNCuenta As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblPoblacionClienteTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCPClienteTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblProvinciaTrabajoCliente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDireccionTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDtoClienteTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaActividad As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents txtTextoActividad As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtHoraActividad As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblHoraActividad As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTextoExternoTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTextoExternoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvOperarioTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblTipoSeguroImporte As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoSeguroImporte As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents chkTrabajoFacturable As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents txtPedidoCliente As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblFechaPrevEntregaTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaPrevEntregaTrabajo As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents rbtOperariosOServicio As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtHitosOServicio As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtOperariosAlquiler As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtHitosAlquiler As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtPorOServicio As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtMaterialAlquiler As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtMaterialOServicio As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents rbtPorAlquiler As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents TabPageIncidencias As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridIncidencias As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlVerArticulos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlConfigVerArticulos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblVerMateriales As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMaterial As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvMaterial As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents pnlConfigVerIncidencias As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents rbtIncidenciasOServicio As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents lblVerIncidencias As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents rbtIncidenciasAlquiler As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents GridMaterial As Cyrinex.Expertis.Engine.UI.Grid
End Class
