Option Compare Text

Partial Public Class MntoOT
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Friend WithEvents lblEstadoFactura As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblImpReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblTotalParadaImpRes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalGastosReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalMatRes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Line1 As Janus.Windows.EditControls.UIGroupBox
    Friend WithEvents nbxTotalMODPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalMODHorasPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalGastosRes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalParadaHorasReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalParadaReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalContrataHorasReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalHorasPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalParadaPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalParadaHorasPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalRes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalHorasReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalContrataHorasPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalContrataPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalMatPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalMatReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalContrataRes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxTotalGastosPrev As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalMODHorasReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalMODReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxTotalContrataReal As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblTotalMODRes As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents GridDefecto As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridCausa As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents GridAccion As Cyrinex.Expertis.Engine.UI.Grid
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents AdvActivoComp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblPreventivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvPreventivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblPuntoAveria As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblPuntoAveria As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvPuntoAveria As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblActivo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvActivo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents FraRealizacion As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbxHoraRealizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaRealizacion As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FraSolicitud As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents cbxHoraSolicitud As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents ClbFechaSolicitud As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FraCierre As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ClbFechaCierre As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents FraInicio As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents ClbFechaInicio As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents lblFwiTexto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtTexto As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblNumRevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents TxtNRevision As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents LblOpSolicit As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblOpSolicit As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvOpSolicit As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents LblOpResp As Cyrinex.Expertis.Engine.UI.Label

#End Region

End Class
