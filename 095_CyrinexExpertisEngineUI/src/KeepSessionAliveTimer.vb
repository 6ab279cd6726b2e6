' Periodically calls KeepSessionAlive on a DataEngine from a thread-pool timer so the server
' session does not lapse. Stop disposes the timer, and a later Start creates a new one.
Imports System
Imports System.Threading
Imports Cyrinex.Expertis.Engine

Friend Class KeepSessionAliveTimer
    Public Shared Sub Start(ByVal sessionLifeTimeInMinutes As Integer)
        If _timer Is Nothing Then _timer = New Timer(AddressOf CallKeepSessionAlive)
        ' A value of zero or less defaults to 30 minutes. One minute is then subtracted so the
        ' ping comes before expiry: 20 gives every 19 minutes, and 1 stays 1.
        If sessionLifeTimeInMinutes <= 0 Then sessionLifeTimeInMinutes = 30
        If sessionLifeTimeInMinutes > 1 Then sessionLifeTimeInMinutes -= 1

        Dim ts As TimeSpan = TimeSpan.FromMinutes(sessionLifeTimeInMinutes)
        _timer.Change(ts, ts)
    End Sub

    Private Shared Sub CallKeepSessionAlive(ByVal state As Object)
        Try
            Dim de As New BE.DataEngine
            de.KeepSessionAlive()
        Catch
        End Try
    End Sub

    Public Shared Sub [Stop]()
        If _timer IsNot Nothing Then _timer.Dispose()
        _timer = Nothing
    End Sub

    Private Shared _timer As Timer
End Class
