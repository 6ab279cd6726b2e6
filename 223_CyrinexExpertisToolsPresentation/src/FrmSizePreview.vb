' Dialog for entering a width and height, which fall back to 1024 by 768 when the caller passes
' zero. The property setters write into the numeric controls. The getters return fields that are
' filled only when Accept passes validation, so callers should read them after the dialog closes
' with OK.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Public Class FrmSizePreview
    Private MAlto As Int32
    Private MAncho As Int32

    Public Property Alto() As Int32
        Get
            Return MAlto
        End Get
        Set(ByVal Value As Int32)
            ' Only the control changes here, so Alto keeps returning the previously saved value
            ' until Accept succeeds.
            NtbAlto.Value = IIf(Value <> 0, Value, 768)
        End Set
    End Property

    Public Property Ancho() As Int32
        Get
            Return MAncho
        End Get
        Set(ByVal Value As Int32)
            NtbAncho.Value = IIf(Value <> 0, Value, 1024)
        End Set
    End Property

    ''' <summary>
    ''' Width is checked before height, and the check stops at the first failing rule, so at most
    ''' one warning is shown.
    ''' </summary>
    Private Function CheckData() As Boolean
        If NtbAncho.Value = 0 Then
            ExpertisApp.GenerateMessage("El Ancho no puede ser 0", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return False
        ElseIf NtbAncho.Value < 0 Then
            ExpertisApp.GenerateMessage("En Ancho no puede ser negativo", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return False
        End If
        If NtbAlto.Value = 0 Then
            ExpertisApp.GenerateMessage("El Alto no puede ser 0", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return False
        ElseIf NtbAlto.Value < 0 Then
            ExpertisApp.GenerateMessage("En Alto no puede ser negativo", MessageBoxButtons.OK, MessageBoxIcon.Warning)

            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Called only after CheckData passes, so the saved values are always at least 1.
    ''' </summary>
    Private Sub SaveData()
        MAlto = NtbAlto.Value
        MAncho = NtbAncho.Value
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAceptar.Click
        If CheckData() Then
            SaveData()
            ' Setting DialogResult closes a modal dialog, and a failed validation leaves the form
            ' open.
            DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub BtnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancelar.Click
        DialogResult = DialogResult.Cancel
    End Sub
End Class
