''' <summary>
''' The local SMTP server the seeded mail account points at (localhost, port 2525): it takes the
''' mails it is sent (HELO/EHLO, MAIL FROM, RCPT TO, DATA, QUIT) and keeps each one's recipients and
''' raw text, so a test reads back what a screen mailed.
''' </summary>
Public NotInheritable Class ServidorSmtp
    Implements IDisposable

    Public Class Correo
        Public Para As New List(Of String)
        Public Datos As String
    End Class

    Private ReadOnly mListener As TcpListener
    Private ReadOnly mHilo As Thread
    Private mParado As Boolean
    Public ReadOnly Recibidos As New List(Of Correo)

    Public Sub New(ByVal puerto As Integer)
        mListener = New TcpListener(IPAddress.Loopback, puerto)
        mListener.Start()
        mHilo = New Thread(AddressOf Escuchar) With {.IsBackground = True}
        mHilo.Start()
    End Sub

    Private Sub Escuchar()
        Do While Not mParado
            Dim cliente As TcpClient
            Try
                cliente = mListener.AcceptTcpClient()
            Catch ex As SocketException
                Exit Do
            End Try
            Using cliente
                Atender(cliente.GetStream())
            End Using
        Loop
    End Sub

    Private Sub Atender(ByVal stream As NetworkStream)
        Dim lector As New IO.StreamReader(stream, Text.Encoding.ASCII)
        Dim escritor As New IO.StreamWriter(stream, Text.Encoding.ASCII) With {.NewLine = vbCrLf, .AutoFlush = True}
        escritor.WriteLine("220 localhost SMTP")
        Dim actual As New Correo
        Do
            Dim linea As String = lector.ReadLine()
            If linea Is Nothing Then Exit Do
            Dim orden As String = linea.ToUpperInvariant()
            If orden.StartsWith("EHLO") OrElse orden.StartsWith("HELO") Then
                escritor.WriteLine("250 localhost")
            ElseIf orden.StartsWith("MAIL FROM") Then
                actual = New Correo
                escritor.WriteLine("250 OK")
            ElseIf orden.StartsWith("RCPT TO") Then
                actual.Para.Add(linea.Substring(linea.IndexOf(":"c) + 1).Trim().Trim("<"c, ">"c))
                escritor.WriteLine("250 OK")
            ElseIf orden = "DATA" Then
                escritor.WriteLine("354 End data with <CR><LF>.<CR><LF>")
                Dim sb As New Text.StringBuilder
                Do
                    Dim d As String = lector.ReadLine()
                    If d Is Nothing OrElse d = "." Then Exit Do
                    sb.AppendLine(d)
                Loop
                actual.Datos = sb.ToString()
                SyncLock Recibidos
                    Recibidos.Add(actual)
                End SyncLock
                escritor.WriteLine("250 OK")
            ElseIf orden = "QUIT" Then
                escritor.WriteLine("221 Bye")
                Exit Do
            Else
                escritor.WriteLine("250 OK")
            End If
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mParado = True
        mListener.Stop()
    End Sub
End Class
