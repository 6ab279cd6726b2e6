' Lets the user pick one of four positions, numbered 0 to 3, by clicking a button in a modal
' dialog. Each click handler stores its number and returns OK, and the caller then reads Posicion
' after the dialog closes.
Option Compare Text

Public Class frmPosicionEtiqueta4

  Private mintPosicion As Integer

  Public Property Posicion() As Integer
    Get
      Return mintPosicion
    End Get
    Set(ByVal Value As Integer)
      mintPosicion = Value
    End Set
  End Property

  Private Sub frmPosicionEtiqueta4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' Load resets the choice to -1, so any value set through Posicion before the form is shown is
    ' lost, and closing the dialog without clicking a button leaves -1.
    mintPosicion = -1
  End Sub

  Private Sub Posicion0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion0.Click
    mintPosicion = 0
    ' On a form opened with ShowDialog, setting DialogResult closes the form and hands OK back to
    ' the caller.
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub Posicion1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion1.Click
    mintPosicion = 1
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub Posicion2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion2.Click
    mintPosicion = 2
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub Posicion3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion3.Click
    mintPosicion = 3
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

End Class
