' Shared client-side hub of the shell: it reads remoting settings from a config file, registers
' the client channel and well-known proxy types, logs in, keeps the session token, session
' descriptor and translation dictionary in shared fields, and opens programs as MDI children named
' by their program ID. ConfigureRemoting has to run before the first ApplicationService or
' DataEngine is created for those objects to be remote proxies, because only registered well-known
' types are activated remotely. Login then fills s_Token, which most other members dereference,
' and by its SessionInfo flags fetches the session descriptor, the dictionary and newer business
' assemblies. Program descriptors are fetched on background jobs while a form is being created,
' and readers wait for a pending job under one shared lock. Option Compare Text makes every = and
' <> string comparison in this file case-insensitive, which matters for config keys, channel names
' and form-name lookups.
Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports System
Imports System.IO
Imports System.Collections
Imports System.Collections.Generic
Imports System.Configuration
Imports System.Reflection
Imports System.Xml
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.[Global]
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Http
Imports System.Runtime.Remoting.Channels.Tcp
Imports System.Runtime.Remoting.Messaging

Partial Public Class ExpertisApp

	''' <summary>
	''' AppSettings key read by both ValidateUser overloads; its value must parse as a Guid or New
	''' Guid throws FormatException.
	''' </summary>
	Private Const EnterpriseIdKey As String = "EnterpriseId"
    ''' <summary>
    ''' Remoting configuration file used in File mode when the settings name no RemotingFile;
    ''' resolved against the current directory.
    ''' </summary>
    Private Const CONFIG_FILE As String = "Expertis.Shell.config"

	''' <summary>
	''' Starts as the raw host string chosen by ConfigureRemoting and is replaced by the DNS host
	''' name when the lookup succeeds; it is what the splash shows.
	''' </summary>
	Public Shared HostName As String

    ''' <summary>
    ''' These key strings are compared with the value of the first attribute of each config element,
    ''' and thanks to Option Compare Text "remotingport" matches as well as "RemotingPort".
    ''' </summary>
    Private Const RemotingModeKey As String = "RemotingMode"
	Private Const RemotingPortKey As String = "RemotingPort"
    Private Const RemotingFileKey As String = "RemotingFile"
    Private Const RemotingHostKey As String = "RemotingHost"
	Private Const RemotingTraceKey As String = "RemotingTrace"
    Private Const RemotingChannelKey As String = "RemotingChannel"
	Private Const RemotingVirtualPathKey As String = "RemotingVirtualPath"
	Private Const RemotingUrlKey As String = "RemotingUrl"
    Private Const RemotingCompressionKey As String = "RemotingCompression"
    Private Const RemotingEncryptionKey As String = "RemotingEncryption"

	''' <summary>
	''' Disabled skips both registration paths; Automatic resolves a host and registers the system
	''' types in code, falling back to File when no host is found; File hands a remoting config file
	''' to RemotingConfiguration.Configure.
	''' </summary>
	Public Enum RemotingMode
		Disabled
		Automatic
		File
	End Enum
		
    ''' <summary>
    ''' Filled by ReadRemotingConfigFile; HostIP is the only field set later, and only on the
    ''' Automatic path, so URL builders that read it stay inert in other modes.
    ''' </summary>
    Public Structure RemotingProperties
        Dim Mode As RemotingMode
        Dim Port As Int32
        Dim File As String
        Dim Host As String
        Dim HostIP As String
        Dim Trace As Boolean
        Dim Channel As String
        Dim VirtualPath As String
        Dim Url As String
        Dim RemotingCompression As Boolean
        Dim RemotingEncryption As Boolean
    End Structure

    ''' <summary>
    ''' Shared state read by the URL builders, by AddClientChannelSink, by Login (Mode) and by
    ''' GetClient (HostIP, Port, compression and encryption flags).
    ''' </summary>
    Public Shared RemotingInfo As RemotingProperties

    ''' <summary>
    ''' Registers one client channel for the process, only when no channel is registered yet, and
    ''' returns its sink provider; when a channel already exists it returns Nothing, and a
    ''' RemotingException during registration is swallowed and also gives Nothing.
    ''' </summary>
    Private Shared Function AddClientChannelSink() As GZipBinClientChannelSinkProvider

        Dim clientChannelSink As IClientChannelSinkProvider
        Try
            If ChannelServices.RegisteredChannels.Length = 0 Then

                Dim channel As IChannel
                Dim properties As New SortedList()
                properties("socketCacheTimeout") = 0
                properties("socketCachePolicy") = System.Runtime.Remoting.Channels.SocketCachePolicy.AbsoluteTimeout
                properties("retryCount") = 10

                ' One provider carries the compression and trace flags for both HTTP and TCP
                ' channels, so those settings apply whichever transport is chosen.
                clientChannelSink = New GZipBinClientChannelSinkProvider(RemotingInfo.RemotingCompression, RemotingInfo.Trace)

                ' Any channel value other than http or https, including the default tcp or an
                ' unknown scheme, ends up on a TcpClientChannel.
                If RemotingInfo.Channel = "http" Or RemotingInfo.Channel = "https" Then
                    channel = New HttpClientChannel(properties, clientChannelSink)
                    If RemotingInfo.Channel = "https" Then
                        ' The callback is set on ServicePointManager, so it governs certificate
                        ' checks for every HTTPS request in the process, not just remoting calls.
                        ServicePointManager.ServerCertificateValidationCallback = AddressOf ExpertisRemoteCertificateValidationCallback
                    End If
                    ' The default proxy, when one exists, authenticates with the logged-on Windows
                    ' user's credentials so HTTP channels can pass through it.
                    If Not WebRequest.DefaultWebProxy Is Nothing Then WebRequest.DefaultWebProxy.Credentials = CredentialCache.DefaultCredentials
                Else
                    channel = New TcpClientChannel(properties, clientChannelSink)
                End If
                ' Passing False means the channel is registered without requiring remoting
                ' security (ensureSecurity).
                ChannelServices.RegisterChannel(channel, False)
            End If
            Return clientChannelSink
        Catch ex As RemotingException
        End Try
    End Function

    ''' <summary>
    ''' A server certificate is accepted only when the SSL handshake reported no policy errors at
    ''' all; any name mismatch, chain problem or missing certificate rejects it.
    ''' </summary>
    Public Shared Function ExpertisRemoteCertificateValidationCallback(ByVal sender As Object, ByVal certificate As X509Certificate, ByVal chain As X509Chain, ByVal sslPolicyErrors As SslPolicyErrors) As Boolean
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function

	''' <summary>
	''' Resets Mode, Port, Channel, Url, compression and trace to defaults before reading, so a
	''' second call starts from those; File, Host, VirtualPath, HostIP and RemotingEncryption are
	''' not reset and keep earlier values unless the file sets them again.
	''' </summary>
	Private Shared Sub ReadRemotingConfigFile(ByVal configFile As String)

		Dim sPort As String = String.Empty

		RemotingInfo.Mode = RemotingMode.Automatic
		RemotingInfo.Port = 28294
		RemotingInfo.Channel = "tcp"
		RemotingInfo.Url = String.Empty

        RemotingInfo.RemotingCompression = False
        RemotingInfo.Trace = False

		' When the file is absent the defaults stand: Automatic mode, the default port and the tcp
		' channel, and the Url override below is never applied.
		If File.Exists(configFile) Then

            Dim reader As XmlTextReader
            Using fReader As New FileStream(configFile, FileMode.Open, FileAccess.Read)

                reader = New XmlTextReader(fReader)
                ' With no resolver, external DTDs and entities referenced by the file are not
                ' fetched.
                reader.XmlResolver = Nothing
                Do While reader.Read
                    ' Any element with attributes is considered, in document order: reader(0) is
                    ' the first attribute's value, used as the key, and reader(1) the second's,
                    ' used as the value, as in an add element with key and value attributes; a
                    ' later element with the same key overrides an earlier one.
                    If reader.HasAttributes Then
                        ' Enum.Parse ignores case here, so "file" selects File; an unknown name
                        ' throws ArgumentException, which is not caught and reaches the
                        ' ConfigureRemoting caller.
                        If reader(0) = RemotingModeKey AndAlso Not String.IsNullOrEmpty(reader(1)) Then
                            RemotingInfo.Mode = CType([Enum].Parse(GetType(RemotingMode), reader(1), True), RemotingMode)
                        ElseIf (reader(0) = RemotingPortKey) Then
                            ' An empty value keeps the default port; a non-numeric one makes CInt
                            ' throw an InvalidCastException that reaches the caller.
                            sPort = reader(1)
                            If String.Compare(sPort, String.Empty) <> 0 Then
                                RemotingInfo.Port = CInt(sPort)
                            End If
                        ElseIf (reader(0) = RemotingFileKey) Then
                            ' File and Host are taken exactly as written, without trimming.
                            RemotingInfo.File = reader(1)
                        ElseIf (reader(0) = RemotingHostKey) Then
                            RemotingInfo.Host = reader(1)
                        ElseIf (reader(0) = RemotingChannelKey) Then
                            ' A blank channel keeps tcp; otherwise it is trimmed and lower-cased
                            ' so later comparisons against "http", "https" and "tcp" see a
                            ' normalized value.
                            If reader(1).Trim <> String.Empty Then
                                RemotingInfo.Channel = reader(1).Trim.ToLower
                            End If
                        ElseIf (reader(0) = RemotingVirtualPathKey) Then
                            ' Trailing slashes are removed so the URL builders can append exactly
                            ' one "/"; "app/" becomes "app".
                            RemotingInfo.VirtualPath = reader(1).Trim.TrimEnd("/"c)
                        ElseIf (reader(0) = RemotingUrlKey) Then
                            RemotingInfo.Url = reader(1).Trim.TrimEnd("/"c)
                        ElseIf (reader(0) = RemotingCompressionKey) Then
                            If Not String.IsNullOrEmpty(reader(1)) Then
                                ' Boolean.Parse accepts "True" or "False" in any case; any other
                                ' text throws FormatException to the caller.
                                RemotingInfo.RemotingCompression = Boolean.Parse(reader(1))
                            End If
                        ElseIf (reader(0) = RemotingEncryptionKey) Then
                            If Not String.IsNullOrEmpty(reader(1)) Then
                                RemotingInfo.RemotingEncryption = Boolean.Parse(reader(1))
                            End If
                        ElseIf (reader(0) = RemotingTraceKey) Then
                            If Not String.IsNullOrEmpty(reader(1)) Then
                                RemotingInfo.Trace = Boolean.Parse(reader(1))
                            End If
                        End If
                    End If
                Loop
                reader.Close()
            End Using

            If RemotingInfo.Url <> String.Empty Then
                Dim uri As New Uri(RemotingInfo.Url)
                RemotingInfo.Channel = uri.Scheme.ToLower
                RemotingInfo.Host = uri.Host
                ' Uri.Port is -1 only for schemes with no known default port, such as tcp without
                ' an explicit port; http and https without a port yield 80 and 443, not the
                ' default here.
                RemotingInfo.Port = CInt(IIf(uri.Port = -1, 28294, uri.Port))
                RemotingInfo.VirtualPath = uri.AbsolutePath.TrimEnd("/"c)
            End If

        End If

	End Sub

	''' <summary>
	''' Uses "&lt;base directory&gt;\&lt;AppDomain friendly name&gt;.config" as the settings file.
	''' </summary>
	Public Shared Sub ConfigureRemoting()
		ConfigureRemoting(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, AppDomain.CurrentDomain.FriendlyName & ".config"))
	End Sub

	''' <summary>
	''' Reads the settings, then in Automatic mode picks a host, records it in HostIP and registers
	''' the four system service types in code; if no host is found, or the mode is File, it falls
	''' through to the remoting config file. The splash, if any, is told the final HostName.
	''' </summary>
	Public Shared Sub ConfigureRemoting(ByVal fileName As String)

        ReadRemotingConfigFile(fileName)

		'IMPORTANTE: Si se desea usar el modo automático de "descubrimiento"
		'debe usarse el host como identificador único de la instancia, 
		'no el nombre de la máquina. Esto es debido a que cuando se descubren
		'las máquinas en la red (ver el fición Remoting.vb), solo se pueden
		'obtener las direcciones IP. De este modo, la búsqueda:
		'Host = GetRemotingHostByMachineName(Environment.MachineName)
		'que puede sernos válida para algunas cosas, no nos permitiría "descubrir"
		'este servidor. Esto afecta a una serie de componentes de tecnología cliente.

		If RemotingInfo.Mode = RemotingMode.Automatic Then
			'IMPORTANTE: Esto debe ir de la forma que está ahora que se compila para cliente y server
			Dim Host As String = Nothing
			' An explicit RemotingHost always wins; UDP discovery is attempted only for tcp, so
			' http or https without a host leaves Host as Nothing and switches to File mode.
			If Len(RemotingInfo.Host) Then
				Host = RemotingInfo.Host
			ElseIf (RemotingInfo.Channel = "tcp") Then
				Host = GetRemotingServerIP(RemotingInfo.Port)
			End If

			' Discovery found nothing, so the File branch below runs in the same call.
			If Host Is Nothing Then
				RemotingInfo.Mode = RemotingMode.File
			Else
				' HostIP may hold a machine name rather than a numeric address when RemotingHost
				' names one; the URL builders use it verbatim.
				RemotingInfo.HostIP = Host
				HostName = Host

				' Registration happens before the DNS lookup, which only refines the display name;
				' a failing lookup cannot stop the types from being registered.
				ConfigureSystemRemotingTypes()
                Try
                    ' Resolution errors are ignored and HostName keeps the raw host string.
                    Dim hostEntry As IPHostEntry = Dns.GetHostEntry(Host)
                    If hostEntry.HostName.Length Then
                        HostName = hostEntry.HostName
                    End If
                Catch
                End Try
            End If
        End If

		' Reached both by an explicit File mode and by the Automatic fallback.
		If RemotingInfo.Mode = RemotingMode.File Then
			' No RemotingFile setting means the default shell config file is used.
			If Len(RemotingInfo.File) = 0 Then
				RemotingInfo.File = CONFIG_FILE
			End If
			' If the file does not exist nothing is registered, so service objects created later
			' are ordinary local instances rather than proxies.
			If System.IO.File.Exists(RemotingInfo.File) Then
				RemotingConfiguration.Configure(RemotingInfo.File, False)
            End If
        End If

		' The splash is Nothing unless InitSplash created it and CloseSplash has not yet run.
		If Not s_Splash Is Nothing Then
			s_Splash.SetHostName(HostName)
		End If

    End Sub


	''' <summary>
	''' Broadcasts the local IPv4 address as a UDP datagram to the remoting port and takes the
	''' sender of the first reply within one second as the server; a timeout, socket error or
	''' missing local address yields Nothing.
	''' </summary>
	Private Shared Function GetRemotingServerIP(ByVal port As Int32) As String
		Dim server As String = Nothing
		Dim ip As IPAddress = GetIpAddress()
		If ip Is Nothing Then Return Nothing

		Dim socket As New Socket(AddressFamily.InterNetwork, SocketType.Dgram, ProtocolType.Udp)
		' ReceiveTimeout is in milliseconds, so ReceiveFrom gives up after one second and throws,
		' which the empty Catch turns into a Nothing result.
		socket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReceiveTimeout, 1000)
		socket.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.Broadcast, 1)

		' ipData(16) declares 17 bytes; byte 0 stays zero, the four IPv4 address bytes go to
		' indexes 1 to 4 and the rest stay zero. The same buffer receives the reply, whose content
		' is never inspected, only its length and sender.
		Dim ipData(16) As Byte
		ip.GetAddressBytes().CopyTo(ipData, 1)

		Try
			socket.SendTo(ipData, New IPEndPoint(IPAddress.Broadcast, port))

			Dim receiveEP As IPEndPoint = New IPEndPoint(IPAddress.Any, 0)
			Dim receiveLen As Integer = socket.ReceiveFrom(ipData, receiveEP)

			If (receiveLen > 0) Then
				server = receiveEP.Address.ToString()
				' A reply coming from this machine's own address is mapped to the loopback
				' address, so a server on the same computer is reached locally.
				If server = ip.ToString Then server = IPAddress.Loopback.ToString
			End If
		Catch
		Finally
			' The socket is closed whether the exchange succeeded, timed out or failed.
			socket.Close()
		End Try
		Return server
	End Function

	''' <summary>
	''' Returns the first IPv4 entry in the DNS addresses of this machine's host name; if there is
	''' none or DNS fails, validIP is never assigned and Nothing is returned.
	''' </summary>
	Private Shared Function GetIpAddress() As IPAddress
		Dim validIP As IPAddress
		Try
			For Each ip As IPAddress In Dns.GetHostEntry(Dns.GetHostName).AddressList
				If ip.AddressFamily = AddressFamily.InterNetwork Then
					validIP = ip
					Exit For
				End If
			Next
		Catch
		End Try
		Return validIP
	End Function

    ''' <summary>
    ''' HTTP and HTTPS object URIs get a ".rem" suffix; for tcp it returns Nothing, and
    ''' concatenating Nothing adds nothing, so "DataEngine" stays "DataEngine".
    ''' </summary>
    Private Shared Function GetRemotingUriSufix() As String
        Dim Uri As String = Nothing
        If RemotingInfo.Channel = "http" Or RemotingInfo.Channel = "https" Then
            Uri = ".rem"
        End If
        Return Uri
    End Function

	''' <summary>
	''' Derives the three registration values from the type: a type Foo in Bar.dll over http
	''' registers class "Namespace.Foo", assembly "Bar" and object URI "Foo.rem".
	''' </summary>
	Public Shared Sub ConfigureRemotingType(ByVal type As Type)
		Dim sufix As String = GetRemotingUriSufix()
        ConfigureRemotingType(type.FullName, System.IO.Path.GetFileNameWithoutExtension(type.Assembly.Location), type.Name & sufix)
	End Sub

	Public Shared Sub ConfigureRemotingType(ByVal className As String, ByVal assemblyName As String, ByVal uri As String)
		' Registration is skipped silently when no host was resolved (File or Disabled mode, or
		' before ConfigureRemoting) or when the port is zero.
		If RemotingInfo.HostIP Is Nothing Or RemotingInfo.Port = 0 Then Return
        Dim url As String = RemotingInfo.Channel & "://" & RemotingInfo.HostIP & ":" & CStr(RemotingInfo.Port) & "/"
		If Not String.IsNullOrEmpty(RemotingInfo.VirtualPath) Then
			url &= RemotingInfo.VirtualPath & "/"
		End If

		' Unlike ConfigureSystemRemotingTypes, there is no IsWellKnownClientType check first; the
		' entry is registered as given.
		Dim clientEntry As New WellKnownClientTypeEntry(className, assemblyName, url & uri)
		RemotingConfiguration.RegisterWellKnownClientType(clientEntry)
	End Sub

	''' <summary>
	''' Registers the four system services the shell talks to, each under "&lt;base url&gt;&lt;type
	''' name&gt;&lt;suffix&gt;", skipping any type already registered, so repeating
	''' ConfigureRemoting does not register them twice. It reads HostIP without a null check and is
	''' only called after HostIP is set.
	''' </summary>
	Private Shared Sub ConfigureSystemRemotingTypes()

		Dim url As String = RemotingInfo.Channel & "://" & RemotingInfo.HostIP & ":" & CStr(RemotingInfo.Port) & "/"
		If Not String.IsNullOrEmpty(RemotingInfo.VirtualPath) Then
			url &= RemotingInfo.VirtualPath & "/"
		End If
		Dim sufix As String = GetRemotingUriSufix()
        Dim type As Type

        type = GetType(ApplicationService)
        If RemotingConfiguration.IsWellKnownClientType(type) Is Nothing Then
            RemotingConfiguration.RegisterWellKnownClientType(type, url & type.Name + sufix)
        End If

        type = GetType(ManagerService)
        If RemotingConfiguration.IsWellKnownClientType(type) Is Nothing Then
            RemotingConfiguration.RegisterWellKnownClientType(type, url & type.Name + sufix)
        End If

        type = GetType(DataEngine)
        If RemotingConfiguration.IsWellKnownClientType(type) Is Nothing Then
            RemotingConfiguration.RegisterWellKnownClientType(type, url & type.Name + sufix)
        End If

        type = GetType(HostAppDomain)
        If RemotingConfiguration.IsWellKnownClientType(type) Is Nothing Then
            RemotingConfiguration.RegisterWellKnownClientType(type, url & type.Name + sufix)
        End If

	End Sub

	''' <summary>
	''' Asks the server, through an ApplicationService proxy, for its published types and registers
	''' each as a client type at the base URL plus the server-given URI; types from DataEngine's own
	''' assembly and types already registered are skipped. It relies on the system types having been
	''' registered first.
	''' </summary>
	Public Shared Sub ConfigureBusinessRemotingTypes()

		Dim url As String = RemotingInfo.Channel & "://" & RemotingInfo.HostIP & ":" & CStr(RemotingInfo.Port) & "/"
		If Not String.IsNullOrEmpty(RemotingInfo.VirtualPath) Then
			url &= RemotingInfo.VirtualPath & "/"
		End If
		Dim businessName As String = GetType(DataEngine).Assembly.GetName.Name
		Dim client As New ApplicationService()
		For Each pt As RemType In client.GetPublishedTypes
			Dim name As String = pt.TypeName.Substring(pt.TypeName.LastIndexOf(".") + 1)
			If pt.AssemblyName <> businessName AndAlso RemotingConfiguration.IsWellKnownClientType(pt.TypeName, pt.AssemblyName) Is Nothing Then
				Dim clientEntry As New WellKnownClientTypeEntry(pt.TypeName, pt.AssemblyName, url & pt.Uri)
				RemotingConfiguration.RegisterWellKnownClientType(clientEntry)
			End If
		Next

    End Sub

