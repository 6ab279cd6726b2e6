Imports Cyrinex.Expertis.Engine.UI
Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto
    Friend WithEvents MnuDeleteTrabajo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDeleteIncremento1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuNuevoConcepto1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuDesgloseTrabajo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuVerFichaTrabajo1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion2 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuGuion4 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents MnuADDIncremento1 As Janus.Windows.UI.CommandBars.UICommand
    Friend WithEvents rbtVerPresupuestoCompleto As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents pnlTrabajosCompleto As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents TvwObraCompleta As System.Windows.Forms.TreeView
    Friend WithEvents pnlVerTrabajosCompleto As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescTrabajoCompleto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoCompleto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoCompleto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents ImageListTrabajoCompleto As System.Windows.Forms.ImageList
    Friend WithEvents lblTipoIVA As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDiaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblMoneda As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCondicionPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblDescResponsable As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvResponsable As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblResponsable As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblQUnitaria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ntxQUnidad As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents MnuGuion3 As Janus.Windows.UI.CommandBars.UICommand
End Class
