Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class FrmBalancePreImpresion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    Public WithEvents ChkEjercicioTributario As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMostrarNotasMemoria As Cyrinex.Expertis.Engine.UI.CheckBox
    Public WithEvents chkMostrarDetalle As Cyrinex.Expertis.Engine.UI.CheckBox
End Class
End Namespace
