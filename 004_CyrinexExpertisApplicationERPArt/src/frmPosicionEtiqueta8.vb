' Lets the user choose a label position by clicking one of several buttons, then closes the
' dialog. When the form loads, the stored position is reset to -1. Each click handler stores a
' fixed number and sets DialogResult to OK, which ends ShowDialog for a modal form. The caller
' reads Posicion afterwards, and a value of -1 means no button was clicked before the form closed.
#Region " Options "
Option Compare Text
Option Explicit On
Option Strict On
#End Region

Public Class frmPosicionEtiqueta8
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region " Declaraciones "
    ''' <summary>
    ''' Holds the chosen position. It is -1 from Load until a button is clicked.
    ''' </summary>
    Private mintPosicion As Integer
#End Region

#Region " Propiedades "
    ''' <summary>
    ''' Meant to be read after the dialog closes. A value set before the form is shown does not
    ''' survive, because Load overwrites it with -1.
    ''' </summary>
    Public Property Posicion() As Integer
        Get
            Return mintPosicion
        End Get
        Set(ByVal Value As Integer)
            mintPosicion = Value
        End Set
    End Property

#End Region

#Region " Controles "

    Private Sub Posicion8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion8.Click
        mintPosicion = 7
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Posicion6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion6.Click
        mintPosicion = 6
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Posicion5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion5.Click
        mintPosicion = 5
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Posicion4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion4.Click
        mintPosicion = 4
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Posicion3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion3.Click
        mintPosicion = 3
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Posicion2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion2.Click
        mintPosicion = 2
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Posicion1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion1.Click
        mintPosicion = 1
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub Posicion0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion0.Click
        mintPosicion = 0
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Runs on the first show of this form instance. A form closed without a click then reports -1
    ''' rather than any value the caller set earlier.
    ''' </summary>
    Private Sub Posicion0_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mintPosicion = -1
    End Sub

#End Region


End Class
