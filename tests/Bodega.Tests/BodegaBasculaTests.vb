' 006 BodegaBascula: the weighbridge read over its serial line (MiLine through JH.CommBase, whose
' stand-in reads the line from the file JH_COMMBASE_PORTFILE names), as the harvest intake reads its
' gross, tare and net weights: the scale's 12-character message gives the weight, an unsteady scale
' gives -1 and a line that can't be opened gives 0.
<TestFixture()> Public Class BodegaBasculaTests

    Private mFichero As String

    <SetUp()> Public Sub Linea()
        mFichero = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("JH_COMMBASE_PORTFILE", mFichero)
    End Sub

    <TearDown()> Public Sub SinLinea()
        Environment.SetEnvironmentVariable("JH_COMMBASE_PORTFILE", Nothing)
        IO.File.Delete(mFichero)
    End Sub

    Private Function Leer(ByVal mensaje As String) As Double
        ' The scale ends its message with ETX.
        IO.File.WriteAllText(mFichero, mensaje & Chr(3) & "resto")
        Return New Cyrinex.Expertis.Application.ERP.BodegaBascula.Lector().LeerPeso()
    End Function

    <Test()> Public Sub LaBasculaDaElPesoDeSuMensaje()
        ' Value 0x4B (digits least significant first) / 3 = 25, x5, x10^1: 1250 kg.
        Assert.AreEqual(1250, Leer("00B400100151"))
    End Sub

    <Test()> Public Sub UnaBasculaInestableDaMenosUno()
        Assert.AreEqual(-1, Leer("00B400000151"))
    End Sub

    ''' <summary>Over TCP/IP the scale answers its sign, seven digits of weight and CR.</summary>
    <Test()> Public Sub PorIPUnPesoNegativoConservaSuSigno()
        Dim escucha As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        escucha.Start()
        Dim bascula As Threading.Tasks.Task = Threading.Tasks.Task.Run(
            Sub()
                Using cliente As Net.Sockets.TcpClient = escucha.AcceptTcpClient()
                    Dim respuesta() As Byte = Text.Encoding.ASCII.GetBytes("-0001250" & vbCr)
                    cliente.GetStream().Read(New Byte(9) {}, 0, 10)
                    cliente.GetStream().Write(respuesta, 0, respuesta.Length)
                End Using
            End Sub)
        Try
            Dim lector As New Cyrinex.Expertis.Application.ERP.BodegaBascula.Lector()
            Cyrinex.Expertis.Application.ERP.BodegaBascula.Lector.mHostName = "127.0.0.1"
            Cyrinex.Expertis.Application.ERP.BodegaBascula.Lector.mPort = CStr(DirectCast(escucha.LocalEndpoint, Net.IPEndPoint).Port)
            Assert.AreEqual(-1250, lector.LeerPeso())
            bascula.Wait()
        Finally
            escucha.Stop()
            Cyrinex.Expertis.Application.ERP.BodegaBascula.Lector.mHostName = Nothing
        End Try
    End Sub

    <Test()> Public Sub SinLineaNoHayPeso()
        IO.File.Delete(mFichero)
        Assert.AreEqual(0, New Cyrinex.Expertis.Application.ERP.BodegaBascula.Lector().LeerPeso())
    End Sub

End Class
