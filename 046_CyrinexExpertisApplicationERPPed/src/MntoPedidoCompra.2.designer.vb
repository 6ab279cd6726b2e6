Partial Public Class MntoPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


    Public WithEvents LblRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbRecFinan As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblIVA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblRE As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbRE As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbImporteAlbaran As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblImpLineasSeg As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbImpTotalLineasRes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblBaseImponible As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbBaseImponible As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblProntoPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbDtoProntoPago As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FrmValidaciones As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ChkResponsableCompras As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkDepartamentoSolicitante As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents ChkResponsableCalidad As Cyrinex.Expertis.Engine.UI.CheckBox
    Friend WithEvents TabPageSeguimiento2 As Janus.Windows.UI.Tab.UITabPage
End Class
