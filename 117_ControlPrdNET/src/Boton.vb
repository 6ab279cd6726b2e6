' Button control that keeps a Selected state and paints its background with a down or up color.
' Setting Selected applies its color persistently, while mouse down and up switch the color only
' temporarily when the control is not selected. Caption wraps Text and raises CaptionChange on
' every set. OnPaint draws a one-pixel border over the base painting.
Option Explicit On 
Public Class Boton

    Private cDownColor As System.Drawing.Color = Color.Gold
    Private cUpColor As System.Drawing.Color = Color.Gold
    Private m_bordercolor As System.Drawing.Color = Color.Black
    Private mblnSelected As Boolean

    Public Sub New()
        MyBase.New()

        ' These defaults are applied before InitializeComponent, so any values the designer
        ' assigns there take precedence.
        BackColor = cUpColor
        AutoSize = False
        TextAlign = ContentAlignment.MiddleCenter
        Font = New Font("Verdana", 12, System.Drawing.FontStyle.Bold)


        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    '--------------------------------------
    'Sucesos y Propiedades Nuevas
    '--------------------------------------
    Public Event CaptionChange()

    Public Property Caption() As String
        Get
            Caption = Text
        End Get

        Set(ByVal Value As String)
            Text = Value
            ' This is raised even when the new caption equals the old one.
            RaiseEvent CaptionChange()
        End Set
    End Property
    Public Property Selected() As Boolean
        Get
            Selected = mblnSelected
        End Get
        Set(ByVal Value As Boolean)
            mblnSelected = Value
            Pintar(mblnSelected)
        End Set
    End Property
    '--------------------------------------
    'Sucesos nativos
    '--------------------------------------
    Private Sub Boton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' When the control is selected, pressing keeps the down color, and the matching MouseUp
        ' check stops releasing from clearing it.
        If mblnSelected = False Then
            Pintar(True)
        End If
    End Sub
    Private Sub Boton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        If mblnSelected = False Then
            Pintar(False)
        End If
    End Sub
    '--------------------------------------
    'Sucesos nativos sobrecargados
    '--------------------------------------
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Using p As New Pen(m_bordercolor)
            ' Width - 1 and Height - 1 are used because DrawRectangle covers one pixel beyond the
            ' rectangle's size. For example, a 100x30 control gets a border from (0,0) to (99,29).
            Dim r As New Rectangle(0, 0, Width - 1, Height - 1)

            g.DrawRectangle(p, r)
        End Using

    End Sub
    '--------------------------------------
    'Codigo añadido
    '--------------------------------------
    Private Sub Pintar(ByVal blnSelected As Boolean)
        ' Both Selected and the mouse handlers map their state to a color through this one method.
        If blnSelected = True Then
            BackColor = cDownColor
        Else
            BackColor = cUpColor
        End If
    End Sub

End Class
