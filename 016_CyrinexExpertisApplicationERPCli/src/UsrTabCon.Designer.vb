Partial Public Class UsrTabCon
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents FwiCosteStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteExtStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteVarStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteAcuMatStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteAcuOpeStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteAcuExtStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteAcuVarStdA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteVarUltA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteOpeUltA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteMatUltA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteUltimoA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteAcuMatUltA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteAcuOpeUltA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteAcuExtUltA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteAcuVarUltA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents FwiCosteExtUltA As Cyrinex.Expertis.Engine.UI.NumericTextBox
    Friend WithEvents Panel9 As Cyrinex.Expertis.Engine.UI.Panel
    Friend WithEvents lblPrecio As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblUd As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDesc As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblRef As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDto3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDto2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblDto1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents lblPVP As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label11 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label1 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label2 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label3 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label4 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label6 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label8 As Cyrinex.Expertis.Engine.UI.Label
    Friend WithEvents Label9 As Cyrinex.Expertis.Engine.UI.Label
End Class
