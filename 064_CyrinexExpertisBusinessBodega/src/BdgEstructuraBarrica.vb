''' <summary>The barrel structures (racks) barrels stand in (tbBdgEstructuraBarrica: IDEstructura, DescEstructura, Capacidad in barrels), kept by 005's BdgEstructuraBarrica grid.</summary>
Public Class BdgEstructuraBarrica
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgEstructuraBarrica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
