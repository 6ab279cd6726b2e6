' Offers two positions: clicking Posicion0 or Posicion1 stores 0 or 1 in Posicion and hides the
' form, which ends a modal ShowDialog but keeps the instance so the caller can read the choice.
' Load sets it to -1 first.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI

Public Class frmPosicionEtiqueta2
    Inherits FormBase

    Dim mintPosicion As Integer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Property Posicion() As Integer
        Get
            Posicion = mintPosicion
        End Get
        Set(ByVal Value As Integer)
            mintPosicion = Value
        End Set
    End Property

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
        ' Load runs before any click, so -1 remains only if neither button was pressed.
        mintPosicion = -1
    End Sub
End Class
