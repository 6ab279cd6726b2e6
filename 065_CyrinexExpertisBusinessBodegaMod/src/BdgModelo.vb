''' <summary>
''' A winery declaration model (tbBdgModelo, keyed by IDModelo, with DescModelo and its classification
''' IDClasificacionModelo): the SILICIE screens read a model's classification to choose the ledger
''' (alcohol, warehouses, hydrocarbons, tobacco) its entries belong to.
''' </summary>
Public Class BdgModelo
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgModelo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
