Imports System.Runtime.Remoting.Messaging
Imports System.Runtime.Remoting.Channels
Imports System.Collections
Imports System.IO

''' <summary>
''' Builds the chain binary formatter, then CliSink, then the next provider's sink, so CliSink
''' sees serialized streams.
''' </summary>
Public Class CliSinkPrv : Implements IClientChannelSinkProvider

    Private _next As IClientChannelSinkProvider
    Private Shared _trace As Boolean = False

    Public Function CreateSink(ByVal channel As IChannelSender, _
        ByVal url As String, ByVal remoteChannelData As Object) As IClientChannelSink _
        Implements IClientChannelSinkProvider.CreateSink

        ' With no next provider no chain is built and Nothing is returned.
        If (_next Is Nothing) Then

            Return Nothing

        End If

        ' The shared flag adds the remoting.log listener only once per process, on the first
        ' sink created; every later channel writes to the same file.
        If Not _trace Then

            Diagnostics.Trace.Listeners.Add( _
                New TextWriterTraceListener("remoting.log"))

            _trace = True

        End If

        Dim nextSink As IClientChannelSink = _next.CreateSink(channel, _
            url, remoteChannelData)

        If nextSink IsNot Nothing Then
            ' The formatter comes first so CliSink receives the message already serialized and
            ' can measure its byte length.
            Return New BinaryClientFormatterSink(New CliSink(nextSink))

        Else
            Return Nothing
        End If
    End Function

    Public Property [Next]() As IClientChannelSinkProvider Implements IClientChannelSinkProvider.Next

        Get
            Return _next

        End Get
        Set(ByVal Value As IClientChannelSinkProvider)
            _next = Value
        End Set

    End Property

    ' Public constructor is called with configuration 
    'properties collected from the current configuration file by the
    ' remoting infrastructure.
    Public Sub New(ByVal properties As IDictionary, _
        ByVal providerData As ICollection)
    End Sub

End Class

Public Class CliSink : Implements IClientChannelSink

    Private _nextSink As IClientChannelSink

    Public ReadOnly Property Properties() As IDictionary _
        Implements IClientChannelSink.Properties
        Get
            Return Nothing
        End Get

    End Property

    Public Sub AsyncProcessRequest(ByVal sinkStack As _
        IClientChannelSinkStack, ByVal msg As IMessage, _
        ByVal headers As ITransportHeaders, ByVal stream As _
        Stream) Implements IClientChannelSink.AsyncProcessRequest
    End Sub

    Public Function GetRequestStream(ByVal msg As _
        IMessage, ByVal headers As ITransportHeaders) _
        As Stream Implements _
        IClientChannelSink.GetRequestStream
        Return Nothing
    End Function

    Public ReadOnly Property NextChannelSink() As IClientChannelSink _
        Implements IClientChannelSink.NextChannelSink
        Get
            Return _nextSink

        End Get

    End Property

    ''' <summary>
    ''' Each call writes two lines, e.g. "GetData -&gt; 512" for the request and "GetData &lt;-
    ''' 2500" for the response.
    ''' </summary>
    Public Sub ProcessMessage(ByVal msg As IMessage, _
        ByVal requestHeaders As ITransportHeaders, _
        ByVal requestStream As Stream, ByRef responseHeaders As _
        ITransportHeaders, ByRef responseStream As Stream) _
        Implements IClientChannelSink.ProcessMessage
        ' Implementation adds code to do some method call tracing.

        ' Trace current method call.
        Diagnostics.Trace.WriteLine( _
            msg.Properties("__MethodName").ToString() & _
            " -> " & ControlChars.Tab & requestStream.Length)

        ' Flushing after every line keeps the log complete even if the call that follows
        ' throws.
        Diagnostics.Trace.Flush()

        ' Push the message down to the transport sink
        _nextSink.ProcessMessage(msg, requestHeaders, requestStream, _
                responseHeaders, responseStream)
        ' Grab response stream, trace to it and replace
        ' the original response stream.

        Dim origStream As System.IO.Stream = responseStream
        ' The whole response is copied into memory so its length can be logged and the
        ' formatter can still read it; the transport stream is then closed.
        Dim ms As New System.IO.MemoryStream
        Dim bytes(1023) As Byte
        Dim b As Int32
        Do
            ' A 2500-byte response takes reads of 1024, 1024, 452 and 0 bytes; the final
            ' zero-byte write changes nothing.
            b = origStream.Read(bytes, 0, 1024)
            ms.Write(bytes, 0, b)
        Loop While b > 0
        origStream.Close()
        ' Rewound so the formatter deserializes from the first byte.
        ms.Seek(0, System.IO.SeekOrigin.Begin)
        responseStream = ms
        Diagnostics.Trace.WriteLine( _
            msg.Properties("__MethodName").ToString() & _
            " <- " & ControlChars.Tab & responseStream.Length)

        Diagnostics.Trace.Flush()

    End Sub

    Public Sub New(ByVal nextChannelSink As IClientChannelSink)
        _nextSink = nextChannelSink
    End Sub

    Public Sub AsyncProcessResponse( _
        ByVal sinkStack As IClientResponseChannelSinkStack, _
        ByVal state As Object, ByVal headers As ITransportHeaders, _
            ByVal stream As Stream) _
        Implements IClientChannelSink.AsyncProcessResponse
        ' The message has already been deserialized,
        ' so there is nothing to do.
        ' This method must be implemented if the class 
        ' implements IClientChannelSink.
    End Sub

End Class
