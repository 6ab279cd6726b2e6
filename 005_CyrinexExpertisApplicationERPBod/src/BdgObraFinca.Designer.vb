Partial Public Class BdgObraFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Friend WithEvents lblIDArticulo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDescArticulo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvIDArticulo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblQCertificada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtQCertificada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents chkNoAcumular As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents chkFacturable As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents lblTipoFacturacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxTipoFacturacion As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblUDMedida As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblQPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCodTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents cbxIDUDMedida As Cyrinex.Expertis.Engine.UI.ComboBox
    Friend WithEvents lblImpUnitario As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtImpUnitario As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtQPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtDescTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTipoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSubTipoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtCodTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents pnlGridTrabajo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlFichaTrabajo As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents pnlFichaTrabajoTop As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtFacturadoTrabajo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtRealTrabajo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPrevistoVentaTrabajo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPrevistoTrabajo As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrevTrabajo As System.Windows.Forms.Label
    Friend WithEvents lblPrevVentaTrabajo As System.Windows.Forms.Label
    Friend WithEvents lblRealTrabajo As System.Windows.Forms.Label
    Friend WithEvents lblFactTrabajo As System.Windows.Forms.Label
    Friend WithEvents pnlFichaTrabajoFill As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtTextoTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTextoTrabajo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents FraImportesTrabajoFicha As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents FraImportesTrabajoGrid As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents txtFacturadoTrabajoGrid As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtRealTrabajoGrid As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPrevistoVentaTrabajoGrid As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPrevistoTrabajoGrid As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblPrevTrabajoGird As System.Windows.Forms.Label
    Friend WithEvents lblPrevVentaTrabajoGrid As System.Windows.Forms.Label
    Friend WithEvents lblRealTrabajoGrid As System.Windows.Forms.Label
    Friend WithEvents lblFactTrabajoGrid As System.Windows.Forms.Label
    Friend WithEvents txtDuracionPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents rbtPrevObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents TabPrevistos As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageMaterialesPrev As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridMaterialPrev As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageModPrev As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridMODPrev As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageCentrosPrev As Janus.Windows.UI.Tab.UITabPage

#End Region
End Class
