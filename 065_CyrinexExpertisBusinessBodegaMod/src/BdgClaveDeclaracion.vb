''' <summary>
''' The declaration keys of winery items (tbBdgClaveDeclaracion: ClaveDeclaracion, DescClaveDeclaracion): 009's items-of-model screen assigns one to each item.
''' </summary>
Public Class BdgClaveDeclaracion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgClaveDeclaracion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
