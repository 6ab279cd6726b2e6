''' <summary>
''' What the till's start dialog chose for the order screen (MntoTPVPV): the management centre, the
''' seller and the till (machine), with their descriptions shown on the screen.
''' </summary>
Public Class DataPantallaInicio
    Public IDCentroGestion As String
    Public DescCentroGestion As String
    Public IDVendedor As String
    Public DescVendedor As String
    Public IDMaquina As String
End Class
