' Offers four positions: each of the buttons Posicion0 to Posicion3 stores its number, 0 to 3, in
' the read-only Posicion and hides the form. Hiding ends a modal ShowDialog but keeps the
' instance, so the caller can still read the result. Load first sets the value to -1.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI

Public Class frmPosicionEtiqueta4
    Inherits FormBase
    Dim mintPosicion As Integer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ReadOnly Property Posicion() As Integer
        Get
            Return mintPosicion
        End Get
    End Property


    Private Sub Posicion3_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
Handles Posicion3.Click


        mintPosicion = 3

        Me.Visible = False
    End Sub

    Private Sub Posicion2_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
Handles Posicion2.Click
        mintPosicion = 2

        Me.Visible = False
    End Sub

    Private Sub Posicion1_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
Handles Posicion1.Click

        mintPosicion = 1
        Me.Visible = False
    End Sub

    Private Sub Posicion0_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) _
Handles Posicion0.Click

        mintPosicion = 0
        Me.Visible = False
    End Sub

    Private Sub Posicion0_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load runs before any click, so a result of -1 means the form was dismissed without a
        ' choice; the property has no setter, so the caller cannot preset a value.
        mintPosicion = -1
    End Sub
End Class
