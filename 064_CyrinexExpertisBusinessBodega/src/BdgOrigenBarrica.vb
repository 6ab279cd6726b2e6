''' <summary>Where barrels come from (tbBdgOrigenBarrica: IDOrigen, DescOrigen); a barrel names its origin.</summary>
Public Class BdgOrigenBarrica
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgOrigenBarrica"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
