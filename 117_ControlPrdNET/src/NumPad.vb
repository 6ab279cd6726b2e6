''' <summary>
''' The terminal's numeric keypad: a modal pad of digit buttons for the touch screen. GetCode
''' returns the digits typed when OK is pressed, or an empty string when the pad is cancelled.
''' </summary>
Public Class NumPad
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtCode As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.Text = "Teclado"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ClientSize = New Size(3 * 64 + 16, 5 * 56 + 48)
        Me.MinimizeBox = False
        Me.MaximizeBox = False

        txtCode = New System.Windows.Forms.TextBox
        txtCode.Name = "txtCode"
        txtCode.Font = New Font(Me.Font.FontFamily, 16)
        txtCode.SetBounds(8, 8, 3 * 64, 32)
        Me.Controls.Add(txtCode)

        ' Digits 7-8-9 / 4-5-6 / 1-2-3, then C, 0 and OK, and Cancel below.
        Dim digits() As String = {"7", "8", "9", "4", "5", "6", "1", "2", "3"}
        For i As Integer = 0 To digits.Length - 1
            AddKey(digits(i), i Mod 3, i \ 3, AddressOf Digit_Click)
        Next
        btnClear = AddKey("C", 0, 3, Nothing)
        AddKey("0", 1, 3, AddressOf Digit_Click)
        btnOk = AddKey("OK", 2, 3, Nothing)
        btnOk.DialogResult = DialogResult.OK
        btnCancel = AddKey("Cancelar", 0, 4, Nothing)
        btnCancel.Width = 3 * 64
        btnCancel.DialogResult = DialogResult.Cancel
        Me.AcceptButton = btnOk
        Me.CancelButton = btnCancel
    End Sub

    Private Function AddKey(ByVal text As String, ByVal col As Integer, ByVal row As Integer, ByVal handler As EventHandler) As System.Windows.Forms.Button
        Dim btn As New System.Windows.Forms.Button
        btn.Name = "btn" & text
        btn.Text = text
        btn.SetBounds(8 + col * 64, 48 + row * 56, 60, 52)
        If handler IsNot Nothing Then AddHandler btn.Click, handler
        Me.Controls.Add(btn)
        Return btn
    End Function

    Private Sub Digit_Click(ByVal sender As Object, ByVal e As EventArgs)
        txtCode.AppendText(CType(sender, System.Windows.Forms.Button).Text)
    End Sub

    Private Sub btnClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClear.Click
        txtCode.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Shows the pad and returns what was typed, or String.Empty when it is cancelled.
    ''' </summary>
    Public Shared Function GetCode() As String
        Using pad As New NumPad
            If pad.ShowDialog() = DialogResult.OK Then
                Return pad.txtCode.Text
            End If
        End Using
        Return String.Empty
    End Function
End Class
