' Client-side .NET Remoting sinks that can compress, encrypt and trace calls. The provider builds
' a chain in which BinaryClientFormatterSink serializes the message and hands the stream to
' GZipClientChannelSink, which then passes it to the next provider's sink. For each call, the sink
' reads the provider's flags. It marks the headers, optionally creates a Rijndael key and IV that
' it sends RSA-encrypted in headers, and lets StreamManger replace the request and response
' streams. When Trace is on, it appends call and response sizes to a local log file. Any
' SocketException reaches the caller wrapped in a general Exception.
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Runtime.Remoting.Messaging
Imports System.Net.Sockets

Class GZipBinClientChannelSinkProvider
    Implements IClientChannelSinkProvider
    ' IClientChannelSinkProvider
    Public Property [Next]() As IClientChannelSinkProvider Implements IClientChannelSinkProvider.Next
        Get
            Return m_NextProvider
        End Get
        Set(ByVal value As IClientChannelSinkProvider)
            m_NextProvider = value
        End Set
    End Property

    Public Function CreateSink(ByVal channel As IChannelSender, ByVal url As String, ByVal remoteChannelData As Object) As IClientChannelSink Implements IClientChannelSinkProvider.CreateSink
        ' Order matters: the formatter sink sits outermost, so this sink receives an already
        ' serialized request stream. Next must be assigned before CreateSink runs.
        Return New BinaryClientFormatterSink(New GZipClientChannelSink(m_NextProvider.CreateSink(channel, url, remoteChannelData), Me))
    End Function

    ' Data members
    Private m_NextProvider As IClientChannelSinkProvider

    ''' <summary>
    ''' Encryption stays off until UseEncryption and PublicKey are set after construction.
    ''' </summary>
    Public Sub New(ByVal compression As Boolean, ByVal traceCalls As Boolean)

        UseCompression = compression
        [Trace] = traceCalls
    End Sub

    Private _useCompression As Boolean
    Public Property UseCompression() As Boolean
        Get
            Return _useCompression
        End Get
        Set(ByVal value As Boolean)
            _useCompression = value
        End Set
    End Property

    Private _trace As Boolean
    Public Property [Trace]() As Boolean
        Get
            Return _trace
        End Get
        Set(ByVal value As Boolean)
            _trace = value
        End Set
    End Property

    Private _useEncryption As Boolean
    Public Property UseEncryption() As Boolean
        Get
            Return _useEncryption
        End Get
        Set(ByVal value As Boolean)
            _useEncryption = value
        End Set
    End Property

    ''' <summary>
    ''' The key is read as an RSA CSP blob by ImportCspBlob when a call is made with encryption on.
    ''' </summary>
    Private _publicKey() As Byte
    Public Property PublicKey() As Byte()
        Get
            Return _publicKey
        End Get
        Set(ByVal value As Byte())
            _publicKey = value
        End Set
    End Property
End Class

