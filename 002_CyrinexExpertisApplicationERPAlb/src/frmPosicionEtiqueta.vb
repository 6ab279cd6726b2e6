' Shows a grid of numbered buttons, NumFila rows by NumCol columns, and records which one the user
' clicks. The constructor stores the grid size and calls CargarDimensiones to size the buttons so
' the form fits the primary screen's working area. It then adds one button per cell, tagged with
' its zero-based index, calls PosicionControles to lay them out row by row, and calls
' EnlazarControles to hook their clicks. A click copies the Tag into Posicion and closes the form.
' An empty grid instead gets Posicion -1 and a warning when the form is activated. On Load the
' form takes the size computed by CargarDimensiones and is centred.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI


Public Class frmPosicionEtiqueta
    Inherits FormBase
    Private Const GAP As Integer = 4 'espacio entre controles
    Private Const MARGEN As Integer = 8 'espacio entre controles y límite del form
    Private Const DEFW As Integer = 113
    Private Const DEFH As Integer = 65
    ''' <summary>
    ''' Set once in the constructor; their product is the number of buttons, and a product of 0
    ''' means no buttons are built.
    ''' </summary>
    Private NumFila As Integer
    Private NumCol As Integer
    Private cmdwidth As Integer
    Private cmdheight As Integer
    ''' <summary>
    ''' Cell pitch: the button size plus MARGEN, used both to size the form and to place each
    ''' button.
    ''' </summary>
    Private IntHeight As Integer
    Private IntWidth As Integer
    ''' <summary>
    ''' Written by cmd_Click with the clicked button's Tag, or set to -1 by Form_Activate when the
    ''' grid is empty.
    ''' </summary>
    Private IntPos As Integer
    Private frmwidth As Integer
    Private frmheight As Integer
    Private clientwidth As Integer
    Private clientheight As Integer

    Property Posicion() As Integer
        Get
            Posicion = IntPos
        End Get
        Set(ByVal Value As Integer)
            IntPos = Value
        End Set
    End Property

    Public Sub New(ByVal intFila As Integer, ByVal intCol As Integer)
        MyBase.New()

        Dim intPosicion As Integer
        Dim CommandoActual As Cyrinex.Expertis.Engine.UI.Button

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        NumFila = intFila
        NumCol = intCol

        If NumFila * NumCol > 0 Then

            ' This must run before the buttons are created, because each button takes cmdwidth and
            ' cmdheight.
            CargarDimensiones()
            'Añadiendo los Comandos
            For intPosicion = 0 To NumFila * NumCol - 1
                CommandoActual = New Cyrinex.Expertis.Engine.UI.Button
                CommandoActual.Name = "cmdbtn" & intPosicion
                ' The zero-based index 0 to NumFila*NumCol-1; PosicionControles and cmd_Click both
                ' read it.
                CommandoActual.Tag = intPosicion
                CommandoActual.Visible = True
                CommandoActual.Text = CStr(intPosicion)
                CommandoActual.Width = cmdwidth
                CommandoActual.Height = cmdheight
                Me.Controls.Add(CommandoActual)
            Next

            ' Placement comes after all buttons are added, because PosicionControles finds each
            ' one in Me.Controls by its Tag.
            PosicionControles()
            EnlazarControles()

        End If
    End Sub

    ''' <summary>
    ''' Starts with 113x65 buttons and shrinks them until the form fits. With 10 columns, IntWidth
    ''' is 121 and frmwidth is 1210+16+2=1228; on a 1024-wide working area the excess is 204, so
    ''' IntWidth drops by 21 to 100 and cmdwidth becomes 92, and the next pass gives 1018, which
    ''' fits.
    ''' </summary>
    Private Sub CargarDimensiones()

        Const gapsp As Integer = 2
        Const gapsm As Integer = 15
        Dim screenh As Integer
        Dim screenw As Integer
        Dim wdefault As Integer
        Dim hdefault As Integer

        wdefault = DEFW
        hdefault = DEFH

        'Ancho y alto de los comandos
        cmdwidth = wdefault
        cmdheight = hdefault

        'Ancho y alto de los controles
        Do
            IntWidth = cmdwidth + MARGEN
            IntHeight = cmdheight + MARGEN
            clientwidth = NumCol * IntWidth
            clientheight = NumFila * IntHeight
            frmwidth = clientwidth + MARGEN * 2 + gapsp
            frmheight = clientheight + MARGEN * 2 + gapsm

            'Verifica el espacio disponible
            screenw = frmwidth - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width
            screenh = frmheight - System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Height
            ' Any excess over the working area is spread evenly over the columns or rows. The loop
            ' condition checks both the width and the height again.
            If screenw > 0 Then
                ' Ceiling division, so the total cut across all columns is at least the excess and
                ' the next pass fits in that direction.
                IntWidth = IntWidth - (screenw + NumCol - 1) \ NumCol
                cmdwidth = IntWidth - MARGEN
            End If
            If screenh > 0 Then
                IntHeight = IntHeight - (screenh + NumFila - 1) \ NumFila
                cmdheight = IntHeight - MARGEN
            End If

        Loop While (screenw > 0 Or screenh > 0)

    End Sub

    ''' <summary>
    ''' Cell (x, y), counting from 1, gets the button with Tag x-1+(y-1)*NumCol at
    ''' GAP+(x-1)*IntWidth, MARGEN+(y-1)*IntHeight; with 3 columns, row 2 column 1 takes button 3.
    ''' </summary>
    Private Sub PosicionControles()

        Dim contrl As Cyrinex.Expertis.Engine.UI.Button
        'Posición del puntero
        Dim xPosPtr As Integer
        Dim yPosPtr As Integer
        Dim y As Integer
        Dim x As Integer
        Dim filas As Integer
        Dim columnas As Integer

        ' posiciones x,y de los controles
        xPosPtr = GAP
        yPosPtr = MARGEN
        filas = NumFila
        columnas = NumCol
        x = 0 'x es columna

        For y = 1 To filas
            yPosPtr = MARGEN + (y - 1) * IntHeight
            For x = 1 To columnas
                xPosPtr = GAP + (x - 1) * IntWidth

                ' A linear search for each cell, so the layout cost grows with the square of the
                ' button count.
                For Each contrl In Me.Controls
                    If contrl.Tag = x - 1 + (y - 1) * NumCol Then
                        contrl.Location = New System.Drawing.Point(xPosPtr, yPosPtr)
                        Exit For
                    End If
                Next
            Next
            xPosPtr = GAP
        Next

    End Sub

    Private Sub EnlazarControles()
        Dim contrl As Cyrinex.Expertis.Engine.UI.Button

        For Each contrl In Me.Controls
            If contrl.Tag <> -1 Then
                AddHandler contrl.Click, AddressOf cmd_Click
            End If
        Next
    End Sub


    Private Sub cmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' With Option Strict Off, sender.tag is resolved late-bound at run time.
        IntPos = sender.tag
        Me.Close()
    End Sub
  

    Private Sub Form_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Setting -1 lets the caller tell that no position was chosen; the form is hidden before
        ' the message box so the empty form is not left showing behind it.
        If NumFila * NumCol = 0 Then
            IntPos = -1
            Me.Hide()
            ExpertisApp.GenerateMessage("El valor de filas y/o de columnas es cero.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Me.Close()
        End If
    End Sub

    Private Sub frmPosicionEtiqueta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Const GapWidth As Integer = 10
        Const GapHeight As Integer = 4

        ' frmwidth and frmheight are set only by CargarDimensiones, so they stay 0 when the grid
        ' is empty.
        Me.Width = frmwidth - GapWidth
        Me.Height = frmheight + GapHeight
        Me.CenterToScreen()

    End Sub

End Class
