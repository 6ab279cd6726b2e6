Option Compare Text

Partial Public Class UsrGroupPanel
    Inherits System.Windows.Forms.UserControl

#Region " Código generado por el Diseñador de Windows Forms "

    Public WithEvents lblCosteEstandarUlt As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents cbxFechaCalculoUlt As Cyrinex.Expertis.Engine.UI.CalendarBox
    Public WithEvents lblFechaCalculoUlt As Cyrinex.Expertis.Engine.UI.Label
    Public WithEvents txtVariosAcuStd As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents txtVariosAcuUlt As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Public WithEvents Splitter2 As System.Windows.Forms.Splitter
    Public WithEvents Splitter3 As System.Windows.Forms.Splitter
    Public WithEvents GridMaterialUlt As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridMaterialStd As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Panel5 As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents Splitter4 As System.Windows.Forms.Splitter
    Public WithEvents GridOpInternasStd As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Splitter5 As System.Windows.Forms.Splitter
    Public WithEvents Splitter6 As System.Windows.Forms.Splitter
    Public WithEvents GridOpExternasStd As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Splitter7 As System.Windows.Forms.Splitter
    Public WithEvents GridOpExternasUlt As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents Splitter8 As System.Windows.Forms.Splitter
    Public WithEvents Splitter9 As System.Windows.Forms.Splitter
    Public WithEvents GridVariosStd As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridVariosUlt As Cyrinex.Expertis.Engine.UI.Grid
    Public WithEvents GridOpInternasUlt As Cyrinex.Expertis.Engine.UI.Grid

#End Region

End Class
