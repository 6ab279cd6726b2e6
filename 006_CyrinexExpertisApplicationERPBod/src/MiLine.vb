' Reads a weight over a serial line. CommSettings configures the port from Lector.mPort, and
' LeerPeso opens it, performs one transaction and decodes the reply with AnalizarMsg. It then logs
' the result through Lector.EscribirLogBascula and closes the port.
Option Compare Text

Imports System.IO.Ports
Imports JH.CommBase

Public Class MiLine
    Inherits CommLine

    Private Const ADDRh As Byte = &H30 ' ASCII '0'
    ''' <summary>
    ''' Replies of any other length are not decoded, and AnalizarMsg then returns 0.
    ''' </summary>
    Private Const clngMsgLen As Long = 12
    ''' <summary>
    ''' Returned by AnalizarMsg when status bit 0 is clear.
    ''' </summary>
    Private Const clngResultInestable As Long = -1
    Private Const clngResultTimeout As Long = -2

    ''' <summary>
    ''' 1200 baud, 7 data bits, odd parity, two stop bits and XON/XOFF; ETX is set as the receive
    ''' terminator.
    ''' </summary>
    Protected Overrides Function CommSettings() As JH.CommBase.CommBase.CommBaseSettings
        Dim s As CommLine.CommLineSettings
        s = New CommLine.CommLineSettings
        s.SetStandard(Lector.mPort, 1200, CommBase.Handshake.XonXoff)
        s.parity = CommBase.Parity.Odd
        s.dataBits = 7
        s.stopBits = CommBase.StopBits.Two
        s.baudRate = 1200
        s.rxTerminator = CommBase.ASCII.ETX
        Setup(s)
        Return (s)
    End Function

    ' analize a 12 char string received
    Private Function AnalizarMsg(ByVal strBuffer As String) As Double
        ' The status character at index 6 must be a decimal digit for CLng. Bit 0 marks a stable
        ' reading and bit 2 a negative one, so '5' is stable and negative.
        Dim bytStatus As Long
        Dim sngFactor As Long
        Dim lngValue As Double
        Dim strValue As String
        Dim l As Long
            ' make sure the message is correct
            If Len(strBuffer) = clngMsgLen Then
                ' then extract status byte
                bytStatus = CLng(strBuffer.Substring(6, 1))
                sngFactor = CLng(strBuffer.Substring(9, 1))
                ' check if the signal is stable and the value is valid
                If bytStatus And &H1 Then
                    strValue = strBuffer.Substring(2, 4)
                    ' compute value
                    ' A=MSD   B=LSD
                    l = 0
                    Do
                        ' The first hex character has weight 1 and the fourth 4096, so "0010"
                        ' gives 256.
                        lngValue = lngValue + CLng("&H" & strValue.Substring(l, 1)) * 16 ^ l
                        l = l + 1
                    Loop Until l = 4

                    ' The sum is divided by 3 and rounded with CInt, which rounds to even on .5.
                    ' It is then scaled by the digit at index 10 and by ten to the power of the
                    ' digit at index 11. So 256 gives 85, and digits 2 and 1 give 85 × 2 × 10 =
                    ' 1700.
                    lngValue = lngValue / &H3S

                    lngValue = CInt(lngValue)
                    lngValue = lngValue * CLng(strBuffer.Substring(10, 1))
                    lngValue = lngValue * 10 ^ CLng(strBuffer.Substring(11, 1))
                    ' add negative sign if required (Status byte bit 2)
                    If bytStatus And &H4 Then lngValue = -lngValue
                Else
                    ' unstable
                    lngValue = clngResultInestable
                End If
                AnalizarMsg = lngValue
            End If
    End Function

    ''' <summary>
    ''' Returns 0 when Open fails or an exception occurs; the exception path logs the failure and
    ''' shows the composed message.
    ''' </summary>
    Public Function LeerPeso() As Double
        ' lets try to get the weight from com port
        Dim sngResult As Double = 0.0
        Dim strReq As String = ""
        Dim sBufferComBK As String = String.Empty
        Try
            If [Open]() Then
                ' The reply Transact returns for an empty request is what gets decoded.
                sBufferComBK = Transact(strReq)
                sngResult = AnalizarMsg(sBufferComBK)

                ' Registrar Lectura
                Dim dataLog As New Lector.dataLogBascula()
                dataLog.strEncabezado = "LeerPesoCOM"
                dataLog.strEnviado = strReq
                dataLog.strRecibido = sBufferComBK
                dataLog.strPeso = sngResult.ToString()
                dataLog.strPort = Lector.mPort
                Lector.EscribirLogBascula(dataLog)
                Close()
                Return sngResult
            End If
        Catch ex As Exception
            Dim dataLog As New Lector.dataLogBascula()
            dataLog.strEncabezado = "LeerPesoCOM_Error"
            dataLog.strEnviado = strReq
            dataLog.strRecibido = sBufferComBK
            dataLog.strPeso = sngResult.ToString()
            dataLog.strPort = Lector.mPort
            dataLog.strError = ex.Message
            Lector.EscribirLogBascula(dataLog)
            MsgBox("COM: No se puede leer la báscula." & vbNewLine & dataLog.strMensajeRdo)
        End Try
    End Function

End Class
