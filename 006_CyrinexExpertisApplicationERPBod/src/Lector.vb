' Reads a weight from a scale either over TCP or through a serial line, and records each attempt
' in a log. The constructor loads host and port from application settings into shared fields that
' MiLine also reads, so a Lector must be built before a serial read. LeerPeso takes the TCP path
' when a host is set: it sends a command, collects the reply and tries two ways of parsing it.
' Otherwise it hands the read to MiLine. Reads and failures are reported through
' EscribirLogBascula, and on failure the message it composes is shown to the user.
Option Compare Text

Imports System.Net.Sockets
Imports System.IO
Imports System.Text
Imports JH.CommBase
Imports Cyrinex.Expertis.Engine

Public Class Lector

    ''' <summary>
    ''' Shared rather than per instance, so each new Lector overwrites the values for every user of
    ''' the class, including MiLine.CommSettings.
    ''' </summary>
    Public Shared mHostName As String
    Public Shared mPort As String

    ''' <summary>
    ''' Carries one log entry; EscribirLogBascula builds strMensajeRdo from the other fields,
    ''' skipping empty ones, and callers show that text in message boxes.
    ''' </summary>
    Public Class dataLogBascula
        Public strEncabezado As String = String.Empty
        Public strEnviado As String = String.Empty
        Public strRecibido As String = String.Empty
        Public strPeso As String = String.Empty
        Public strHost As String = String.Empty
        Public strPort As String = String.Empty
        Public strError As String = String.Empty
        Public strMensajeRdo As String = String.Empty
    End Class

    Sub New()
        mHostName = System.Configuration.ConfigurationManager.AppSettings("BdgBasculaHostName")
        mPort = System.Configuration.ConfigurationManager.AppSettings("BdgBasculaPort")
        ' With neither setting present the serial path is used on COM1:. A port without a host
        ' still selects the serial path, with mPort as the port name.
        If [Global].Length(mHostName) = 0 AndAlso [Global].Length(mPort) = 0 Then
            mPort = "COM1:"
        End If
    End Sub

    Public Function LeerPeso() As Double
        If [Global].Length(mHostName) > 0 Then
            Return LeerPesoIP()
        Else
            Return LeerPesoCOM()
        End If
    End Function

    Public Function LeerPesoCOM() As Double
        Dim dblValue As Double
        Dim mbsLine As New MiLine()
        dblValue = mbsLine.LeerPeso()
        mbsLine.Dispose()
        Return (dblValue)
    End Function

    Public Function LeerPesoIP() As Double
        Dim dblValue As Double
        Dim strCommand As String = "SN" & vbCr
        Try
            ' mPort is a string passed where a port number is expected, so a non-numeric value
            ' fails here and lands in the Catch below, as does a refused connection.
            Using client As New TcpClient(mHostName, mPort)
                If client.Connected Then
                    Using netStream As NetworkStream = client.GetStream()
                        dblValue = SendCommand(strCommand, netStream)
                    End Using 'netStream
                End If

            End Using 'new TcpClient
            Return dblValue

        Catch ex As Exception
            ' dblValue is still 0 unless it was set before the failure; that value is logged and
            ' then returned after the message box.
            Dim dataLog As New dataLogBascula()
            dataLog.strEncabezado = "LeerPesoIP_Error"
            dataLog.strEnviado = strCommand
            dataLog.strRecibido = "SinConexion"
            dataLog.strPeso = dblValue.ToString()
            dataLog.strHost = mHostName
            dataLog.strPort = mPort
            dataLog.strError = ex.Message
            EscribirLogBascula(dataLog)
            ' strMensajeRdo is only filled when Bascula.log exists, so without that file the box
            ' shows just the first line.
            MsgBox("IP: No se puede leer la báscula." & vbNewLine & dataLog.strMensajeRdo)
        End Try
        Return dblValue
    End Function

    Private Shared Function SendCommand(ByVal commandString As String, ByVal netStream As NetworkStream) As Double
        Dim asciiEncoder As ASCIIEncoding = New ASCIIEncoding()
        Dim commandArray As Byte() = asciiEncoder.GetBytes(commandString)
        Return SendCommand(commandArray, netStream)
    End Function

    ''' <summary>
    ''' The result is the parsed weight or, if neither strategy succeeds, whatever PesoNro holds at
    ''' that point, normally 0.
    ''' </summary>
    Private Shared Function SendCommand(ByVal commandArray As Byte(), ByVal netStream As NetworkStream) As Double
        netStream.Write(commandArray, 0, commandArray.Length)
        Dim strBuffer As String = ReadStream(netStream)

        Dim dataLog As New dataLogBascula()
        dataLog.strEncabezado = "LeerPesoIP_Antes"
        dataLog.strEnviado = System.Text.Encoding.ASCII.GetString(commandArray)
        dataLog.strRecibido = strBuffer
        dataLog.strPeso = "Pendiente"
        dataLog.strHost = mHostName
        dataLog.strPort = mPort
        EscribirLogBascula(dataLog)

        Dim PesoString As String = String.Empty
        Dim PesoNro As Double = 0
        Dim FormatOK As Boolean = False

        ' First strategy: take the first character as the sign and the rest as the number. For
        ' example, "-0001234" gives "0001234", which is parsed as 1234 and negated to -1234. An
        ' empty reply makes Right throw, which is caught and leaves this strategy failed.
        If FormatOK = False Then
            Try
                PesoString = Right(strBuffer, strBuffer.Length - 1)
            Catch ex As Exception
                FormatOK = False
            End Try
            If IsNumeric(PesoString) Then
                PesoNro = Double.Parse(PesoString)
                If strBuffer(0) = "-"c Then PesoNro = -PesoNro
                FormatOK = True
            End If
        End If

        'opcion 2
        If FormatOK = False Then
            Try
                ' Second strategy: InStr is 1-based, so Substring(intChar, 7) takes the seven
                ' characters right after the '+'. In "ST+0012345", InStr returns 3 and
                ' Substring(3, 7) is "0012345". Fewer than seven characters after the sign throw
                ' and are caught.
                Dim intChar As Integer = InStr(strBuffer, "+")
                If intChar = 0 Then
                    intChar = InStr(strBuffer, "-")
                    GoTo Buscar
                Else
                    If intChar > 0 Then PesoString = strBuffer.Substring(intChar, 7)
                End If
            Catch ex As Exception
                FormatOK = False
            End Try
