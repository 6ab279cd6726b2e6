Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents CmbCentroGestion As Cyrinex.Expertis.Engine.UI.ComboBox
    Public WithEvents NtbImporteA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblImpTotal As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblImpRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblRE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblImpLineasSeg As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblBaseImponible As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TvFacturasGeneradas As System.Windows.Forms.TreeView
    Public WithEvents ImgList As System.Windows.Forms.ImageList

End Class
