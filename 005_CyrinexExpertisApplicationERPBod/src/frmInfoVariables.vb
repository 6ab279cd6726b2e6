''' <summary>
''' Pop-up form showing one tank control: setting Deposito places it inside PaintMain with a
''' 10-pixel margin, and any mouse movement over PaintMain hides the form.
''' </summary>
Public Class frmInfoVariables

    Public WriteOnly Property Deposito() As CtrlDepositoBase
        Set(ByVal value As CtrlDepositoBase)

            value.Height = Me.PaintMain.Height - 20
            value.Width = Me.PaintMain.Width - 20
            value.Top = 10
            value.Left = 10

            PaintMain.Controls.Add(value)
            PaintMain.Refresh()
        End Set
    End Property
    Private Sub PaintMain_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PaintMain.MouseMove
        Me.Hide()
    End Sub

End Class
