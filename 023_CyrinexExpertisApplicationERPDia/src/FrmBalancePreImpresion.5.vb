' Keeps the previous-year comparison option unchecked while the tax-year option is checked, by
' undoing any attempt to check it.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio.ConsolidacionNegocio
Imports Cyrinex.Expertis.Business.Consolidacion.Consolidador
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.Global.ModEnumerate
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.UI.Kernel

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class FrmBalancePreImpresion
    Inherits FormBase

    Protected Overridable Sub chkComparaAñoAnterior_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkComparaAñoAnterior.CheckedChanged

        ' The comparison stays free to change only when the tax-year option is cleared.
        If ChkEjercicioTributario.Checked = True Then
            If chkComparaAñoAnterior.Checked = True Then
                ' Unchecking raises this handler again, but the inner test then fails, so it runs
                ' only once more.
                chkComparaAñoAnterior.Checked = False
            End If
        End If

    End Sub


End Class
End Namespace
