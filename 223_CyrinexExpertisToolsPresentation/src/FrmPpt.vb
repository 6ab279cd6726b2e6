' Opens the file at PPTPath as a separate process when the form loads and, once that process is
' idle, moves its main window inside this form with SetParent. If starting or embedding fails, the
' error label is shown instead. When the timer ticks, it kills the process if it is still running
' and closes the form. PPTPath must be set before Load, and Time sets how long the timer waits.
Imports System.Diagnostics
Public Class FrmPpt


    Public Declare Function SetParent Lib "user32" (ByVal hWndChild As Integer, ByVal hWndNewParent As Integer) As Integer


    Private MyProcess As Process
    Private MStrPPT As String
    Private FuentGrande As Font


    Public WriteOnly Property Time() As Integer
        Set(ByVal value As Integer)
            ' The value is in seconds and the timer uses milliseconds, so 15 becomes 15000.
            TimerPPT.Interval = value * 1000
        End Set
    End Property


    Public WriteOnly Property PPTPath() As String

        Set(ByVal value As String)
            MStrPPT = value
        End Set
    End Property

    Public ReadOnly Property Proceso() As Process
        Get

            Return MyProcess
        End Get
    End Property

    Private Sub TimerPPT_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPPT.Tick
        If MyProcess IsNot Nothing AndAlso Not MyProcess.HasExited Then
            MyProcess.Kill()
        End If
        ' The timer is stopped before closing so it does not tick again.
        TimerPPT.Enabled = False
        Me.Close()
    End Sub

    Private Sub FrmPpt_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The font is created only on the first activation and reused after that.
        If FuentGrande Is Nothing Then FuentGrande = New Font("Verdana", 20, FontStyle.Bold)

        LblError.Font = FuentGrande
    End Sub

    Private Sub FrmPpt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim StartInfo As New ProcessStartInfo(MStrPPT)
        Try
            MyProcess = Process.Start(StartInfo)
            ' Waits until the process accepts input, so that its main window exists before the
            ' handle is read.
            MyProcess.WaitForInputIdle()
            ' Refresh clears the cached process data so that MainWindowHandle is read again.
            MyProcess.Refresh()
            SetParent(MyProcess.MainWindowHandle.ToInt32, Me.Handle.ToInt32)
        Catch ex As Exception
            'Manejo de errores
            LblError.Visible = True
        End Try
    End Sub

End Class
