Option Compare Text

Partial Public Class MntoOT
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Friend WithEvents UlblOpResp As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvOpResp As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents ClbFechaRevision As Cyrinex.Expertis.Engine.UI.CalendarBox
    Friend WithEvents PrevenActivo As Cyrinex.Expertis.Engine.UI.Frame
    Friend WithEvents UlblDescRutaOT As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents LblOrden As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblRutaOT As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxCoeficiente As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents txtOrden As Cyrinex.Expertis.Engine.UI.TextBox
    Friend WithEvents lblHorasReal As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblHorasPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblImpPrev As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblActivoComp As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ulblActivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents lblHoraRealizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRealizacion As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblHoraSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaSolicitud As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaCierre As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaInicio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblFechaRevision As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblCoeficiente As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents nbxCosteParada As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents nbxContador As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents lblCosteParada As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents LblProyecto As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents AdvProyecto As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblCuentaCargo As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents UlblCuentaCargo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents AdvCuentaCargo As Cyrinex.Expertis.Engine.UI.AdvSearch
    Friend WithEvents lblContador As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents ullPreventivo As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Friend WithEvents txtIDRutaOT As Cyrinex.Expertis.Engine.UI.TextBox
End Class
