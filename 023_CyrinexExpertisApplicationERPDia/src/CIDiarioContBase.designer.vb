Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Class CIDiarioContBase
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public WithEvents DiarioAnalitico1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ToggleDiario1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents Separator2 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents lblDescCContable As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents tbsEjercicio As Cyrinex.Expertis.Engine.UI.Tab
    Public WithEvents DiarioExportacion As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents DiarioExportacion1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents PanelTipoAutoMoneda As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblfwiTipoGeneracion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiTipoGeneracion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiIDTipoApunte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiIDTipoApunte As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents lblfwiMoneda As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents fwiMoneda As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents DiarioConsolidacion As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents DiarioConsolidacion1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ChkLimitarResul As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents DiarioConsolidacionAnalitico As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents DiarioConsolidacionAnalitico1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents PanelDescApunte As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblfwiDescApunte As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ImageList1 As System.Windows.Forms.ImageList
    Public WithEvents DiarioEliminacion As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents DiarioEliminacion1 As Janus.Windows.UI.CommandBars.UICommand
    Public WithEvents ChkNoMostrarValorCero As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents fwiDescApunte As Cyrinex.Expertis.Engine.UI.TextBox
End Class
End Namespace