#Region "Directorios de la cuenta de usuario"

#Region "Layouts"

    ''' <summary>
    ''' Per-user layout folders live under the roaming AppData folder, one subfolder per user.
    ''' </summary>
    Private Const cLAYOUTSFOLDER As String = "Cyrinex\Expertis\Layouts\"
    Private Shared mUserLayoutFolder As String

    ''' <summary>
    ''' A result is cached only once it is non-empty; while no user name is known GetLayoutFolder
    ''' returns Nothing and the next access tries again.
    ''' </summary>
    Public Shared ReadOnly Property UserLayoutFolder() As String
        Get
            If Len(mUserLayoutFolder) = 0 Then
                mUserLayoutFolder = GetLayoutFolder()
            End If
            Return mUserLayoutFolder
        End Get
    End Property

    Private Shared Function GetLayoutFolder() As String

        Dim file As String
        If Len(UserName()) Then
            file = System.IO.Path.Combine(System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cLAYOUTSFOLDER), Replace(UserName, "\", "."))

            If Not Directory.Exists(file) Then
                Directory.CreateDirectory(file)
            End If
            Return file
        End If

    End Function

#End Region

#Region "Ultimos registros usados"

    ''' <summary>
    ''' Last-used record folders are split by user and by database, so each database keeps its own
    ''' history.
    ''' </summary>
    Private Const cLastUsedFolder As String = "Cyrinex\Expertis\LastUsedRecords"
    Shared mLastUsedFolder As String

    ''' <summary>
    ''' SetDataBase assigns Nothing here so the next read rebuilds the path under the newly selected
    ''' database name.
    ''' </summary>
    Public Overloads Shared Property LastUsedFolder() As String
        Get
            If Len(mLastUsedFolder) = 0 Then
                mLastUsedFolder = GetLastUsedFolder()
            End If
            Return mLastUsedFolder
        End Get
        Set(ByVal value As String)
            mLastUsedFolder = value
        End Set
    End Property

    ''' <summary>
    ''' Builds "&lt;AppData&gt;\Cyrinex\Expertis\LastUsedRecords\&lt;user&gt;\&lt;database&gt;" and
    ''' creates it; DataBaseName dereferences s_Token, so this needs a completed login.
    ''' </summary>
    Private Shared Function GetLastUsedFolder() As String

        Dim file As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), System.IO.Path.Combine(System.IO.Path.Combine(cLastUsedFolder, Replace(UserName, "\", ".")), DataBaseName))

        If Not Directory.Exists(file) Then
            Directory.CreateDirectory(file)
        End If
        Return file

    End Function

#End Region

#Region "Búsquedas avanzadas"
    Public Const cDYNAMICFILTERFOLDER As String = "Cyrinex\Expertis\DynamicFilter\"

    Private Const cADVANCEDSEARCHRFOLDER As String = "Cyrinex\Expertis\AdvancedSearch\"
    Private Shared mAdvancedSearchFolder As String
    Private Shared mDynamicFilterFolder As String

    ''' <summary>
    ''' Before login GetAdvancedSearchFolder returns an empty string, which is not cached, so the
    ''' path is worked out again once a token exists.
    ''' </summary>
    Public Shared ReadOnly Property AdvancedSearchFolder() As String
        Get
            If Len(mAdvancedSearchFolder) = 0 Then
                mAdvancedSearchFolder = GetAdvancedSearchFolder()
            End If
            Return mAdvancedSearchFolder
        End Get
    End Property

    ''' <summary>
    ''' Returns an empty string before login and Nothing when the token has no user name; otherwise
    ''' "&lt;AppData&gt;\Cyrinex\Expertis\AdvancedSearch\&lt;user&gt;", created if needed.
    ''' </summary>
    Private Shared Function GetAdvancedSearchFolder() As String
        If Token Is Nothing Then Return String.Empty
        If String.IsNullOrEmpty(UserName) Then Return Nothing
        Dim filePath As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), System.IO.Path.Combine(cADVANCEDSEARCHRFOLDER, Replace(UserName, "\", ".")))
        If Not Directory.Exists(filePath) Then
            Directory.CreateDirectory(filePath)
        End If
        Return filePath
    End Function

    ''' <summary>
    ''' Cached like AdvancedSearchFolder; a Nothing result before login is retried on the next read.
    ''' </summary>
    Public Shared ReadOnly Property DynamicFilterFolder() As String
        Get
            If Len(mDynamicFilterFolder) = 0 Then
                mDynamicFilterFolder = GetDynamicFilterFolder()
            End If
            Return mDynamicFilterFolder
        End Get
    End Property

    ''' <summary>
    ''' Same per-user layout as the advanced search folder, but rooted at the public dynamic filter
    ''' constant and returning Nothing rather than an empty string before login.
    ''' </summary>
    Private Shared Function GetDynamicFilterFolder() As String
        If Token Is Nothing Then Return Nothing
        If String.IsNullOrEmpty(UserName) Then Return Nothing
        Dim filePath As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), System.IO.Path.Combine(cDYNAMICFILTERFOLDER, Replace(UserName, "\", ".")))
        If Not Directory.Exists(filePath) Then
            Directory.CreateDirectory(filePath)
        End If
        Return filePath
    End Function

#End Region

#End Region

	''' <summary>
	''' Argument handed to the background descriptor job: the program to describe and the form kind
	''' GetFormType detected for it.
	''' </summary>
	Private Class ThreadProgramInfo
		Public ProgramID As Guid
		Public AsociateAction As AssociateActionTo
	End Class

	
    ''' <summary>
    ''' Reads the descriptor cache; on a miss it looks for a pending fetch job, waits for it to
    ''' finish and reads the cache again, otherwise returning Nothing. It never starts a fetch by
    ''' itself.
    ''' </summary>
    Public Shared Property ProgramDescriptor(ByVal programID As Guid) As ProgramDescriptor
        Get
            Dim value As ProgramDescriptor
            Dim found As Boolean
            Dim aJob As AsyncJob = Nothing
            ' Both dictionaries are checked under one lock so a job cannot finish and unregister
            ' between the cache miss and the job lookup.
            SyncLock s_programDescriptorLock
                found = s_programDescriptors.TryGetValue(programID, value)
                If Not found Then s_programDescriptorJobs.TryGetValue(programID, aJob)
            End SyncLock
            If Not found AndAlso aJob IsNot Nothing Then
                ' The wait happens outside the lock because the job itself takes the same lock to
                ' store its result and unregister; waiting inside it would block the job.
                aJob.WaitForEnd()
                SyncLock s_programDescriptorLock
                    s_programDescriptors.TryGetValue(programID, value)
                End SyncLock
            End If
            Return value
        End Get
        Set(ByVal Value As ProgramDescriptor)
            SyncLock s_programDescriptorLock
                s_programDescriptors(programID) = Value
            End SyncLock
        End Set
    End Property

    ''' <summary>
    ''' Replaces the dictionary rather than clearing it; pending jobs stay registered and store
    ''' their results into the new dictionary.
    ''' </summary>
    Private Shared Sub ResetProgramsDescriptorCache()
        SyncLock s_programDescriptorLock
            s_programDescriptors = New Dictionary(Of Guid, ProgramDescriptor)
        End SyncLock
    End Sub

	''' <summary>
	''' Skips the empty Guid and programs already described; the ProgramDescriptor check also waits
	''' out any fetch still running for the same ID. The job is registered before it starts so
	''' concurrent readers can find and wait on it.
	''' </summary>
	Private Shared Sub BeginGetProgramDescriptor(ByVal programInfo As ThreadProgramInfo)
		If Not programInfo.ProgramID.Equals(Guid.Empty) AndAlso ProgramDescriptor(programInfo.ProgramID) Is Nothing Then
			Dim aJob As New AsyncJob(AddressOf GetProgramDescriptor)
			SyncLock s_programDescriptorLock
				s_programDescriptorJobs.Add(programInfo.ProgramID, aJob)
			End SyncLock
			aJob.Start(programInfo)
		End If
	End Sub	

    ''' <summary>
    ''' Runs on the job thread; the server call gets the form kind through ProgramProperties.
    ''' Finally unregisters the job even when the call throws, so readers never wait on a finished
    ''' job, though in that case no descriptor is cached.
    ''' </summary>
    Private Shared Sub GetProgramDescriptor(ByVal programInfo As ThreadProgramInfo)
        Dim properties As New ProgramProperties()
        properties.AsociateAction = programInfo.AsociateAction

        Dim client As New ApplicationService()
        Try
            ProgramDescriptor(programInfo.ProgramID) = client.GetProgramDescriptor(programInfo.ProgramID, properties)
        Finally
            SyncLock s_programDescriptorLock
                s_programDescriptorJobs.Remove(programInfo.ProgramID)
            End SyncLock
        End Try
    End Sub

    ''' <summary>
    ''' Guards both s_programDescriptors and s_programDescriptorJobs.
    ''' </summary>
    Private Shared ReadOnly s_programDescriptorLock As New Object()
    Private Shared s_programDescriptors As New Dictionary(Of Guid, ProgramDescriptor)
    Private Shared s_programDescriptorJobs As New Dictionary(Of Guid, AsyncJob)

    ''' <summary>
    ''' Kept sorted by UsedDate ascending after every add, with at most seven entries; CloseSession
    ''' sends it to the server on logout.
    ''' </summary>
    Private Shared _LastUsedPrograms() As UserSpecialProgram
		
    Private Const MAXLASTUSEDPROGRAMS As Integer = 7

	''' <summary>
	''' After a reset GetLastUsedPrograms returns Nothing until the next AddLastUsedProgram creates
	''' a new array.
	''' </summary>
	Public Shared Sub ResetLastUsedPrograms()
		_LastUsedPrograms = Nothing
	End Sub

	Public Shared Function GetLastUsedPrograms() As UserSpecialProgram()
		Return _LastUsedPrograms
	End Function

	''' <summary>
	''' Records a use of a program; with checkContains a matching entry ends the search and no new
	''' entry is added, without it the same program may appear more than once.
	''' </summary>
	Public Shared Sub AddLastUsedProgram(ByVal programId As Guid, Optional ByVal checkContains As Boolean=False)
		If _LastUsedPrograms Is Nothing Then
			' ReDim with an upper bound of -1 creates an empty array, so the later Length and For
			' Each work on a first call.
			ReDim _LastUsedPrograms(-1)
		End If

		Dim contained As Boolean
		If checkContains Then
            For Each pgr As UserSpecialProgram In _LastUsedPrograms
				If pgr.ProgramID.Equals(programId) Then
					pgr.UsedDate = [Now]
					contained = True
					Exit For
				End If
			Next
		End If

		If Not contained Then
			Dim i As Integer = _LastUsedPrograms.Length
			' Below seven entries the array grows by one: length 3 becomes four slots and the new
			' entry goes to index 3. At seven, index 0, the oldest after the previous ascending
			' sort, is overwritten, so the list never grows past seven.
			If i = 7 Then
				i = 0
			Else
				ReDim Preserve _LastUsedPrograms(i)
			End If
            Dim pgr As New UserSpecialProgram()
			pgr.ProgramID = programId
			pgr.UsedDate = [Now]
            pgr.LastUsed = True
			_LastUsedPrograms(i) = pgr            
        End If

        ' The ascending sort keeps the oldest entry at index 0, which the overwrite above depends
        ' on; a new entry stamped with Now moves to the end.
        Array.Sort(_LastUsedPrograms, New ProgramsUsedDateComparer)

	End Sub

	''' <summary>
	''' Untyped comparer that casts both items to UserSpecialProgram and orders them by UsedDate,
	''' earliest first.
	''' </summary>
	Public Class ProgramsUsedDateComparer
		Implements IComparer
		Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
			Return Date.Compare(CDate(DirectCast(x, UserSpecialProgram).UsedDate), CDate(DirectCast(y, UserSpecialProgram).UsedDate))
		End Function
	End Class

	''' <summary>
	''' Replaces the cached session descriptor and refreshes the initial program ID from it; later
	''' readers see the new descriptor at once.
	''' </summary>
	Public Shared Sub GetSessionDescriptor(Optional ByVal sessionInfo As SessionInfo = SessionInfo.All)
		Dim client As New ApplicationService
		_SessionDescriptor = client.GetSessionDescriptor(sessionInfo)
        s_InitialProgramID = _SessionDescriptor.InitialProgramID
	End Sub

	Public Shared ReadOnly Property SessionDescriptor() As SessionDescriptor
		Get
			Return _SessionDescriptor
		End Get
	End Property
	Private Shared _SessionDescriptor As SessionDescriptor
			
	''' <summary>
	''' Only the server is told; the cached session descriptor is not updated here.
	''' </summary>
	Public Shared Sub AddToFavorite(ByVal programID As Guid)
		Dim oService As New ApplicationService()
		oService.AddToFavorite(programID)
	End Sub

	Public Shared Sub RemoveFromFavorite(ByVal programID As Guid)
		Dim oService As New ApplicationService()
		oService.RemoveFromFavorite(programID)
	End Sub

	Public Shared Function GetLicenseInfo() As LicenseInfo
		Dim service As New ApplicationService()
		Return service.GetLicenseInfo
	End Function


	''' <summary>
	''' The dictionary cache folder is shared by all users of the machine; files are told apart by
	''' language only.
	''' </summary>
	Private Const cDICTIONARYFOLDER As String = "Cyrinex\Expertis\Dictionary\"
	Private Shared ReadOnly Property DictionaryFolder() As String
		Get
			Return System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), cDICTIONARYFOLDER)
		End Get
	End Property

	''' <summary>
	''' The local file counts as current when it exists and its last-write time is not earlier than
	''' Token.DictionaryVersion. SaveDictionary stamps the file with that version, so if the version
	''' is 10:00 and the file is stamped 10:00 it is read locally, while a server version of 11:00
	''' forces a download.
	''' </summary>
	Public Shared Sub GetDictionary()
		Dim filePath As String = System.IO.Path.Combine(DictionaryFolder, GetDictionaryFilename(Token.LanguageId))
		Dim fileTime As DateTime = DateTime.MinValue
		Dim fileExists As Boolean = File.Exists(filePath)
		If fileExists Then fileTime = File.GetLastWriteTimeUtc(filePath)

		If Not fileExists OrElse fileTime < Token.DictionaryVersion Then
			Dim service As New ApplicationService()
			' A Nothing reply leaves an empty case-insensitive dictionary that is not saved, so
			' the next call asks the server again.
			s_Dictionary = BuildDictionary(service.GetDictionary(Token.LanguageId))
			If Not (s_Dictionary Is Nothing) Then
				SaveDictionary()
			Else
				s_Dictionary = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
			End If
		Else
			ReadDictionary()
		End If
	End Sub

	Private Shared Function GetDictionaryFilename(ByVal languageId As Guid) As String
		' For a language Guid g the file is "dictR3-" followed by g's standard hyphenated form and
		' ".dat".
		Return "dictR3-" & languageId.ToString() & ".dat"
	End Function

    ''' <summary>
    ''' Set by OpenForm before a form is created and by ChildActivate when the active MDI child
    ''' changes; Traslate uses it as the first lookup domain.
    ''' </summary>
    Private Shared _currentTranslationDomain As String

    Public Shared Property CurrentTranslationDomain() As String
        Get
            Return _currentTranslationDomain
        End Get
        Set(ByVal value As String)
            _currentTranslationDomain = value
        End Set
    End Property

    ''' <summary>
    ''' Composite key for domain-specific entries: domain "Sales" and text "Client" give
    ''' "Sales|Client"; with no domain the key is the text alone.
    ''' </summary>
    Private Shared Function GetDomainAndText(ByVal domain As String, ByVal designText As String) As String
        Dim separator As String = "|"
        If String.IsNullOrEmpty(domain) Then Return designText
        Return domain & separator & designText
    End Function

    ''' <summary>
    ''' Ordinal, case-insensitive keys, so "CLIENT" and "Client" find the same translation.
    ''' </summary>
    Private Shared s_Dictionary As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

    ''' <summary>
    ''' Converts the server entries into the lookup dictionary; Add throws ArgumentException when
    ''' two entries produce the same key ignoring case, and that exception propagates out of
    ''' GetDictionary.
    ''' </summary>
    Private Shared Function BuildDictionary(ByVal dictionary As TranslationEntry()) As Dictionary(Of String, String)
        If Not (dictionary Is Nothing) Then
            Dim newDictionary As New Dictionary(Of String, String)(dictionary.Length, StringComparer.OrdinalIgnoreCase)
            Dim i As Integer
            For i = 0 To dictionary.Length - 1
                newDictionary.Add(GetDomainAndText(dictionary(i).Domain, dictionary(i).DesignText), dictionary(i).Translation)
            Next
            Return newDictionary
        End If
        Return Nothing
    End Function

	''' <summary>
	''' Writes an Int32 count, then for each entry its key, a Boolean telling whether a translation
	''' follows, and the translation when present; BinaryWriter strings are length-prefixed, and
	''' FileMode.Create replaces any earlier file.
	''' </summary>
	Private Shared Sub SaveDictionary()
		Dim filePath As String
		Dim folder As String = DictionaryFolder
		If Not Directory.Exists(folder) Then
			Directory.CreateDirectory(folder)
		End If
		filePath = System.IO.Path.Combine(folder, GetDictionaryFilename(Token.LanguageId))
		Using stream As New FileStream(filePath, FileMode.Create)
			Using writer As New BinaryWriter(stream)
				writer.Write(s_Dictionary.Count)
				For Each entry As KeyValuePair(Of String, String) In s_Dictionary
					writer.Write(entry.Key)
					writer.Write(entry.Value IsNot Nothing)
					If entry.Value IsNot Nothing Then writer.Write(entry.Value)
				Next
			End Using
		End Using
		' Stamping the file with the server version is what makes the freshness test in
		' GetDictionary pass next time; a MinValue version leaves the real write time.
		If Token.DictionaryVersion <> DateTime.MinValue Then
			File.SetLastWriteTimeUtc(filePath, Token.DictionaryVersion)
		End If
	End Sub

	''' <summary>
	''' Reads the layout SaveDictionary writes and swaps the new dictionary in only after every
	''' entry is read, so a truncated file throws before s_Dictionary changes.
	''' </summary>
	Private Shared Sub ReadDictionary()
		Dim filePath As String = System.IO.Path.Combine(DictionaryFolder, GetDictionaryFilename(Token.LanguageId))
		Using stream As New FileStream(filePath, FileMode.Open, FileAccess.Read)
			Using reader As New BinaryReader(stream)
				Dim count As Integer = reader.ReadInt32()
				Dim entries As New Dictionary(Of String, String)(count, StringComparer.OrdinalIgnoreCase)
				For i As Integer = 1 To count
					Dim key As String = reader.ReadString()
					Dim translation As String = Nothing
					If reader.ReadBoolean() Then translation = reader.ReadString()
					' Indexer assignment lets a repeated key overwrite the earlier one instead of
					' throwing.
					entries(key) = translation
				Next
				s_Dictionary = entries
			End Using
		End Using
	End Sub

    ''' <summary>
    ''' Método de traslación que usa el mantenimiento de etiquetas.
    ''' El método Traslate estándar de StringBuilder. Si necesita
    ''' convertir el método Traslate de otra clase, sobreescribalo.
    ''' </summary>
    ''' <param name="text"></param>
    ''' <param name="parameters"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Traslate(ByVal text As String, ByVal ParamArray parameters() As Object) As String
        ' Translation happens before ParseFormatString fills in the parameters, so dictionary keys
        ' hold the text without inserted values.
        text = Traslate(text)
        Return ParseFormatString(text, parameters)
    End Function

    ''' <summary>
    ''' The text is trimmed even when no translation exists, so callers always get the trimmed form
    ''' back.
    ''' </summary>
    Public Shared Function Traslate(ByVal text As String) As String
        text = Trim(text)
        Return Traslate(CurrentTranslationDomain, text)
    End Function

    ''' <summary>
    ''' Looks up "domain|text" first and falls back to the plain text: with entries "Sales|Client"
    ''' and "Client", domain Sales gets the first and any other domain the second. Nothing or empty
    ''' text is returned unchanged.
    ''' </summary>
    Friend Shared Function Traslate(ByVal domain As String, ByVal text As String) As String
        'Si el texto está (null o vacio), no se procesa
        If Not (text Is Nothing) AndAlso text.Length > 0 Then
            Dim translation As String
            If Not String.IsNullOrEmpty(domain) AndAlso s_Dictionary.TryGetValue(GetDomainAndText(domain, text), translation) Then
                text = translation
            ElseIf s_Dictionary.TryGetValue(text, translation) Then
                text = translation
            End If
        End If
        Return text
    End Function

	''' <summary>
	''' Walks every bar; TraslateCommand recurses into each command's sub-commands, so nested menus
	''' are translated to any depth.
	''' </summary>
	Public Shared Sub TraslateCommandBars(ByRef commandBars As Janus.Windows.UI.CommandBars.UICommandBarCollection)
		Dim i As Integer
		For i = 0 To commandBars.Count - 1
			Dim commands As Janus.Windows.UI.CommandBars.UICommandCollection = commandBars(i).Commands
			TraslateCommandBar(commands)
		Next
	End Sub

	Public Shared Sub TraslateCommandBar(ByRef commandBar As Janus.Windows.UI.CommandBars.UICommandCollection)
		Dim i As Integer
		For i = 0 To commandBar.Count - 1
			Dim command As Janus.Windows.UI.CommandBars.UICommand = commandBar(i)
			TraslateCommand(command)
		Next
	End Sub

	''' <summary>
	''' Text and tooltip are translated in the current domain, then the same is done for the
	''' command's children.
	''' </summary>
	Public Shared Sub TraslateCommand(ByRef command As Janus.Windows.UI.CommandBars.UICommand)
		command.Text = Traslate(command.Text)
		command.ToolTipText = Traslate(command.ToolTipText)
		TraslateCommandBar(command.Commands)
	End Sub


	''' <summary>
	''' The alias may be a Guid string or a program alias; an alias that resolves to nothing gives
	''' Guid.Empty and therefore False.
	''' </summary>
	Public Shared Function IsFormOpen(ByVal [alias] As String) As Boolean
		Dim programID As Guid = GetProgramID([alias])
		Return (programID.CompareTo(Guid.Empty) <> 0 AndAlso IsFormOpen(programID))
	End Function

	''' <summary>
	''' Open forms are recognised by Name equal to the program ID string, which OpenForm assigns;
	''' MDIFrame must be set, since MdiChildren is read late-bound from mfrmShell.
	''' </summary>
	Public Shared Function IsFormOpen(ByVal programID As Guid) As Boolean
		Dim formId As String = programID.ToString
		For Each frm As Form In mfrmShell.MdiChildren
			If (frm.Name = formId) Then
				Return True
			End If
		Next
		Return False
	End Function

	Public Shared Sub ActivateForm(ByVal [alias] As String)
		Dim programID As Guid = GetProgramID([alias])

		If programID.CompareTo(Guid.Empty) <> 0 Then
			ActivateForm(programID)
		End If
	End Sub

	''' <summary>
	''' Brings forward only the first matching child and does nothing when none matches.
	''' </summary>
	Public Shared Sub ActivateForm(ByVal programID As Guid)
		Dim formId As String = programID.ToString
		For Each frm As Form In mfrmShell.MdiChildren
			If (frm.Name = formId) Then
				frm.BringToFront()
                Exit Sub
            End If
		Next
	End Sub

	''' <summary>
	''' Returns Nothing when the alias cannot be resolved or no open child has that program's name.
	''' </summary>
	Public Shared Function GetForm(ByVal [alias] As String) As Form
		Dim programID As Guid = GetProgramID([alias])

		If programID.CompareTo(Guid.Empty) <> 0 Then
			Return GetForm(programID)
		End If
	End Function

	Public Shared Function GetForm(ByVal programID As Guid) As Form
		Dim formId As String = programID.ToString
		For Each frm As Form In mfrmShell.MdiChildren
			If (frm.Name = formId) Then
				Return frm
			End If
		Next
	End Function

	Private Shared CommonClasses As System.Reflection.Assembly

    ''' <summary>
    ''' Classifies the form class by its base type in the CommonClasses assembly, loaded once and
    ''' cached; a class not found in asm throws, and a class derived from none of the three bases
    ''' yields the enum's zero value.
    ''' </summary>
    Private Shared Function GetFormType(ByVal asm As [Assembly], ByVal className As String) As AssociateActionTo
        If CommonClasses Is Nothing Then
            CommonClasses = LoadAssembly("Expertis.Engine.UI.CommonClasses.dll")
        End If

        Dim type As Type = asm.GetType(className)
        'Cuando en un progrManager se quiere cargar el shell.
        If type Is Nothing Then
            Throw (New Exception(Traslate("No se ha especificado correctamente el nombre del formulario en la definición del mismo. (Class)")))
        End If

        Dim actionProgram As AssociateActionTo

        If type.IsSubclassOf(CommonClasses.GetType("Cyrinex.Expertis.Engine.UI.SimpleMnto")) Then
            actionProgram = AssociateActionTo.SimpleMnto
        ElseIf type.IsSubclassOf(CommonClasses.GetType("Cyrinex.Expertis.Engine.UI.GridMnto")) Then
            actionProgram = AssociateActionTo.Grid
        ElseIf type.IsSubclassOf(CommonClasses.GetType("Cyrinex.Expertis.Engine.UI.CIMntoBase")) Then
            actionProgram = AssociateActionTo.CIMntoBase
        End If

        Return actionProgram
    End Function

	''' <summary>
	''' An already open program is only brought to the front and returned, so params are not passed
	''' again and no second instance is created.
	''' </summary>
	Public Shared Function OpenForm(ByVal program As Program, Optional ByVal params As Object = Nothing, Optional ByVal owner As FormBase = Nothing) As Form

		If IsFormOpen(program.ProgramID) Then
			ActivateForm(program.ProgramID)
			Return GetForm(program.ProgramID)
		End If

		Dim o As Object
		Dim frm As Form
		If program.Type = ProgramType.Form Then

			' The assembly is refreshed from the server before loading so the newest version is
			' the one loaded.
			CheckAssemblyVersion(program)

			' The domain is switched before the form is created so texts translated during
			' construction use the program's domain.
			CurrentTranslationDomain = program.Domain

			Try
				o = CreateForm(program)
				If Not o Is Nothing Then
					' An IMenuProgram runs itself with the shell as parent and the params wrapped
					' in a one-element array; no form is returned for it.
					If TypeOf o Is IMenuProgram Then
						DirectCast(o, IMenuProgram).Run(program, DirectCast(mfrmShell, Form), New Object() {params})
					ElseIf TypeOf o Is Form Then
						frm = DirectCast(o, Form)
						' This name is the key IsFormOpen, GetForm, CloseForm and ChildActivate
						' use to find the form later.
						frm.Name = program.ProgramID.ToString
						If TypeOf frm Is FormBase Then
							DirectCast(frm, FormBase).Params = params
							DirectCast(frm, FormBase).ProgramInfo = program
						End If
						frm.MdiParent = DirectCast(mfrmShell, Form)
						frm.WindowState = FormWindowState.Maximized
						frm.Show()
						Return frm
					Else
						GenerateMessage("El programa invocado no es un formulario ni implementa IMenuProgram.")
						Exit Function
					End If
				End If
			Catch ex As Exception
				' Any failure while creating or showing the form is shown in a message box and the
				' function returns Nothing.
				MessageBox.Show(ex.Message, Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
			End Try

		ElseIf program.Type = ProgramType.Web Then
			' Web programs get a browser window named by program ID in the same way, so the form
			' lookups also find it; its caption is the program URL.
			Dim browser As New WebBrowser
			browser.Name = program.ProgramID.ToString
			browser.Text = program.Url
			browser.MdiParent = DirectCast(MDIFrame, Form)
			browser.Url = program.Url
			browser.Show()
			browser.WindowState = FormWindowState.Maximized
			Return browser
        End If
	End Function

	''' <summary>
	''' An unknown alias throws with a server-translated message; the filter is applied through
	''' GotoRecord after opening, and also to an already open form, since OpenForm returns the
	''' existing one.
	''' </summary>
	Public Shared Function OpenForm(ByVal [alias] As String, Optional ByVal filter As IFilter = Nothing, Optional ByVal params As Object = Nothing, Optional ByVal owner As FormBase = Nothing) As Form
		Dim program As Program = FindProgram([alias])
		If program Is Nothing Then
			Dim client As New ApplicationService()
			Throw New Exception(ParseFormatString(client.GetMessageText("No se encontró el programa |. Es posible que no tenga permiso para ejecutarlo."), Quoted([alias])))
		End If
		Dim f As Form = OpenForm(program, params, Nothing)
		If Not f Is Nothing Then
			If Not filter Is Nothing AndAlso TypeOf f Is FormBase Then
				DirectCast(f, FormBase).GotoRecord(DataProviderActions.None, filter, Nothing)
			End If
			Return f
		End If
	End Function

	''' <summary>
	''' Loads the assembly and starts the background descriptor fetch before the instance is
	''' created, so the fetch overlaps form construction; a reader of ProgramDescriptor later waits
	''' on it. Load and create errors are reported with GenerateMessage and Nothing is returned.
	''' </summary>
	Private Shared Function CreateForm(ByVal program As Program) As Object
		Dim asm As Reflection.Assembly

		Try
			asm = LoadAssembly(program.Assembly)
			Dim threadInfo As New ThreadProgramInfo
			threadInfo.ProgramID = program.ProgramID
			threadInfo.AsociateAction = GetFormType(asm, program.FullName)
			BeginGetProgramDescriptor(threadInfo)
        Catch ex As System.IO.FileNotFoundException
            GenerateMessage("No se ha encontrado el ensamblado |.", MessageBoxButtons.OK, MessageBoxIcon.Error, program.Assembly)
            Return Nothing
        Catch ex As Exception
            If String.IsNullOrEmpty(program.Assembly) Then
                GenerateMessage("No se ha cargado el formulario |. No se ha especificado el ensamblado para el formulario en la definición del mismo. (Assembly)", MessageBoxButtons.OK, MessageBoxIcon.Error, program.FullName)
            Else
                GenerateMessage("No se ha cargado el formulario | debido a: |.", MessageBoxButtons.OK, MessageBoxIcon.Error, program.FullName, ex.Message)
            End If
            Return Nothing
        End Try

		Dim o As Object
		Try
			' The True argument makes the class-name lookup ignore case.
			o = asm.CreateInstance(program.FullName, True)
			If o Is Nothing Then
				GenerateMessage("No se ha cargado el formulario |. No se ha especificado correctamente el nombre del formulario en la definición del mismo. (Class)", MessageBoxButtons.OK, MessageBoxIcon.Error, program.FullName)
			End If
			Return o
		Catch ex As Exception
			' Constructor failures arrive wrapped in a TargetInvocationException, so the inner
			' message is the useful one to show.
			Dim message As String = ex.Message
			If Not ex.InnerException Is Nothing Then
				message = ex.InnerException.Message
			End If
            GenerateMessage("Ha ocurrido el sgte error al crear la instancia del formulario: |", MessageBoxButtons.OK, MessageBoxIcon.Error, message)
		End Try
	End Function

	Public Shared Sub CloseForm(ByVal [alias] As String)
		Dim programID As Guid = GetProgramID([alias])

		If programID.CompareTo(Guid.Empty) <> 0 Then
			CloseForm(programID)
		End If
	End Sub

	''' <summary>
	''' Closes only the first matching child; the form's own closing handlers may still cancel the
	''' close.
	''' </summary>
	Public Shared Sub CloseForm(ByVal programID As Guid)
        Dim formId As String = programID.ToString
        For Each frm As Form In mfrmShell.MdiChildren
            If (frm.Name = formId) Then
                frm.Close()
                Exit Sub
            End If
        Next
	End Sub

	''' <summary>
	''' Returns whatever the descriptor's program collection holds for the alias; callers treat
	''' Nothing as not found, and calling this before GetSessionDescriptor dereferences a Nothing
	''' descriptor.
	''' </summary>
	Public Shared Function FindProgram(ByVal [alias] As String) As Program
		Return _SessionDescriptor.UserPrograms([alias])
	End Function

	Public Shared Sub OpenReport(ByVal report As Report)
		Dim repMgr As New ReportManager(report)
		repMgr.OpenReport()
	End Sub

	Public Shared Function GetUserReport(ByVal [alias] As String) As ReportInfo
		Dim client As New ApplicationService()
		Return client.GetReportInfo([alias])
	End Function

	Public Shared Function GetConnectionInfo() As ConnectionInfo
		Return SessionDescriptor.ConnectionInfo
	End Function

	''' <summary>
	''' Integrated logins with no user name take the current Windows identity. With createSession
	''' the token is set into the call context and the keep-alive timer starts unless remoting is
	''' disabled. A failed login shows the error and returns False; afterwards the SessionInfo flags
	''' decide what else is fetched.
	''' </summary>
	Friend Shared Function Login(ByVal authentication As AuthenticationInfo, ByVal sessionInfo As SessionInfo, _
				Optional ByVal createSession As Boolean = True) As Boolean
		If authentication.Authentication = AuthenticationMode.Integrated AndAlso IsEmptyValue(authentication.UserName) Then
			authentication.UserName = Security.Principal.WindowsIdentity.GetCurrent().Name
		End If

		Try
			Dim service As New ApplicationService()
			If createSession Then
				' s_Token must be assigned before SetContext because the context is built from its
				' session Guid.
				s_Token = service.Login(authentication, SystemInformation.ComputerName, ProductId, ExeName)
				SetContext(s_Token.Token)
				If RemotingInfo.Mode <> RemotingMode.Disabled Then
					KeepSessionAliveTimer.Start(s_Token.SessionLifeTime)
				End If
			Else
				s_Token = service.LoginWithoutSession(authentication, ProductId, SystemInformation.ComputerName, ExeName)
			End If
		Catch ex As Exception
			MessageBox.Show(ex.Message, Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
			Exit Function
		End Try
		If Not s_Splash Is Nothing Then
			s_Splash.SetInfo()
		End If
		' Pumps pending window messages so the splash repaints between the blocking server calls.
		Application.DoEvents()

		If sessionInfo <> SessionInfo.None Then
			GetSessionDescriptor(sessionInfo)
		End If

		Application.DoEvents()
		' The dictionary step needs s_Token for the language and version, which the login above
		' just set.
		If (sessionInfo And SessionInfo.Dictionary) <> SessionInfo.None Then
			GetDictionary()
		End If

		' CheckBusinessVersion reads SessionDescriptor.Business, which is present because any
		' non-None flags made GetSessionDescriptor run first.
		If (sessionInfo And SessionInfo.Versions) <> SessionInfo.None Then CheckBusinessVersion()

        Return True
    End Function

	''' <summary>
	''' Uses the configuration file of the current AppDomain as the settings file.
	''' </summary>
	Public Shared Function Open(Optional ByVal createSession As Boolean = True, Optional ByVal sessionInfo As SessionInfo = SessionInfo.All, Optional ByVal showSplash As Boolean = True, Optional ByVal allowCancel As Boolean = True) As Boolean
		Return Open(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile, createSession, sessionInfo, showSplash, allowCancel)
	End Function

	Public Shared Function Open(ByVal appConfigFile As String, Optional ByVal createSession As Boolean = True, Optional ByVal sessionInfo As SessionInfo = SessionInfo.All, Optional ByVal showSplash As Boolean = True, Optional ByVal allowCancel As Boolean = True) As Boolean
		Return Init(appConfigFile, createSession, sessionInfo, showSplash, allowCancel)
	End Function

	''' <summary>
	''' Calls the shell's ChangeUser late-bound; any exception, including a missing shell, is
	''' swallowed.
	''' </summary>
	Public Shared Sub ChangeUser()
		Try
			mfrmShell.ChangeUser()
		Catch
		End Try
	End Sub


	''' <summary>
	''' Visual styles and text rendering are configured before the splash is created, because
	''' SetCompatibleTextRenderingDefault throws once any window exists.
	''' </summary>
	Public Shared Sub InitSplash()
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)
        s_Splash = New Splash
        s_Splash.Show()
    End Sub

#Region "Login"

	Public Const SplashImage As String = "SplashImage.png"

	Private Shared s_Token As TokenInfo
	Private Shared s_Splash As Splash
	Private Shared s_Authentication As AuthenticationInfo
	Private Shared s_LicenseInfo As ClientLicenseInfo
	Private Shared s_EnterpriseId As Guid
	''' <summary>
	''' Server public key obtained with the setup info and handed to every FastDataClient.
	''' </summary>
	Private Shared s_PublicKey() As Byte

	Private Const ADMIN_MESSAGE As String = "Póngase en contacto con el administrador del sistema."

	''' <summary>
	''' Fills the license info and public key from the server; IsSaasClient, IsForDevelopment and
	''' the FastData client read these fields.
	''' </summary>
	Private Shared Sub GetAndSetSetupInfo()
		Dim svc As New ApplicationService()
		Dim setupInfo As ClientSetupInfo = svc.GetClientSetupInfo()
		s_LicenseInfo = setupInfo.LicenseInfo
		s_PublicKey = setupInfo.PublicKey
	End Sub

	''' <summary>
	''' Runs the login action configured in the session descriptor, if both assembly and class are
	''' set. No action, or an object that does not implement ILoginAction, counts as success; an
	''' exception or a False result from Logged closes the session and returns False.
	''' </summary>
	Private Shared Function LaunchLoginAction() As Boolean
		Dim result As Boolean = True
		Try
			' Lanza la acción de login, si está definida
			If Not _SessionDescriptor Is Nothing AndAlso Len(_SessionDescriptor.LoginActionAssembly) > 0 AndAlso Len(_SessionDescriptor.LoginActionClass) > 0 Then
				Dim asmLogin As Assembly = LoadAssembly(_SessionDescriptor.LoginActionAssembly)
				Dim objLogin As Object = asmLogin.CreateInstance(_SessionDescriptor.LoginActionClass)
				If TypeOf (objLogin) Is ILoginAction Then
					result = DirectCast(objLogin, ILoginAction).Logged(Token)
				End If
			End If
		Catch ex As Exception
			result = False
			MsgBox("Error al lanzar la acción de inicio configurada." & Chr(13) & Chr(10) & ex.Message)
		End Try
		' Si no se pudo lanzar la acción de login, se cierra la sesión
		If Not result Then
			CloseSession()
		End If
		Return result
	End Function

	''' <summary>
	''' Sends the last-used programs list with the logout and stops the keep-alive; without a token
	''' it does nothing. s_Token itself is not cleared.
	''' </summary>
	Public Shared Sub CloseSession()
		If Token IsNot Nothing Then
			Dim client As New ApplicationService
			client.Logout(_LastUsedPrograms)
			KeepSessionAliveTimer.Stop()
		End If
	End Sub

	''' <summary>
	''' Closes and disposes the splash and clears the field, so later SetHostName or SetInfo calls
	''' are skipped.
	''' </summary>
	Public Shared Sub CloseSplash()
		If Not s_Splash Is Nothing Then
			s_Splash.Close()
			s_Splash.Dispose()
			s_Splash = Nothing
		End If
	End Sub

	''' <summary>
	''' Stores the session Guid and the current culture's LCID under "SessionInformation" in the
	''' call context; an empty Guid stores nothing.
	''' </summary>
	Private Shared Sub SetContext(ByVal sessionToken As Guid)
		If Not sessionToken.Equals(Guid.Empty) Then
			Dim sessionInfo As New SessionInformation(sessionToken, System.Globalization.CultureInfo.CurrentCulture.LCID)
			CallContext.SetData("SessionInformation", sessionInfo)
		End If
	End Sub

	''' <summary>
	''' Call context data belongs to the thread that set it, so code on other threads calls this
	''' before server calls; it only sets data when none is present.
	''' </summary>
	Public Shared Sub SetContext()
		If CallContext.GetData("SessionInformation") Is Nothing Then
			SetContext(Token.Token)
		End If
	End Sub

	''' <summary>
	''' The first result is cached for the whole process, so later calls with another enterpriseId
	''' get the same authentication.
	''' </summary>
	Public Shared Function GetAuthentication(ByVal enterpriseId As Guid) As AuthenticationInfo
		If s_Authentication Is Nothing Then
			Dim service As New ApplicationService()
			s_Authentication = service.GetAuthentication(SystemInformation.ComputerName, enterpriseId)
			If s_Authentication.Authentication = AuthenticationMode.Integrated Then
				s_Authentication.UserName = Security.Principal.WindowsIdentity.GetCurrent().Name
			End If
		End If
		Return s_Authentication
	End Function

	''' <summary>
	''' Remembers the group and menu before switching database. If either changes, the descriptor
	''' cache is reset and True tells the caller to rebuild the program container; otherwise only
	''' the connection info is refreshed. The last-used folder is always recomputed for the new
	''' database.
	''' </summary>
	Public Shared Function SetDataBase(ByVal databaseGUID As Guid) As Boolean

		' Obtiene la empresa y la aplicación actual. Después se cambia la empresa
		' y se mira si se sigue teniendo la misma aplicación dentro de la misma empresa.
		' Si se tiene, can continúa usando el mismo menú, sino se cargará el nuevo.

		Dim client As New ApplicationService()
		Dim groupID As Guid = s_Token.Group.GroupId
		Dim IDMenu As Guid = s_Token.IDMenu

		s_Token = client.SetDataBase(databaseGUID)

		Dim updateProgramsContainer As Boolean

		If s_Token.Group.GroupId <> groupID OrElse s_Token.IDMenu <> IDMenu Then
			updateProgramsContainer = True
            ResetProgramsDescriptorCache()
        Else
			SessionDescriptor.ConnectionInfo = client.GetConnectionInfo
		End If

        LastUsedFolder = Nothing

		Return (updateProgramsContainer)

	End Function

	Public Shared ReadOnly Property Token() As TokenInfo
		Get
			Return s_Token
		End Get
	End Property

	''' <summary>
	''' DataBaseName, EnterpriseName and the other token getters below dereference s_Token directly
	''' and need a completed login.
	''' </summary>
	Public Shared ReadOnly Property DataBaseName() As String
		Get
			Return s_Token.DataBase.DataBaseName
		End Get
	End Property

	Public Shared ReadOnly Property EnterpriseName() As String
		Get
			Return s_Token.DataBase.DataBaseDescription
		End Get
	End Property

	''' <summary>
	''' An empty user name in the token is filled with the current Windows identity and stored back
	''' into the token; before login it returns an empty string, which the folder getters treat as
	''' no user yet.
	''' </summary>
	Public Shared Function UserName() As String
		If Not s_Token Is Nothing Then
			If s_Token.UserName Is Nothing OrElse s_Token.UserName.Length = 0 Then
				s_Token.UserName = Security.Principal.WindowsIdentity.GetCurrent().Name
			End If
			Return s_Token.UserName
		End If
		Return String.Empty
	End Function

	Public Shared Function UserGroup() As Role
		Return s_Token.Group
	End Function

	Public Shared Function UserBackgroundImage() As String
		Return s_Token.DataBase.ImageName
	End Function

	Public Shared Function UserBackgroundImageMode() As BackgroundImageMode
		Return s_Token.DataBase.ImageMode
	End Function

	Public Shared ReadOnly Property UserLanguage() As String
		Get
			Return s_Token.LanguageId.ToString()
		End Get
	End Property

	Public Shared Function UserLanguageID() As Guid
		Return s_Token.LanguageId
	End Function

	Public Shared Function ComputerName() As String
		Return s_Token.Machine
	End Function

	''' <summary>
	''' Shows the dialog until the password is stored or the user cancels; a server error is shown
	''' and the dialog reopens. A dialog result other than OK or Cancel also reopens it.
	''' </summary>
	Public Shared Sub ChangePassword(ByVal userID As Guid, ByVal user As String)
		Dim client As New ApplicationService()
		Dim frm As New NewPassword(user)
		Do
			If frm.ShowDialog() = DialogResult.OK Then
				Try
					client.SetUserPassword(userID, frm.Password)
					MessageBox.Show("La contraseña se ha modificado correctamente.", Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
				Catch ex As Exception
					MessageBox.Show(ex.Message, Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
					Continue Do
				End Try
				Exit Do
			End If
		Loop While frm.DialogResult <> DialogResult.Cancel
	End Sub

    ''' <summary>
    ''' Se comprueba si el usuario debe cambiar el password
    ''' </summary>
    ''' <param name="userID"></param>
    ''' <param name="userName"></param>
    ''' <returns>True si el cambio de password ha sido completado, 
    ''' False si no se ha cambiado y no debe seguir logeandose</returns>
    ''' <remarks></remarks>
    Public Shared Function MustChangePassword(ByVal userID As Guid, ByVal userName As String) As Boolean
        Dim oService As New ApplicationService()
        Dim frm As New NewPassword(userName)
        Do
            If frm.ShowDialog() = DialogResult.OK Then
                Try
                    oService.SetUserPassword(userID, frm.Password)
                    GenerateMessage("La contraseña se ha modificado correctamente.", Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return True
                Catch ex As Exception
                    MessageBox.Show(ex.Message, Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Continue Do
                End Try
            End If
        Loop While frm.DialogResult <> DialogResult.Cancel

        ' La única que no nos deja continuar logeándonos
        Return False
    End Function

    ''' <summary>
    ''' Encryption is done by the server, so the result is whatever format it produces.
    ''' </summary>
    Public Shared Function EncryptPassword(ByVal password As String) As String
        Dim oService As New ApplicationService()
        Return oService.EncryptPassword(password)
    End Function

    Public Shared ReadOnly Property IsSaasClient() As Boolean
        Get
            Return s_LicenseInfo.ForSaasServer
        End Get
    End Property

	Public Shared ReadOnly Property IsForDevelopment() As Boolean
		Get
			Return s_LicenseInfo.ForDevelopment
		End Get
	End Property

	Public Shared ReadOnly Property EnterpriseId() As Guid
		Get
			Return s_EnterpriseId
		End Get
	End Property

	''' <summary>
	''' Validates against the enterprise from the config file; a missing setting shows a warning and
	''' returns False.
	''' </summary>
	Public Shared Function ValidateUser(ByVal user As String, ByVal password As String) As Boolean
		Dim sEnterpriseId As String = System.Configuration.ConfigurationManager.AppSettings.Get(EnterpriseIdKey)
		If String.IsNullOrEmpty(sEnterpriseId) Then
			MessageBox.Show("La validación del usuario requiere el código de empresa del fichero de configuración.", Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Return False
		End If

		Dim oService As New ApplicationService()
        Return oService.ValidateUser(user, password, New Guid(sEnterpriseId))
    End Function

    ''' <summary>
    ''' Returns the server's answer for the credentials entered, False when the user cancels; a
    ''' server exception is shown and the dialog reopens.
    ''' </summary>
    Public Shared Function ValidateUser() As Boolean
        Dim sEnterpriseId As String = System.Configuration.ConfigurationManager.AppSettings.Get(EnterpriseIdKey)
		If String.IsNullOrEmpty(sEnterpriseId) Then
			MessageBox.Show("La validación del usuario requiere el código de empresa del fichero de configuración.", Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Return False
		End If

		Dim service As New ApplicationService()
		Dim frm As New ValidateUser
		Dim result As Boolean
		Do
			If frm.ShowDialog() = DialogResult.OK Then
				Try
                    result = service.ValidateUser(frm.cUser, frm.Password, New Guid(sEnterpriseId))
                Catch ex As Exception
					MessageBox.Show(ex.Message, Resources.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Continue Do
                End Try
				Exit Do
			End If
		Loop While frm.DialogResult <> DialogResult.Cancel
		Return result
	End Function

#End Region

#Region "Actualización de Iconos"
    ''' <summary>
    ''' Sends the names of the .ico files already in the image folder and writes whatever files the
    ''' server returns, with a progress window; unlike DownloadIcon it does not create the folder,
    ''' and GetFiles throws when it is missing.
    ''' </summary>
    Public Shared Sub DownLoadIcons()
        Dim iconPath As String = ExpertisApp.DefaultImagePath
        Dim iconFile As New DirectoryInfo(iconPath)
        Dim icons As FileInfo() = iconFile.GetFiles("*.ico")
        ' An empty folder gives filenames(-1), an empty array, so the server receives an empty
        ' list.
        Dim filenames(icons.Length - 1) As String
        Dim i As Integer
        For i = 0 To icons.Length - 1
            filenames(i) = icons(i).Name
        Next

        Dim client As New BE.ApplicationService()
        Dim assemblies As ExpertisFile() = client.DownloadIcons(filenames)
        If Not assemblies Is Nothing Then
            Dim cont As Int32 = 0
            Dim uProgress As New UpdateProgressbar
            uProgress.TopMost = True
            uProgress.UiProgressBar1.Value = cont
            uProgress.UiProgressBar1.Maximum = assemblies.Length
            uProgress.Text = "Actualizando iconos de aplicación."
            uProgress.Label1.Text = "Actualizando iconos de aplicación."
            uProgress.Show()

            For Each pt As ExpertisFile In assemblies
                cont += 1
                uProgress.Label1.Text = "Actualizando " & cont & " de " & assemblies.Length
                uProgress.Label2.Text = pt.Name
                uProgress.UiProgressBar1.Value = cont
                uProgress.Refresh()
                ' The server-given name is joined to the image folder; WriteIcon rejects it if it
                ' resolves outside that folder.
                WriteIcon(System.IO.Path.Combine(iconPath, pt.Name), pt)
            Next
            uProgress.Close()
        End If
    End Sub

    ''' <summary>
    ''' Requests the icon by file name alone and writes it into DefaultImagePath, whatever folder
    ''' filePath pointed to; the folder is created first if needed.
    ''' </summary>
    Public Shared Sub DownloadIcon(ByVal filePath As String)
        Dim iconPath As String = ExpertisApp.DefaultImagePath
        If Not Directory.Exists(iconPath) Then
            Directory.CreateDirectory(iconPath)
        End If

        Dim client As New BE.ApplicationService()

        Dim pt As ExpertisFile = client.DownloadIcon(System.IO.Path.GetFileName(filePath))
        If Not pt Is Nothing Then
            Dim filename As String = System.IO.Path.Combine(iconPath, pt.Name)
            WriteIcon(filename, pt)
        End If

    End Sub

    ''' <summary>
    ''' A name such as "..\x.ico" resolves outside the image folder and is not written; write and
    ''' timestamp errors are swallowed. Creation and write times are copied from the server file.
    ''' </summary>
    Private Shared Sub WriteIcon(ByVal fullPath As String, ByVal assemblyInf As ExpertisFile)
        If assemblyInf Is Nothing Then Return
        If Not IsPathInsideFolder(ExpertisApp.DefaultImagePath, fullPath) Then Return
        Try
            WriteBytesToFile(assemblyInf.Content, fullPath)
            File.SetCreationTimeUtc(fullPath, assemblyInf.CreationTimeUtc)
            File.SetLastWriteTimeUtc(fullPath, assemblyInf.LastWriteTimeUtc)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Joins the name with defaultImagePath when one is given, downloads the file if absent and
    ''' loads it; an empty name or any failure returns Nothing. Image.FromFile keeps the file locked
    ''' until the image is disposed.
    ''' </summary>
    Public Overloads Shared Function GetPicture(ByVal imageFileName As String, ByVal defaultImagePath As String) As Image
        Try
            If Len(imageFileName) <> 0 Then
                'Si el fichero puede contener información de path, es necesario
                If Len(defaultImagePath) <> 0 Then
                    imageFileName = System.IO.Path.Combine(defaultImagePath, imageFileName)
                End If

                If Not System.IO.File.Exists(imageFileName) Then
                    DownloadIcon(imageFileName)
                End If

                If System.IO.File.Exists(imageFileName) Then
                    Return Image.FromFile(imageFileName)
                End If
            End If
        Catch
        End Try
    End Function

    ''' <summary>The icon of an action that names no image file: none, as for an empty file name (224's actions).</summary>
    Public Shared Function GetIcon() As Icon
        Return GetIcon(String.Empty)
    End Function

    ''' <summary>
    ''' An empty filePath means the default image folder. A missing icon is downloaded into
    ''' DefaultImagePath, so with another folder the second existence check can still fail and the
    ''' function returns Nothing, as it does on any exception.
    ''' </summary>
    Public Shared Function GetIcon(ByVal fileName As String, Optional ByVal filePath As String = Nothing) As Icon
        Try
            If Len(fileName) <> 0 Then

                If Len(filePath) = 0 Then
                    filePath = ExpertisApp.DefaultImagePath
                Else
                    filePath = ConvertPath(filePath)
                End If
                fileName = System.IO.Path.Combine(filePath, fileName)

                If Not System.IO.File.Exists(fileName) Then
                    DownloadIcon(fileName)
                End If

                If System.IO.File.Exists(fileName) Then
                    Return New Icon(fileName)
                End If
            End If
        Catch
        End Try

    End Function

#End Region

#Region "Actualización de assemblies de negocio"

    ''' <summary>
    ''' Comprueba la versión de los assemblies que se van a utilizar en el shell
    ''' enteriormente descargado desde el servidor, y se actualizan si hace falta.
    ''' </summary>
    ''' <remarks></remarks>
	Public Shared Sub CheckBusinessVersion()
		' Each business assembly needs an update when it is missing or the server's write time is
		' later: server 10:05 against local 10:00 triggers a download. Relative names resolve
		' against the current directory, which WriteAssembly sets to the application base
		' directory.
		If SessionDescriptor.Business.Length > 0 Then
			' Se buscan los assemblies que deben ser actualizados...
            Dim assembliesToUpdate As New List(Of String)
            For Each bu As Business In SessionDescriptor.Business
                If Not File.Exists(bu.Assembly) OrElse bu.LastWriteTimeUtc > File.GetLastWriteTimeUtc(bu.Assembly) Then
                    assembliesToUpdate.Add(bu.Assembly)
                End If
            Next

            ' Se actualizan los que lo necesiten
            If assembliesToUpdate.Count > 0 Then
				' The Using block disposes the progress window after it is closed.
				Using progress As New UpdateProgressbar()
					Dim client As New ApplicationService()
					Dim cont As Int32 = 0

					progress.TopMost = True
					progress.UiProgressBar1.Value = cont
					progress.UiProgressBar1.Maximum = assembliesToUpdate.Count
					progress.Text = "Actualizando librerías de negocio."
					progress.Label1.Text = "Actualizando librerías de negocio."
					progress.Show()

                    For Each assembly As String In assembliesToUpdate
                        cont += 1
                        progress.Label1.Text = "Actualizando " & cont & " de " & assembliesToUpdate.Count
                        progress.Label2.Text = assembly
                        progress.UiProgressBar1.Value = cont
                        progress.Refresh()
                        ' Assemblies are downloaded one at a time; WriteAssembly ignores a Nothing
                        ' reply.
                        Dim assemblyInf As ExpertisFile = client.DownloadAssembly(assembly)
                        WriteAssembly(assemblyInf)
                    Next
                    progress.Close()
                End Using
            End If
        End If
    End Sub

    ''' <summary>
    ''' With no server time nothing is checked. The local copy is looked up in the application base
    ''' directory by file name only, and the status bar shows progress while a newer or missing file
    ''' is downloaded.
    ''' </summary>
    Public Shared Sub CheckAssemblyVersion(ByVal assemblyName As String, ByVal lastWriteTimeUtc As Nullable(Of DateTime))
        If Not lastWriteTimeUtc.HasValue Then Return

        Dim fileName As String = String.Concat(AppDomain.CurrentDomain.BaseDirectory, System.IO.Path.GetFileName(assemblyName))

        If Not File.Exists(fileName) OrElse lastWriteTimeUtc.Value > System.IO.File.GetLastWriteTimeUtc(fileName) Then
            Dim client As New ApplicationService()
            SetStatusInfo("Actualizando Versión.")
            Dim assemblyInf As ExpertisFile = client.DownloadAssembly(System.IO.Path.GetFileName(assemblyName))
            WriteAssembly(assemblyInf)
            SetStatusInfo(String.Empty) ' Limpiar la barra de status
        End If
    End Sub

    ''' <summary>
    ''' Programs that name no assembly are skipped.
    ''' </summary>
    Private Shared Sub CheckAssemblyVersion(ByVal program As Program)
        If Len(program.Assembly) = 0 Then Exit Sub

        CheckAssemblyVersion(program.Assembly, program.LastWriteTimeUtc)
	End Sub

	''' <summary>
	''' Sets the current directory to the base directory, rejects names that resolve outside it,
	''' writes the bytes and copies the server's creation and write times; with equal times the
	''' strict greater-than checks see the file as current next time.
	''' </summary>
	Private Shared Sub WriteAssembly(ByVal assemblyInf As ExpertisFile)
        If assemblyInf Is Nothing Then Return

        Dim domain As AppDomain = AppDomain.CurrentDomain
        System.IO.Directory.SetCurrentDirectory(domain.BaseDirectory) 'Para hacerlo por FORM.GetDirectoryPath esta pensado para Windows y los SetCreationTimeUtc, etc no funcionan

        If String.IsNullOrEmpty(assemblyInf.Name) Then Return
        Dim fullPath As String = System.IO.Path.GetFullPath(System.IO.Path.Combine(domain.BaseDirectory, assemblyInf.Name))
        If Not IsPathInsideFolder(domain.BaseDirectory, fullPath) Then Return

        WriteBytesToFile(assemblyInf.Content, fullPath)
        File.SetCreationTimeUtc(fullPath, assemblyInf.CreationTimeUtc)
        File.SetLastWriteTimeUtc(fullPath, assemblyInf.LastWriteTimeUtc)
    End Sub

    ''' <summary>
    ''' Both paths are normalized and the root gets a trailing separator, so a folder "bin" does not
    ''' accept "binX\a.dll"; the prefix test ignores case.
    ''' </summary>
    Private Shared Function IsPathInsideFolder(ByVal folder As String, ByVal filePath As String) As Boolean
        If String.IsNullOrEmpty(filePath) Then Return False
        Dim root As String = System.IO.Path.GetFullPath(folder)
        If Not root.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) Then
            root &= System.IO.Path.DirectorySeparatorChar.ToString()
        End If
        Return System.IO.Path.GetFullPath(filePath).StartsWith(root, StringComparison.OrdinalIgnoreCase)
    End Function

#End Region

#Region "ExecutionJob"

    ''' <summary>
    ''' Queues the job on the server and, if asked, tells the user whether the request was accepted;
    ''' the result is returned either way.
    ''' </summary>
    Public Shared Function AsynchronousJobRequest(ByVal job As JobRequest, Optional ByVal showMessage As Boolean = False) As Boolean
        Dim client As New ApplicationService()
        Dim bAnswer As Boolean = client.AsynchronousJobRequest(job)
        If showMessage Then
            If bAnswer Then
                MsgBox("La petición de ejecución asíncrona se ha realizado correctamente.", MsgBoxStyle.Information)
            Else
                MsgBox("La petición de ejecución asíncrona no se ha realizado.", MsgBoxStyle.Critical)
            End If
        End If
        Return bAnswer
    End Function

    Public Shared Function AsynchronousJobForze(ByVal jobID As Guid) As Boolean
        Dim client As New ApplicationService()
        Return client.AsynchronousJobForze(jobID)
    End Function

    Public Shared Function GetJobInfo(Optional ByVal jobID As String = Nothing, Optional ByVal userID As String = Nothing) As DataSet
        Dim client As New ApplicationService()
        Return client.GetJobInfo(jobID, userID)
    End Function

#End Region

#Region "Mensajes"

	''' <summary>
	''' Uses the shell caption as title; the message is translated by the server before the
	''' parameters are inserted.
	''' </summary>
	Public Shared Function GenerateMessage(ByVal message As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal ParamArray parameters() As Object) As DialogResult
		Return GenerateMessage(message, Title, buttons, icon, parameters)
    End Function


    ''' <summary>
    ''' Translates and show a Exception message
    ''' </summary>
    ''' <param name="message"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
	Public Shared Function GenerateMessage(ByVal message As String) As DialogResult
		Return GenerateMessage(message, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Function

    ''' <summary>A question or notice with the buttons given and no icon.</summary>
    Public Shared Function GenerateMessage(ByVal message As String, ByVal buttons As MessageBoxButtons) As DialogResult
        Return GenerateMessage(message, buttons, MessageBoxIcon.None)
    End Function

    ''' <summary>
    ''' The message is translated through the server's GetMessageText, then parameters are inserted;
    ''' an empty title falls back to the shell caption, which is Nothing while no shell is set.
    ''' </summary>
    Public Shared Function GenerateMessage(ByVal message As String, ByVal title As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal ParamArray parameters() As Object) As DialogResult
            Dim service As New ApplicationService()
            message = service.GetMessageText(message)
            message = ParseFormatString(message, parameters)
            If String.IsNullOrEmpty(title) Then
                title = ExpertisApp.Title()
            End If
            Return MessageBox.Show(message, title, buttons, icon)
    End Function

    ''' <summary>
    ''' Same as the overload above, but the server translates into the given language instead of the
    ''' session's.
    ''' </summary>
    Public Shared Function GenerateMessage(ByVal message As String, ByVal title As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal languageID As Guid, ByVal ParamArray parameters() As Object) As DialogResult
        Dim service As New ApplicationService()
        message = service.GetMessageText(message, languageID)
        message = ParseFormatString(message, parameters)
        If String.IsNullOrEmpty(title) Then
            title = ExpertisApp.Title()
        End If
        Return MessageBox.Show(message, title, buttons, icon)
    End Function

#End Region

    Public Shared Function Path() As String
        Return Application.StartupPath
    End Function

	Public Shared Function ExeName() As String
		Return Application.ExecutablePath
	End Function

    Public Shared Function CompanyName() As String
        Return Application.CompanyName
    End Function

    Public Shared Function Version() As String
        Return Application.ProductVersion
    End Function

    ''' <summary>
    ''' Reads the GuidAttribute of the entry assembly; when it is missing a message box is shown and
    ''' the function falls through, returning Guid.Empty.
    ''' </summary>
    Public Shared Function ProductId() As Guid
        Dim ass As Assembly = System.Reflection.Assembly.GetEntryAssembly()
        Dim meta As Runtime.InteropServices.GuidAttribute

        meta = Linq.Enumerable.FirstOrDefault(Of Object)(ass.GetCustomAttributes( _
          GetType(Runtime.InteropServices.GuidAttribute), False))

        If Not meta Is Nothing Then
            Return New Guid(meta.Value)
        Else
            MsgBox("No se ha encontrado un identificador de producto. El identificador de " _
              & "producto se agrega a una aplicación usando el atributo GuidAttribute a nivel " _
              & "de ensamblado.")
        End If
    End Function

#Region "Windows propeties"
    ''' <summary>
    ''' Held as Object, so shell members such as MdiChildren, SetStatusInfo, ChangeUser and the bar
    ''' visibility properties are called late-bound.
    ''' </summary>
    Private Shared mfrmShell As Object
	''' <summary>
	''' Each assignment of a Form adds a MdiChildActivate handler; assigning the same form twice
	''' makes ChildActivate run twice per activation.
	''' </summary>
	Public Shared Property MDIFrame() As Object
        Get
            Return mfrmShell
        End Get
		Set(ByVal value As Object)
			mfrmShell = value
			If TypeOf mfrmShell Is Form Then
                AddHandler DirectCast(mfrmShell, Form).MdiChildActivate, AddressOf ChildActivate
            End If
        End Set
    End Property

    ''' <summary>
    ''' Switches the translation domain to that of the program behind the active MDI child; a child
    ''' whose name is not a Guid, or whose program is unknown, throws inside Try and leaves the
    ''' domain unchanged.
    ''' </summary>
    Public Shared Sub ChildActivate(ByVal sender As Object, ByVal e As EventArgs)
        Dim mdiFrm As Form = DirectCast(mfrmShell, Form)
        Dim activeFrm As Form = mdiFrm.ActiveMdiChild
        If Not activeFrm Is Nothing Then
            Try
                Dim id As New Guid(activeFrm.Name)
                CurrentTranslationDomain = SessionDescriptor.UserPrograms(id).Domain
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns the shell's caption, or Nothing when no shell has been assigned.
    ''' </summary>
    Public Shared Function Title() As String
        If Not mfrmShell Is Nothing Then
            Return mfrmShell.Text
        End If
	End Function

	Public Shared ReadOnly Property DefaultImagePath() As String
		Get
			Return System.IO.Path.Combine(Application.StartupPath, "Recursos\Imagenes")
		End Get
	End Property

#End Region

#Region "Combo"

    Public Shared ReadOnly Property Enums() As DataTable
        Get
            Return _SessionDescriptor.Enums
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing for a Nothing entity name or one without a security entry; otherwise the
    ''' field's restriction from that entity's FieldSecurity.
    ''' </summary>
    Public Shared Function GetFieldRestriction(ByVal entityName As String, ByVal fieldName As String) As FieldRestriction
        If Not (entityName Is Nothing) AndAlso SessionDescriptor.Security.ContainsKey(entityName) Then
            Return CType(DirectCast(SessionDescriptor.Security(entityName), EntitySecurity).FieldSecurity(fieldName), FieldRestriction)
        End If
    End Function

    ''' <summary>
    ''' Tries the alias as a Guid first and, if that throws, as a program alias; with neither it
    ''' returns Guid.Empty.
    ''' </summary>
    Private Shared Function GetProgramID(ByVal [alias] As String) As Guid
        Try
            Return New Guid([alias])
        Catch ex As Exception
            Dim objProgram As Program = ExpertisApp.FindProgram([alias])
            If Not objProgram Is Nothing Then
                Return objProgram.ProgramID
            End If
        End Try
    End Function

#End Region

    Friend Shared Sub TraslateForm(ByRef form As Control)
        form.Text = Traslate(form.Text)
    End Sub


	''' <summary>
	''' Downloads each engine file that is missing or older than the server's copy under a
	''' "download." prefix, holding back the updater itself. If anything was downloaded, it fetches
	''' the updater under its real name and, when present, starts it and returns True.
	''' </summary>
	Public Shared Function UpdateEngineVersion() As Boolean
		Dim update As Boolean
		Dim service As New ApplicationService()
		Dim engineVersion As Business() = service.GetEngineVersion(System.IO.Path.GetFileName(ExeName))
		If engineVersion Is Nothing Then
			Return False
		End If

		Dim asem As Business
		For Each asem In engineVersion
			If Not File.Exists(asem.Assembly) OrElse asem.LastWriteTimeUtc > System.IO.File.GetLastWriteTimeUtc(asem.Assembly) Then
				Dim assemblyInf As ExpertisFile = service.DownloadEngineAssembly(asem.Assembly)
				If assemblyInf Is Nothing Then Continue For
				' Se vuelve a cambiar el nombre para que la primera carga se haga con el primer asistente
				If asem.Assembly = "Expertis.Engine.UI.Updater.exe" Then
					' Se aplaza hasta que comprobemos que hay más de un exe del Enine
					Continue For
				End If
				' "Engine.dll" is written as "download.Engine.dll", beside the original instead of
				' over it.
				assemblyInf.Name = "download." & asem.Assembly
				WriteAssembly(assemblyInf)
				update = True
			End If
        Next

        If update Then
            Dim assemblyInf As ExpertisFile = service.DownloadEngineAssembly("Expertis.Engine.UI.Updater.exe")
            WriteAssembly(assemblyInf)
        End If

		' The result stays True only if the updater executable actually exists in the base
		' directory.
		update = update And File.Exists(System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Expertis.Engine.UI.Updater.exe"))

		If update Then
			Dim processName As String = System.IO.Path.GetFileNameWithoutExtension(ExeName)
			' Si estamos probando las versiones, puede haber varias
			' o la misma una parada y otra ejecutándose. Hay que controlarlo
			Dim processCount As Int32 = Process.GetProcessesByName(processName).GetLength(0)
			If processCount > 1 Then
				MessageBox.Show("Tiene abierta/as " & CStr(processCount - 1) & " sesión/es más de la aplicación " & processName & "." & _
						vbCrLf & "Debe cerrarlas para que se complete el proceso de actualización.", processName, _
						MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
			' The updater is started with arguments "download. " plus this process name.
			Dim ps As New ProcessStartInfo("Expertis.Engine.UI.Updater.exe")
			ps.Arguments = "download. " & processName
			Process.Start(ps)
		End If
		Return update
	End Function


    ' Colección que contiene propiedades globales del framework
    Private Shared mGlobalPropertyBag As SortedList

    ''' <summary>
    ''' Created on first use; a SortedList rejects a Nothing key, and a new value for an existing
    ''' key replaces the old one.
    ''' </summary>
    Public Shared Sub SetGlobalProperty(ByVal key As String, ByVal value As Object)
        If mGlobalPropertyBag Is Nothing Then
            mGlobalPropertyBag = New SortedList
        End If
        mGlobalPropertyBag(key) = value
    End Sub

    ''' <summary>
    ''' Returns Nothing both before any property is set and for a key that was never set.
    ''' </summary>
    Public Shared Function GetGlobalProperty(ByVal key As String) As Object
        If mGlobalPropertyBag Is Nothing Then
            Return Nothing
        Else
            Return mGlobalPropertyBag(key)
        End If
    End Function

#Region "Visibilidad del outbar y menu bar"

    ''' <summary>
    ''' Determina la visibilidad del Outlook bar del sistema
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Almacena en el shell la propiedad OutlookBarVisible</remarks>
    Public Shared Property OutlookBarVisible() As Boolean
        Get
            Return mfrmShell.OutlookBarVisible
        End Get
        Set(ByVal value As Boolean)
            mfrmShell.OutlookBarVisible = value
        End Set
    End Property

    Public Shared Property OutlookBarAutoHide() As Boolean
        Get
            Return mfrmShell.OutlookBarAutoHide
        End Get
        Set(ByVal value As Boolean)
            mfrmShell.OutlookBarAutoHide = value
        End Set
    End Property

    ''' <summary>
    ''' Determina la visibilidad del Menú bar del sistema
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Almacena en el shell la propiedad MenuBarVisible</remarks>
    Public Shared Property MenuBarVisible() As Boolean
        Get
            Return mfrmShell.MenuBarVisible
        End Get
        Set(ByVal value As Boolean)
            mfrmShell.MenuBarVisible = value
        End Set
    End Property
#End Region
	
#Region "Mantenimiento de Accesos Directos"

	''' <summary>
	''' Nothing until a session descriptor or SetInitialProgram provides a value; reading
	''' InitialProgramID while it has no value throws InvalidOperationException in the conversion to
	''' Guid.
	''' </summary>
	Private Shared s_InitialProgramID As Nullable(Of Guid)

	Public Shared ReadOnly Property InitialProgramID As Guid
		Get
			Return s_InitialProgramID
		End Get
	End Property

    ''' <summary>
    ''' The server is updated first; clearing the initial program stores Guid.Empty locally so
    ''' InitialProgramID can still be read.
    ''' </summary>
    Public Shared Sub SetInitialProgram(ByVal programID As Nullable(Of Guid))
        Dim client As New ApplicationService()
        client.SetInitialProgram(programID)
        If programID.HasValue Then
            s_InitialProgramID = programID
        Else
            s_InitialProgramID = Guid.Empty
        End If
    End Sub

#End Region

    ''' <summary>
    ''' The process type is passed as a Type to DataEngine, which is a remote proxy when registered
    ''' by ConfigureRemoting.
    ''' </summary>
    Shared Function RunProcess(Of TProcess As BusinessProcesses.Process)(ByVal data As Object) As Object
        Dim oService As New DataEngine()
        Return oService.RunProcess(GetType(TProcess), data)
    End Function

    Shared Sub RunEntityProcess(Of TEntity As BusinessHelper)(ByVal entityProcess As BusinessProcesses.EntityProcess, ByVal data As Object)
        Dim oService As New DataEngine()
        oService.RunEntityProcess(GetType(TEntity), entityProcess, data)
    End Sub

    ' The data is optional: a task that needs none (Moneda.MonedaA, ...) is called with the task alone.
    Shared Function ExecuteTask(Of TIn, TOut)(ByVal task As BusinessProcesses.Task(Of TIn, TOut), Optional ByVal data As TIn = Nothing) As TOut
        Dim oService As New DataEngine()
        ' The task travels as its declaring type and method name, not as a delegate, so the engine
        ' looks the method up by name.
        Return oService.ExecuteTask(task.Method.DeclaringType, task.Method.Name, data)
    End Function

    Shared Sub ExecuteTask(Of TIn)(ByVal task As BusinessProcesses.Task(Of TIn), Optional ByVal data As TIn = Nothing)
        Dim oService As New DataEngine()
        oService.ExecuteTask(task.Method.DeclaringType, task.Method.Name, data)
    End Sub

    ''' <summary>
    ''' Message pumping before and after updating the status text lets it paint during long
    ''' synchronous work on the UI thread.
    ''' </summary>
    Public Shared Sub SetStatusInfo(ByVal statusText As String)
        Application.DoEvents()
        mfrmShell.SetStatusInfo(statusText)
        Application.DoEvents()
    End Sub

#Region "Alertas"
    ''' <summary>
    ''' Alerts for the logged-in user; needs a token.
    ''' </summary>
    Public Shared Function GetAlert() As DataTable
        Dim service As New ApplicationService()
        Return service.GetAlert(Token.UserID)
    End Function
    Public Shared Sub UpdateAlert(ByVal alertId As List(Of Guid), ByVal checkState As Boolean)
        Dim service As New ApplicationService()
        service.UpdateAlert(alertId, checkState)
    End Sub
    Public Shared Sub DeleteAlert(ByVal alertId As List(Of Guid))
        Dim service As New ApplicationService()
        service.DeleteAlert(alertId)
    End Sub
    Public Shared Function CheckUpNewAlert(ByVal checkDate As Date) As DataTable
        Dim service As New ApplicationService()
        Return service.CheckUpNewAlert(Token.UserID, checkDate)
    End Function
#End Region

#Region "Fast Data"
    ''' <summary>
    ''' True only when DataEngine was registered as a well-known client type, which happens on the
    ''' Automatic remoting path.
    ''' </summary>
    Public Shared Function IsDataEngineProxy() As Boolean
        Return RemotingConfiguration.IsWellKnownClientType(GetType(DataEngine)) IsNot Nothing
    End Function

    ''' <summary>
    ''' A new FastData client per call; with no FastDataPort in the session descriptor the remoting
    ''' port plus one is used, so port 9000 gives 9001. It shares the host, compression and
    ''' encryption settings and receives the server public key.
    ''' </summary>
    Private Shared Function GetClient() As Engine.FastData.FastDataClient
        Dim hostIP As String = ExpertisApp.RemotingInfo.HostIP
        Dim fastDataPort As Nullable(Of Int32) = ExpertisApp.SessionDescriptor.FastDataPort
        Dim client As New Engine.FastData.FastDataClient(hostIP, _
                           If(fastDataPort.HasValue, fastDataPort.GetValueOrDefault, ExpertisApp.RemotingInfo.Port + 1), _
                           ExpertisApp.RemotingInfo.RemotingCompression, ExpertisApp.RemotingInfo.RemotingEncryption)
        client.PublicKey = s_PublicKey
        Return client
    End Function

    ''' <summary>
    ''' The FastData channel is used only when DataEngine is remote and the session enables it;
    ''' otherwise the request goes through DataEngine, remote or local.
    ''' </summary>
    Public Shared Function RetrieveFormData(ByVal action As DataProviderActions, ByVal retrieveDataObject As RetrieveData, _
                                            ByVal goToData As DataTable, ByVal valueToFind As String) As DataTable()
        If IsDataEngineProxy() AndAlso _SessionDescriptor.UseFastData Then
            Dim client As Engine.FastData.FastDataClient = GetClient()
            Return client.SendRequest(action, retrieveDataObject, goToData, valueToFind)
        End If

        Dim svc As New DataEngine
        Return svc.RetrieveFormData(action, retrieveDataObject, goToData, valueToFind)
    End Function

    Public Shared Function UpdateFormData(ByVal updateDataObject As UpdateData, ByVal retrieveDataObject As RetrieveData) As DataTable()
        If IsDataEngineProxy() AndAlso _SessionDescriptor.UseFastData Then
            Dim client As Engine.FastData.FastDataClient = GetClient()
            Return client.SendUpdateRequest(updateDataObject, retrieveDataObject)
        End If

        Dim svc As New DataEngine
        Return svc.Update(updateDataObject, retrieveDataObject)
    End Function

    Shared Function GetAdvancedSearchResults(ByVal advInfo As AdvancedSearchInfo, ByVal filterObject As IFilter, ByVal allColumns As Boolean, ByVal viewName As String) As DataTable
        If IsDataEngineProxy() AndAlso _SessionDescriptor.UseFastData Then
            Dim client As Engine.FastData.FastDataClient = GetClient()
            Return client.SendSearchRequest(advInfo, filterObject, allColumns, viewName)
        End If
        Dim svc As New DataEngine
        Return svc.GetAdvancedSearchResults(advInfo, filterObject, allColumns, viewName)
    End Function
#End Region


#Region "Generic Feature licensing functions"

    Private Shared ReadOnly s_licensedFeatures As New Dictionary(Of Guid, Object)
    Private Shared s_filled As Boolean = False

    ''' <summary>
    ''' Fills the feature cache once from the license info, where a repeated FeatureID makes Add
    ''' throw; a feature not licensed returns the default of T, and DirectCast needs the stored
    ''' value to be exactly of type T.
    ''' </summary>
    Public Shared Function GetFeatureValue(Of T)(ByVal featureID As Guid) As T

        If Not s_filled Then

            Dim client As New ApplicationService()

            For Each f As LicenseContent.Feature In client.GetLicenseInfo.Features
                s_licensedFeatures.Add(f.FeatureID, f.Value)
            Next

            s_filled = True

        End If

        If (s_licensedFeatures.ContainsKey(featureID)) Then
            Return DirectCast(s_licensedFeatures(featureID), T)
        End If

    End Function

#End Region

#Region "Compatibilidad X64"

    ''' <summary>
    ''' IntPtr is 8 bytes only in a 64-bit process.
    ''' </summary>
    Public Shared ReadOnly Property IsRunningInX64() As Boolean
        Get
            Return (IntPtr.Size = 8)
        End Get
    End Property

#End Region

#Region "UI"
    ''' <summary>
    ''' Queues the delegate on the shell's UI thread and returns immediately; it is invoked without
    ''' arguments, and nothing happens while no shell is set.
    ''' </summary>
    Public Shared Sub BeginUIInvoke(ByVal method As [Delegate])
        If Not MDIFrame Is Nothing Then
            DirectCast(MDIFrame, Form).BeginInvoke(method)
        End If
    End Sub
#End Region

End Class
