' After cmbCodigoAduanaDespachoIntra is validated, a non-empty value not already starting with the
' code from EMCSGeneral.GetCodigoISO gets that code prepended.
Option Compare Text

Namespace Expertis.Application.ERP.EMCS
Partial Public Class BdgMntoDAAS
    Inherits Engine.UI.SimpleMnto

    Public WithEvents cmbCodigoAduanaDespachoIntra As Engine.UI.ComboBox

#Region "GRIDEX"

#End Region

#Region "Comboboxes"

    Protected Overridable Sub cmbCodigoAduanaDespachoIntra_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCodigoAduanaDespachoIntra.Validated
        ' Concatenating String.Empty turns Nothing into an empty string, so Length and StartsWith
        ' can be called without a null check.
        Dim codigo As String = cmbCodigoAduanaDespachoIntra.Value & String.Empty
        Dim iso As String = EMCSGeneral.GetCodigoISO() & String.Empty
        ' An empty value stays empty. With ISO "AB", "123" becomes "AB123", and "AB123" stays
        ' unchanged, so validating again adds no second prefix.
        If codigo.Length > 0 AndAlso Not codigo.StartsWith(iso) Then
            cmbCodigoAduanaDespachoIntra.Value = iso & codigo
        End If
    End Sub

#End Region

End Class
End Namespace
