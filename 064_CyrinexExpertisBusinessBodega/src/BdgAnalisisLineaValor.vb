''' <summary>
''' The value of one variable in an analysis (tbBdgAnalisisLineaValor): its text (Valor) and, for
''' a variable by value, its number (ValorNumerico), in the template's order. 007's
''' BdgCIResultAnalisis lists them with their vineyard or observation point.
''' </summary>
Public Class BdgAnalisisLineaValor
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgAnalisisLineaValor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
