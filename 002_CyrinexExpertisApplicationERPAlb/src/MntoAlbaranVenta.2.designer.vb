Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

    Public WithEvents GridLineaAlbaran As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents FrmResEcon As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblCambioA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbCambioB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblCambioB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblImpTotalA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblImpTotalB As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents NtbCambioA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents ULblDescMonedaB As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ULblDescMonedaA As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents NtbImporteB As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents LblBancoPropio As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblCondicionPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblFormaPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblMoneda As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblDtoAlb As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblProntoPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblPorcenRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblPorcenDtoAlb As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblPorcenProntoPago As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LblRecFinan As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents ULblBancoPropio As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvBancoPropio As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ULblCondicionPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvCondicionPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ULblFormaPago As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvFormaPago As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents ULblMoneda As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents AdvMoneda As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents NtbDtoAlbaran As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbRecFinan As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbDtoProntoPago As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbImpRecFinan As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbIVA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbRE As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbImporteAlbaran As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbImpTotalLineasRes As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents NtbBaseImponible As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents FrmFactGeneradas As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents pnlSeguimiento As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents FrmAlbComp As Cyrinex.Expertis.Engine.UI.Frame
    Public WithEvents LblAlbAcomp As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents TxtAlbAcomp As Cyrinex.Expertis.Engine.UI.TextBox
    Public WithEvents TabPagePicVarios As Janus.Windows.UI.Tab.UITabPage
    Public WithEvents LblDescMonedaA As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents LineDescuentos As Janus.Windows.EditControls.UIGroupBox
    Public WithEvents PnlFactGeneradas As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents PnlEnvios As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents LblCentroGestion As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents PnlVarios As Cyrinex.Expertis.Engine.UI.Panel

#End Region

End Class
