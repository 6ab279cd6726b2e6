' Lets the user pick one of eight positions, numbered 0 to 7, by clicking a button in a modal
' dialog. Each click handler writes its fixed number into mintPosicion and sets DialogResult to
' OK, which closes the form when it was opened with ShowDialog. The caller should read Posicion
' only after an OK result, because the value is reset when the form loads. A result of -1 means no
' button was clicked.
Option Compare Text

Public Class frmPosicionEtiqueta8

  Private mintPosicion As Integer

  Public Property Posicion() As Integer
    Get
      Return mintPosicion
    End Get
    Set(ByVal Value As Integer)
      mintPosicion = Value
    End Set
  End Property

  Private Sub frmPosicionEtiqueta8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The -1 sentinel replaces any value set beforehand and stays in place if the form is closed
    ' some other way, for example with the window's close box.
    mintPosicion = -1
  End Sub

  Private Sub Posicion0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion0.Click
    mintPosicion = 0
    ' Stores the choice before setting DialogResult, so the value is ready when the caller's
    ' ShowDialog returns.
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

  Private Sub Posicion4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion4.Click
    mintPosicion = 4
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub Posicion5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion5.Click
    mintPosicion = 5
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub Posicion6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion6.Click
    mintPosicion = 6
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

  Private Sub Posicion8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion8.Click
    ' The button named Posicion8 stores 7, which makes 7 the highest value this dialog returns;
    ' the stored number does not follow the control's name.
    mintPosicion = 7
    Me.DialogResult = Windows.Forms.DialogResult.OK
  End Sub

End Class
