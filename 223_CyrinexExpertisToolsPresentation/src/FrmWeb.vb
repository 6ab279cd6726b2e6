' Shows a page or file in a web control when the form loads, then closes the form on the first
' timer tick, after a delay given in seconds.
Imports Cyrinex.Expertis.Engine.UI

Public Class FrmWeb

    Private MStrFlash As String

    Public WriteOnly Property FlashPath() As String
        Set(ByVal value As String)
            MStrFlash = value
        End Set
    End Property

    Public WriteOnly Property Time() As Integer
        Set(ByVal value As Integer)
            ' Seconds become timer milliseconds, so 5 gives 5000.
            TimerFlash.Interval = value * 1000
        End Set
    End Property

    Private Sub FrmWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' FlashPath must be set before the form loads, because navigation happens only here.
        WbContent.Navigate(MStrFlash)
    End Sub

    Private Sub TimerFlash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerFlash.Tick
        ' Disabling first keeps later ticks from firing while the form closes.
        TimerFlash.Enabled = False
        Me.Close()
    End Sub
End Class
