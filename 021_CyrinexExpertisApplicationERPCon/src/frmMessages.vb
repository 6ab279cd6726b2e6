' Shows a transient message: ShowText opens a form non-modally and starts a 10 ms timer whose
' ticks fade it out and close it. The text passes through Traslate and is painted centred.
Imports Cyrinex.Expertis.Engine.UI

Public Class frmMessages

    Private mText As String

    Sub New(ByVal Text As String)
        mText = Text
        ' La llamada a InitializeComponent() es exigida por el Diseñador de Windows Forms.
        InitializeComponent()

    End Sub

    Public Shared Sub ShowText(ByVal Text As String)
        Dim f As New frmMessages(Text)
        Dim t As New System.Windows.Forms.Timer
        ' Form opacity is a fraction from 0 to 1, so 100 leaves the form fully opaque.
        f.Opacity = 100
        f.Show()

        t.Interval = 10
        AddHandler t.Tick, AddressOf f.Tick
        t.Enabled = True

    End Sub

    Private Sub Tick(ByVal s As Object, ByVal e As EventArgs)
        ' Each tick removes 1% opacity, so the fade takes about 100 ticks before the timer is
        ' disposed and the form closed.
        Me.Opacity -= 0.01
        If Me.Opacity = 0 Then
            DirectCast(s, System.Windows.Forms.Timer).Enabled = False
            DirectCast(s, System.Windows.Forms.Timer).Dispose()
            Me.Close()
        End If
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        MyBase.OnPaint(e)

        Dim textStringFormat As New StringFormat()
        textStringFormat.Alignment = StringAlignment.Center
        textStringFormat.LineAlignment = StringAlignment.Center

        Dim layoutRect As New RectangleF(0, 0, Me.Width, Me.Height)

        Dim fontText As Font = New Font("Verdana", 16, FontStyle.Bold)

        e.Graphics.DrawString(Traslate(mText), fontText, Brushes.Black, layoutRect, textStringFormat)

        fontText.Dispose()
        textStringFormat.Dispose()

    End Sub

End Class
