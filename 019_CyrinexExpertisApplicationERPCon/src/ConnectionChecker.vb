' Periodically probes the remoting host by opening a TCP connection and reports the outcome to
' subscribers. The constructor copies host and port from ExpertisApp.RemotingInfo. BeginCheck
' starts a timer. On each tick, its Elapsed handler stops the timer, times a connect attempt
' through RetrieveTcp, raises ConnectEvent with the result and elapsed seconds, and restarts the
' timer, so probes never overlap.
Imports System.Timers
Imports System.Diagnostics
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.TPV
Imports System.Net.Sockets

Class ConnectionChecker

    Public Structure ConnectionProperties
        Public Host As String
        Public Port As Integer
    End Structure

#Region "Private Fiels"
    Private _checkConnectionTimer As Timers.Timer
    Dim watcher As Stopwatch
    ''' <summary>
    ''' Default interval in minutes; BeginCheck turns 0.05 into 0.05 * 60 * 1000 = 3000 ms.
    ''' </summary>
    Const timerInterval As Double = 0.05
#End Region

#Region "Events"

    Public Event ConnectEvent As EventHandler(Of ConnectEventArgs)

#End Region

#Region "Public Properties"
    Public Sub New()
        Dim lRemotingProperties As ExpertisApp.RemotingProperties = ExpertisApp.RemotingInfo
        _remotingData.Host = lRemotingProperties.Host
        _remotingData.Port = lRemotingProperties.Port
        _ckeckInterval = timerInterval
    End Sub
    Public Sub New(ByVal checkInterval As Double)
        Me.New()
        _ckeckInterval = checkInterval
    End Sub

    Public Property CheckInterval() As Double
        Get
            Return _ckeckInterval
        End Get
        Set(ByVal value As Double)
            _ckeckInterval = value
        End Set
    End Property

    Private _ckeckInterval As Double

    Public ReadOnly Property ConnectionInformation() As ConnectionProperties
        Get
            Return _remotingData
        End Get
    End Property

    Private _remotingData As ConnectionProperties
#End Region

#Region "Public Methods"
    Public Sub BeginCheck()
        ' Port = Nothing tests for 0, so an empty host or port 0 starts no timer and ConnectEvent
        ' is never raised.
        If String.IsNullOrEmpty(ConnectionInformation.Host) OrElse ConnectionInformation.Port = Nothing Then Exit Sub

        ' The interval is read only here, so changing CheckInterval later does not affect a
        ' running timer.
        _checkConnectionTimer = New Timers.Timer(CheckInterval * 60 * 1000)
        AddHandler _checkConnectionTimer.Elapsed, AddressOf CheckConnectionTimer_Elapsed
        _checkConnectionTimer.Start()
    End Sub
#End Region

#Region "Private Methods"

    Private Sub CheckConnectionTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        Dim lThread As Timers.Timer = DirectCast(sender, System.Timers.Timer)
        ' Finally restarts the timer whether or not the connect succeeded.
        lThread.Stop()
        watcher = New Stopwatch
        Try

            watcher.Start()
            Me.RetrieveTcp(Me.ConnectionInformation.Host, _
                Me.ConnectionInformation.Port)
            watcher.Stop()
            ' No SynchronizingObject is set on the timer, so handlers run on a thread-pool thread.
            RaiseEvent ConnectEvent(Me, New ConnectEventArgs(True, watcher.Elapsed.TotalSeconds))

        Catch
            watcher.Stop()
            RaiseEvent ConnectEvent(Me, New ConnectEventArgs(False, watcher.Elapsed.TotalSeconds))
        Finally
            lThread.Start()
        End Try
    End Sub

    ''' <summary>
    ''' Success means only that a TCP connection opened; the Using block closes it at once and no
    ''' data is sent.
    ''' </summary>
    Private Sub RetrieveTcp(ByVal server As String, ByVal port As Integer)
        Using lTcpClient As New TcpClient
            lTcpClient.Connect(server, port)
        End Using
    End Sub
#End Region
End Class

Public Class ConnectEventArgs
    Inherits EventArgs

    Dim m_IsConnected As Boolean
    Dim m_ElapsedSeconds As Double

    Public Sub New(ByVal IsConnected As Boolean, ByVal ElapsedSeconds As Double)
        m_IsConnected = IsConnected
        m_ElapsedSeconds = ElapsedSeconds

    End Sub

    Public Property IsConnected() As Boolean
        Get
            Return m_IsConnected
        End Get
        Set(ByVal Value As Boolean)
            m_IsConnected = Value
        End Set
    End Property

    Public Property ElapsedSeconds() As Double
        Get
            Return m_ElapsedSeconds
        End Get
        Set(ByVal Value As Double)
            m_ElapsedSeconds = Value
        End Set
    End Property
End Class
