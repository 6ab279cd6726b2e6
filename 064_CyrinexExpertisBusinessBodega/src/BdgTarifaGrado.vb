''' <summary>The steps of a grape tariff (tbBdgTarifaGrado: IDTarifa, Grado, Precio): the price from each grade, or value of the tariff's variable, on; 005's BdgTarifa keeps them in its grids.</summary>
Public Class BdgTarifaGrado
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTarifaGrado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
