Partial Class BdgObraFinca
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents GridCentrosPrev As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageGastosPrev As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridGastosPrev As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageVariosPrev As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridVariosPrev As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents rbtControlObra As Cyrinex.Expertis.Engine.UI.RadioButton
    Friend WithEvents pnlVerControl As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents txtDescTrabajoControl As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblTrabajoControl As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents txtTrabajoControl As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents TabControl As Cyrinex.Expertis.Engine.UI.Tab
    Friend WithEvents TabPageMaterialesControl As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridMaterialControl As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageModControl As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridMODControl As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageCentrosControl As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridCentroControl As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageGastosControl As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GridGastosControl As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents TabPageVariosControl As Janus.Windows.UI.Tab.UITabPage
End Class
