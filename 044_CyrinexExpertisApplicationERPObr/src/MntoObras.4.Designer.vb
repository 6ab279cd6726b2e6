Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses


Partial Public Class MntoObras
    Inherits SimpleMnto

    Public WithEvents lblTipoIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents AdvIDTipoIVA As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblCambioA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtCambioA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents ulDescMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents rbtPorNivelTrabajos As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtPorTrabajosObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtPorNivelPrev As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtPorMultinivelTrabajos As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtPorMultinivelPrev As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtMultinivelControl As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents txtImpPrevVentaA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtImpPrevA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents FraArbol As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents rbtMinimizarTree As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents rbtMaximizarTree As Cyrinex.Expertis.Engine.UI.RadioButton
    Public WithEvents lblEstadoDistintoDE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxEstadoDistintoDE As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents TvwTrabajos As System.Windows.Forms.TreeView
    Public WithEvents cboTipoRetencionImpuestos As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblTipoLinea As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxTipoLinea As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblPeriodo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxTipoPeriodo As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents txtPeriodo As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents GridCertificacionMedicion As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents AdvSubSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents lblSubSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents Label7 As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtMargenTrabajoFicha As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents lblImpUnitarioVta As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TabCobrosPagos As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents pnlVerCertificacion As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblNumCertificacion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents chkVerUltimaCertificacion As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents AdvSearchCertificacion As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents TabTiposCertificacion As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents UiTabCliente As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents UiTabProduccion As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents GridCertificacion As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents UiTabClienteProduccion As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents cbxTipoCertificacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblVerCertificacionPor As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents optCertificacionPorTrabajo As Cyrinex.Expertis.Engine.UI.RadioButton

End Class
