' Drives the single cash drawer found through POS for .NET. The constructor looks the drawer up
' and creates its instance. Open must then open, claim and enable it before AbrirCajon can pop the
' drawer, and close undoes those steps in reverse order.
Imports Microsoft.PointOfService


Public Class Cajon

    Private explorer As PosExplorer
    Private device As DeviceInfo
    Private oCajon As CashDrawer
    Private oDevices As DeviceCollection

    Public Sub New()
        explorer = New PosExplorer()
        oDevices = explorer.GetDevices("CashDrawer")
        ' Exactly one drawer is expected; zero or several are reported through GenerateError, and
        ' no instance is created.
        If oDevices.Count = 1 Then
            'existe un dispositivo
            device = oDevices.Item(0)
            'crea la instancia del dispositivo
            oCajon = CType(explorer.CreateInstance(device), CashDrawer)

        ElseIf oDevices.Count = 0 Then
            Expertis.Engine.BE.ApplicationService.GenerateError("No se ha encontrado ningún dispositivo de Cajón")
        Else
            Expertis.Engine.BE.ApplicationService.GenerateError("Se ha encontrado mas de un dispositivo de Cajón")
        End If
    End Sub
    Public Sub Open(Optional ByVal claims As Integer = 1000)
        'abre el dispositivo
        'adquiere el dispositivo
        oCajon.Open()
        Try
            ' The claims value is the wait in milliseconds for exclusive access; on failure the
            ' device is closed before rethrowing.
            oCajon.Claim(claims)
        Catch
            oCajon.Close()
            Throw
        End Try
        oCajon.DeviceEnabled = True
    End Sub
    Public Sub close()
        oCajon.DeviceEnabled = False
        oCajon.Release()
        oCajon.Close()
    End Sub

    Public Sub AbrirCajon()
        oCajon.OpenDrawer()
    End Sub

End Class
