''' <summary>
''' Dialog holding a day count. The caller may preset NumDias, and BtnOk overwrites it with the
''' numeric box's value converted to Integer. Other exits keep the preset value.
''' </summary>
Public Class frmArticuloDias
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    Dim IntNumDias As Integer

    Public Property NumDias() As Integer
        Get
            NumDias = IntNumDias
        End Get
        Set(ByVal Value As Integer)
            IntNumDias = Value
        End Set
    End Property

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        IntNumDias = CType(Me.NtbNumDias.Value, Integer)
    End Sub

End Class