Buscar:
            If IsNumeric(PesoString) Then
                PesoNro = Double.Parse(PesoString)
                FormatOK = True
            End If
        End If

        ' Neither strategy produced a number, so the reply and the last candidate string are
        ' logged and the composed message is shown.
        If FormatOK = False Then
            Dim dataLogError As New dataLogBascula()
            dataLogError.strEncabezado = "LeerPesoIP_Error"
            dataLogError.strEnviado = System.Text.Encoding.ASCII.GetString(commandArray)
            dataLogError.strRecibido = strBuffer
            dataLogError.strPeso = PesoNro.ToString()
            dataLogError.strHost = mHostName
            dataLogError.strPort = mPort
            dataLogError.strError = "IP: Se esperaba: 'Signo(1) + Peso(7) + CR(1)'" & vbNewLine & "La cadena devuelta por la báscula no es válida:" & vbNewLine & PesoString
            EscribirLogBascula(dataLogError)
            MsgBox(dataLogError.strMensajeRdo)
            Return PesoNro
        End If

        Dim dataLogDespues As New dataLogBascula()
        dataLogDespues.strEncabezado = "LeerPesoIP_Despues"
        dataLogDespues.strEnviado = System.Text.Encoding.ASCII.GetString(commandArray)
        dataLogDespues.strRecibido = strBuffer
        dataLogDespues.strPeso = PesoNro.ToString()
        dataLogDespues.strHost = mHostName
        dataLogDespues.strPort = mPort
        EscribirLogBascula(dataLogDespues)

        Return PesoNro
    End Function

    ''' <summary>
    ''' Reads until at least nine characters have arrived, or until the peer closes and Read returns
    ''' 0. The buffer holds 51 bytes, so one read can return more than nine characters.
    ''' </summary>
    Private Shared Function ReadStream(ByVal netStream As NetworkStream) As String
        Dim byteArray(50) As Byte
        Dim intTamanioBloque As Integer
        ReadStream = String.Empty
        Do While ReadStream.Length < 9
            intTamanioBloque = netStream.Read(byteArray, 0, byteArray.Length)
            If intTamanioBloque = 0 Then Exit Do
            ReadStream = ReadStream & System.Text.Encoding.ASCII.GetString(byteArray, 0, intTamanioBloque)
        Loop
    End Function

    ''' <summary>
    ''' Writes only when Bascula.log already exists in the current directory, so creating or
    ''' deleting that file turns logging on or off. Any I/O error is swallowed. data is a class
    ''' instance, so the strMensajeRdo set here is seen by the caller.
    ''' </summary>
    Public Shared Sub EscribirLogBascula(ByRef data As Cyrinex.Expertis.Application.ERP.BodegaBascula.Lector.dataLogBascula)
        Try
            Dim strNombreArchivo As String = "Bascula.log"
            If (IO.File.Exists(strNombreArchivo)) Then
                data.strMensajeRdo = String.Empty
                If [Global].Length(data.strEncabezado) > 0 Then data.strMensajeRdo += data.strEncabezado & System.Environment.NewLine
                If [Global].Length(data.strEnviado) > 0 Then data.strMensajeRdo += "Enviado: " & data.strEnviado & System.Environment.NewLine
                If [Global].Length(data.strRecibido) > 0 Then data.strMensajeRdo += "Recibido: " & data.strRecibido & System.Environment.NewLine
                If [Global].Length(data.strPeso) > 0 Then data.strMensajeRdo += "Peso: " & data.strPeso & System.Environment.NewLine
                If [Global].Length(data.strHost) > 0 Then data.strMensajeRdo += "Host: " & data.strHost & System.Environment.NewLine
                If [Global].Length(data.strPort) > 0 Then data.strMensajeRdo += "Port: " & data.strPort & System.Environment.NewLine
                If [Global].Length(data.strError) > 0 Then data.strMensajeRdo += "Error: " & data.strError & System.Environment.NewLine
                IO.File.AppendAllText(strNombreArchivo, System.Environment.NewLine)
                IO.File.AppendAllText(strNombreArchivo, "-----------------------------------------------------------------------" & System.Environment.NewLine)
                IO.File.AppendAllText(strNombreArchivo, DateTime.Now.ToString() & System.Environment.NewLine)
                IO.File.AppendAllText(strNombreArchivo, "-----------------------------------------------------------------------" & System.Environment.NewLine)
                IO.File.AppendAllText(strNombreArchivo, data.strMensajeRdo)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
