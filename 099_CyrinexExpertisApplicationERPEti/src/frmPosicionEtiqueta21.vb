''' <summary>
''' Modal picker for one of 21 positions numbered 0 to 20, each bound to its own clickable control
''' through a Click handler. Loading the form resets the stored position to -1. Any click writes
''' that control's number and sets DialogResult to OK, which closes the dialog and makes ShowDialog
''' return OK. The caller then reads Posicion; if the dialog was closed without a click, Posicion is
''' still -1.
''' </summary>
Public Class frmPosicionEtiqueta21
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "Propiedades"
    ''' <summary>
    ''' Backing field for Posicion. It holds -1 from Load until a click, then a value from 0 to 20.
    ''' Only the Load handler, the click handlers and the property setter write it.
    ''' </summary>
    Private mintPosicion As Integer
    ''' <summary>
    ''' The caller reads this after ShowDialog returns. A value set here before the form is shown is
    ''' lost, because Load overwrites it with -1 when the form first loads.
    ''' </summary>
    Public Property Posicion() As Integer
        Get
            Posicion = mintPosicion
        End Get
        Set(ByVal Value As Integer)
            mintPosicion = Value
        End Set
    End Property
#End Region

#Region "Código generado por el Diseñador de Windows Forms "

    ''' <summary>
    ''' The designer-generated InitializeComponent creates the Posicion0 to Posicion20 controls. The
    ''' Handles clauses below attach to those controls, so this call must stay in the constructor.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
#End Region

    ''' <summary>
    ''' Sets -1 as the "no choice" marker. It runs when the form first loads, so Posicion reads -1
    ''' if the dialog is closed or cancelled without a click.
    ''' </summary>
    Private Sub frmPosicionEtiqueta21_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mintPosicion = -1
    End Sub
    ''' <summary>
    ''' Every handler from here to the end follows one pattern: write the control's index, then set
    ''' DialogResult. The field must be written first, because DialogResult = OK closes the modal
    ''' form and the caller may read Posicion as soon as ShowDialog returns. For example, clicking
    ''' Posicion0 makes ShowDialog return OK with Posicion = 0.
    ''' </summary>
    Private Sub Posicion0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion0.Click
        mintPosicion = 0
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion1.Click
        mintPosicion = 1
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion2.Click
        mintPosicion = 2
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion3.Click
        mintPosicion = 3
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion4.Click
        mintPosicion = 4
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion5.Click
        mintPosicion = 5
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion6.Click
        mintPosicion = 6
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion7.Click
        mintPosicion = 7
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion8.Click
        mintPosicion = 8
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion9.Click
        mintPosicion = 9
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion10.Click
        mintPosicion = 10
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion11.Click
        mintPosicion = 11
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion12.Click
        mintPosicion = 12
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion13.Click
        mintPosicion = 13
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion14.Click
        mintPosicion = 14
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion15.Click
        mintPosicion = 15
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion16.Click
        mintPosicion = 16
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion17.Click
        mintPosicion = 17
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion18.Click
        mintPosicion = 18
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub Posicion19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion19.Click
        mintPosicion = 19
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    ''' <summary>
    ''' This is the highest index. A new position control would need its own handler here with the
    ''' next number, 21, following the same two-step pattern.
    ''' </summary>
    Private Sub Posicion20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Posicion20.Click
        mintPosicion = 20
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

End Class
