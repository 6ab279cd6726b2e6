' Lets the user pick one of eight label positions by clicking a button, and hands the chosen index
' back through Posicion. Loading sets the index to -1, and each click stores an index from 0 to 7
' and hides the form, so a caller reads -1 as no choice.
Option Compare Text
Option Strict Off
Option Explicit On
Public Class frmPosicionEtiqueta8
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()


        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

  
#End Region

    ''' <summary>
    ''' Selected position, which stays -1 until a button is clicked.
    ''' </summary>
    Private mintPosicion As Integer

    ''' <summary>
    ''' A value set here before the form is first shown is overwritten by the Load handler.
    ''' </summary>
    Public Property Posicion() As Integer
        Get
            Return mintPosicion
        End Get
        Set(ByVal Value As Integer)
            mintPosicion = Value
        End Set
    End Property

    ''' <summary>
    ''' This button gives index 7, the highest position.
    ''' </summary>
    Private Sub Posicion8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posicion8.Click
        mintPosicion = 7
        ' The form is hidden rather than closed, so Posicion can still be read afterwards.
        Me.Visible = False
    End Sub

    Private Sub Posicion6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posicion6.Click
        mintPosicion = 6
        Me.Visible = False
    End Sub

    Private Sub Posicion5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posicion5.Click
        mintPosicion = 5
        Me.Visible = False
    End Sub

    Private Sub Posicion4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posicion4.Click
        mintPosicion = 4
        Me.Visible = False
    End Sub

    Private Sub Posicion3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posicion3.Click
        mintPosicion = 3
        Me.Visible = False
    End Sub

    Private Sub Posicion2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posicion2.Click
        mintPosicion = 2
        Me.Visible = False
    End Sub

    Private Sub Posicion1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posicion1.Click
        mintPosicion = 1
        Me.Visible = False
    End Sub

    Private Sub Posicion0_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Posicion0.Click
        mintPosicion = 0
        Me.Visible = False
    End Sub

    ''' <summary>
    ''' Load runs once per instance, so a reused instance keeps its earlier selection.
    ''' </summary>
    Private Sub Posicion0_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        mintPosicion = -1
    End Sub

End Class
