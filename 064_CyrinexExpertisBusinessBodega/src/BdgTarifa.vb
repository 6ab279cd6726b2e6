''' <summary>Grape tariffs (tbBdgTarifa: IDTarifa, DescTarifa), searched from the harvests' and groups' tariff columns.</summary>
Public Class BdgTarifa
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTarifa"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