Class GZipClientChannelSink
    Implements IClientChannelSink
    ' IClientChannelSink
    Public ReadOnly Property NextChannelSink() As IClientChannelSink Implements IClientChannelSink.NextChannelSink
        Get
            Return m_NextSink
        End Get
    End Property

    Public ReadOnly Property Properties() As IDictionary Implements IClientChannelSink.Properties
        Get
            ' This method is not called by the Formatter based sink.
            Return Nothing
        End Get
    End Property

    Public Sub AsyncProcessRequest(ByVal sinkStack As IClientChannelSinkStack, ByVal msg As IMessage, ByVal headers As ITransportHeaders, ByVal stream As System.IO.Stream) Implements IClientChannelSink.AsyncProcessRequest
        Throw New NotImplementedException()
    End Sub

    Public Sub AsyncProcessResponse(ByVal sinkStack As IClientResponseChannelSinkStack, ByVal state As Object, ByVal headers As ITransportHeaders, ByVal stream As System.IO.Stream) Implements IClientChannelSink.AsyncProcessResponse
        ' This function is not called by the formatter based sink.
        Throw New NotImplementedException()
    End Sub

    Public Function GetRequestStream(ByVal msg As IMessage, ByVal headers As ITransportHeaders) As System.IO.Stream Implements IClientChannelSink.GetRequestStream
        ' This function is not called by the formatter based sink.

        ' This function can be called when the CreateMessageSink
        ' SinkProperty is set in the channel configuration -
        ' to serialize the message and then we can use GZip to 
        ' compress the stream.
        Return m_NextSink.GetRequestStream(msg, headers)
    End Function

    ''' <summary>
    ''' Request headers are filled before the stream is wrapped, so the receiving side can read the
    ''' flags and keys. Tracing happens around the next sink's call.
    ''' </summary>
    Public Sub ProcessMessage(ByVal msg As IMessage, ByVal requestHeaders As ITransportHeaders, ByVal requestStream As System.IO.Stream, ByRef responseHeaders As ITransportHeaders, ByRef responseStream As System.IO.Stream) Implements IClientChannelSink.ProcessMessage
        Try

            If m_channelProvider.UseCompression Then
                ' The header is set only when compression is on; with compression off, no
                ' Compressed header is added.
                requestHeaders("Compressed") = True
            End If

            Dim encryptKey As RijndaelManaged = Nothing
            If m_channelProvider.UseEncryption Then
                ' A new symmetric key and IV are created for every call, so no key state carries
                ' over between messages.
                encryptKey = New RijndaelManaged()
                encryptKey.GenerateKey()
                encryptKey.GenerateIV()

                Using cryptoProvider As New RSACryptoServiceProvider()
                    cryptoProvider.ImportCspBlob(m_channelProvider.PublicKey)
                    Dim encryptIvString As String
                    ' The True argument selects OAEP padding. Key and IV are each RSA-encrypted
                    ' and then Base64-encoded, because header values travel as text.
                    Dim encryptKeyString As String = Convert.ToBase64String(cryptoProvider.Encrypt(encryptKey.Key, True))
                    requestHeaders("EncryptKey") = encryptKeyString

                    encryptIvString = Convert.ToBase64String(cryptoProvider.Encrypt(encryptKey.IV, True))
                    requestHeaders("EncryptIV") = encryptIvString
                End Using
            End If

            Using streamMng As New Expertis.Engine.Remoting.StreamManger(m_channelProvider.UseCompression, m_channelProvider.UseEncryption)
                ' Encryptor stays Nothing when encryption is off.
                streamMng.Encryptor = encryptKey

                ' The ByVal requestStream is reassigned, so the next sink receives the wrapped
                ' stream. The traced length is therefore that of the outgoing bytes.
                requestStream = streamMng.GetOutgoingStream(requestStream)

                If m_channelProvider.Trace Then
                    WriteLogCall(msg, requestStream)
                End If

                m_NextSink.ProcessMessage(msg, requestHeaders, requestStream, _
                                      responseHeaders, responseStream)

                ' The response is logged before GetIncomingStream, so the length recorded is that
                ' of the raw bytes as received.
                If m_channelProvider.Trace Then
                    WriteLogResponse(msg, responseStream)
                End If

                ' The replaced stream reaches the formatter through the ByRef parameter.
                responseStream = streamMng.GetIncomingStream(responseStream)
            End Using
        Catch ex As SocketException
            Throw New Exception("El servidor no está disponible temporalmente. Por favor, inténtelo de nuevo más tarde.", ex)
        End Try
    End Sub

    Private Sub WriteLogCall(ByVal msg As IMessage, ByVal requestStream As System.IO.Stream)
        Try


            If TypeOf msg Is IMethodCallMessage Then
                Dim [call] As IMethodCallMessage = CType(msg, IMethodCallMessage)
                Dim args As String = Nothing
                ' The line has the form "Uri.Method -> 512" followed by " : " and comma-separated
                ' arguments, for example "x.Get -> 512 : "abc", null".
                Dim sLine As String = [call].Uri + "." + [call].MethodName + " -> " + CStr(requestStream.Length)
                For i As Integer = 0 To [call].Args.Length - 1
                    If args Is Nothing Then
                        args = " : "
                    Else
                        args += ", "
                    End If
                    If [call].Args(i) Is Nothing Then
                        args += "null"
                    ElseIf TypeOf [call].Args(i) Is String Then
                        args &= """" & [call].Args(i) & """"
                    ElseIf TypeOf [call].Args(i) Is IFilter Then
                        ' Filters are logged as the text produced by AdoFilterComposer instead of
                        ' by ToString.
                        args &= New Expertis.Engine.AdoFilterComposer().ComposeFilter([call].Args(i))
                    ElseIf TypeOf [call].Args(i) Is Expertis.Engine.BusinessCallData Then
                        ' Only the first key and value of NewData are logged.
                        args &= CType([call].Args(i), Expertis.Engine.BusinessCallData).NewData.Keys(0) + " = " & CType([call].Args(i), Expertis.Engine.BusinessCallData).NewData.Values(0)
                    Else
                        args += [call].Args(i).ToString
                    End If

                Next
                WriteLog(sLine + args)
            End If

        Catch ex As Exception
            Try
                WriteLog(ex.Message)
            Catch
            End Try
        End Try
    End Sub

    Private Sub WriteLogResponse(ByVal msg As IMessage, ByRef responseStream As Stream)
        Try
            If TypeOf msg Is IMethodCallMessage Then
                Dim [call] As IMethodCallMessage = CType(msg, IMethodCallMessage)

                ' The response is copied in 4096-byte chunks into a MemoryStream so that Length
                ' can be read. Because responseStream is ByRef, the caller then continues with
                ' this buffered copy, rewound to position 0.
                Dim streamBackp As New System.IO.MemoryStream()
                Dim buffer(4095) As Byte
                Dim count As Integer = responseStream.Read(buffer, 0, 4096)
                While count > 0
                    streamBackp.Write(buffer, 0, count)
                    count = responseStream.Read(buffer, 0, 4096)
                End While
                streamBackp.Position = 0
                responseStream.Close()
                responseStream = streamBackp

                Dim sLine As String = [call].Uri + "." + [call].MethodName + " <- " + CStr(responseStream.Length)

                WriteLog(sLine)
                responseStream.Position = 0
            End If

        Catch ex As Exception
            Try
                WriteLog(ex.Message)
            Catch
            End Try
        End Try
    End Sub


    Private Sub WriteLog(ByVal logLine As String)
        ' The file is opened in append mode and created if absent. Every call opens and closes it
        ' again.
        Using sw As New System.IO.StreamWriter(_logFileName, True)
            sw.WriteLine(System.DateTime.Now.ToString("hh:mm:ss.fff") + ControlChars.Tab + logLine)
        End Using
    End Sub

    ''' <summary>
    ''' The relative name resolves against the process's current directory.
    ''' </summary>
    Private _logFileName As String = "remotingtrace.log"

    ' Data members
    Private m_NextSink As IClientChannelSink
    Private ReadOnly m_channelProvider As GZipBinClientChannelSinkProvider

    ''' <summary>
    ''' Only sink is checked; the provider is stored as given, and every call reads its flags.
    ''' </summary>
    Public Sub New(ByVal sink As IClientChannelSink, ByVal channelProvider As GZipBinClientChannelSinkProvider)
        If sink Is Nothing Then
            Throw New ArgumentNullException("sink")
        End If
        m_NextSink = sink
        m_channelProvider = channelProvider
    End Sub
End Class
