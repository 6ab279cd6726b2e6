' Form that plays a media file in its embedded Windows Media Player control and closes itself once
' playback stops.
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI


Public Class FrmMovie

#Region " Propiedades "

    Public WriteOnly Property MoviePath() As String
        Set(ByVal Value As String)
            ' Assigning the URL hands the file to the player control.
            Me.AxMedia.URL = Value
        End Set
    End Property

#End Region

    Private Sub AxMedia_PlayStateChange(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxMedia.PlayStateChange
        'MediaPlayer de Microsoft Control ActiveX
        Select Case (e.newState)
            ' Only this state closes the form; pausing or buffering leaves it open.
            Case 1
                'Stopped 
                Me.Close()
        End Select
    End Sub

End Class
