Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.GridEX

Partial Public Class MntoObras
    Inherits SimpleMnto

    Friend WithEvents GridMediciones As Global.Cyrinex.Expertis.Engine.UI.Grid

    Friend WithEvents lblTotalMedicion As Global.Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTotalMedicion As Global.Cyrinex.Expertis.Engine.UI.NumericTextBox

    Friend WithEvents TabPageControlMediciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents TabPageMediciones As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents FraImportesMedicionesPrev As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents pnlCertificacionTrabajo As Global.Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlLabelCertificacionTrabajo As Global.Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblCertificacionTrabajo As Global.Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents pnlLabelObraCertificacion As Global.Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblCertificacion As Global.Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents pnlCertificacion As Global.Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblQPrevPrev As Global.Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtQPrevTrabajo As Global.Cyrinex.Expertis.Engine.UI.NumericTextBox

    Friend WithEvents lblClaseObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDClase As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents TabPageProveedor As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Panel1 As Global.Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents FraRetencion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents lblFechaRetencion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaRetencion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblRetencion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtRetencion As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTipoRetencion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoRetencion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblGridCostes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNivel As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtNivel As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblObraPadre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblNumeroPedido As Expertis.Engine.UI.Label
    Friend WithEvents txtNumeroPedido As Expertis.Engine.UI.TextBox
    Friend WithEvents lblFechaObra As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxFechaObra As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblURLContrato As Expertis.Engine.UI.Label
    Friend WithEvents lblNumPresup As Expertis.Engine.UI.Label
    Friend WithEvents txtNumPresup As Expertis.Engine.UI.TextBox
End Class
