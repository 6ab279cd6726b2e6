' Drives the single line display found through POS for .NET, in the same way as the cash drawer
' wrapper. The constructor creates the device instance, and Open opens, claims and enables it.
' MostrarDisplay then shows text until close disables, releases and closes it.
Imports Microsoft.PointOfService

Public Class Display
    Private explorer As PosExplorer
    Private device As DeviceInfo
    Private oDisplay As LineDisplay
    Private oDevices As DeviceCollection

    Public Sub New()
        explorer = New PosExplorer()
        oDevices = explorer.GetDevices("LineDisplay")
        ' Only a count of exactly one creates the display; none or several go to GenerateError
        ' instead.
        If oDevices.Count = 1 Then
            'existe un dispositivo
            device = oDevices.Item(0)
            'crea la instancia del dispositivo
            oDisplay = CType(explorer.CreateInstance(device), LineDisplay)

        ElseIf oDevices.Count = 0 Then
            Expertis.Engine.BE.ApplicationService.GenerateError("No se ha encontrado ningún dispositivo de Visor")
        Else
            Expertis.Engine.BE.ApplicationService.GenerateError("Se ha encontrado mas de un dispositivo de Visor")
        End If
    End Sub
    Public Sub Open(Optional ByVal claims As Integer = 1000)
        'abre el dispositivo
        'adquiere el dispositivo
        oDisplay.Open()
        Try
            ' If Claim fails within the given milliseconds, the opened device is closed again so
            ' the exception leaves no half-open state.
            oDisplay.Claim(claims)
        Catch
            oDisplay.Close()
            Throw
        End Try
        oDisplay.DeviceEnabled = True

    End Sub
    Public Sub close()
        oDisplay.DeviceEnabled = False
        oDisplay.Release()
        oDisplay.Close()
    End Sub
    Public Sub MostrarDisplay(ByVal texto As String)
        ' Clearing first makes each call replace the previous text rather than add to it.
        oDisplay.ClearText()
        oDisplay.DisplayText(texto)
    End Sub


End Class
