Partial Public Class BdgDgrmFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents lblSuperficieViñedoTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridDetalleTrabajos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents pnlColorPendiente As System.Windows.Forms.Panel
    Friend WithEvents pnlColorTerminado As System.Windows.Forms.Panel
    Friend WithEvents lblColorPendiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblColorTerminado As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSuperficieTerminada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblSuperficieTotal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtSVPantalla As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtSVTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPorcSVPantalla As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtPorcSVTotal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtSVPantallaTerminada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtSVTotalTerminada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtValorTotalSuperficiesPantalla As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents pnlTratamientos As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel1 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Panel2 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents uSubtipotrabajo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents advSubtipoTrabajo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents GridTratamientos As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents txtTipoTrabajo As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents txtTipoObra As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TratamientosTrw As System.Windows.Forms.TreeView
    Friend WithEvents btnAceptarParte As Cyrinex.Expertis.Engine.UI.Button
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents MnuAgregarParte As System.Windows.Forms.MenuItem
    Friend WithEvents Panel3 As Cyrinex.Expertis.Engine.UI.Panel

End Class
