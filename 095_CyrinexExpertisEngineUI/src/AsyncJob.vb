' Wraps one Thread that runs a given delegate, with or without a parameter. Any exception the
' delegate throws is caught on the worker thread and shown in a message box posted to the UI
' thread, so it never escapes the thread. Start does nothing while the thread is alive. A Thread
' can't be restarted, so calling Start after the job has finished raises ThreadStateException.
' WaitForEnd blocks the caller until the job ends.
Imports System.Threading

''' <summary>
''' Hilo de ejecucion para tareas asincronas de la aplicacion
''' </summary>
''' <remarks>Sin lock - las tareas son secuenciales</remarks>
Public Class AsyncJob

    Private _th As Thread
    Private _start As ThreadStart
    Private _parameterizedThreadStart As ParameterizedThreadStart
    Public Sub New(ByVal start As ThreadStart)
        _th = New Thread(AddressOf PrivateStart)
        _th.Name = Me.GetType.Name
        _start = start
    End Sub

    Public Sub New(parameterizedThreadStart As ParameterizedThreadStart)
        _th = New Thread(AddressOf PrivateParameterizedStart)
        _th.Name = Me.GetType.Name
        _parameterizedThreadStart = parameterizedThreadStart
    End Sub

    Public Sub Start()
        If Not _th.IsAlive Then
            _th.Start()
        End If
    End Sub

    ''' <summary>
    ''' Only valid on a job built with the ParameterizedThreadStart constructor; on the other kind
    ''' Thread.Start(parameter) raises InvalidOperationException.
    ''' </summary>
    Public Sub Start(parameter As Object)
        If Not _th.IsAlive Then
            _th.Start(parameter)
        End If
    End Sub

    Public Sub WaitForEnd()
        If _th.IsAlive Then
            _th.Join()
        End If
    End Sub

    Private Sub PrivateStart()
        Try
            _start.Invoke()
        Catch ex As Exception
            ShowUIError(ex)
        End Try
    End Sub

    Private Sub PrivateParameterizedStart(parameter As Object)
        Try
            _parameterizedThreadStart.Invoke(parameter)
        Catch ex As Exception
            ShowUIError(ex)
        End Try
    End Sub

    Private Sub ShowUIError(ex As Exception)
        ExpertisApp.BeginUIInvoke(Sub() MessageBox.Show(ex.Message, "Error en proceso asíncrono"))
    End Sub

    Public Function IsAlive() As Boolean
        Return _th.IsAlive
    End Function
End Class
