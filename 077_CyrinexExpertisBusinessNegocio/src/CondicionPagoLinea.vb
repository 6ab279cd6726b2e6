''' <summary>
''' Instalments of a payment condition (tbCondicionPagoLinea): each falls Periodo units of
''' TipoPeriodo ("d", "ww", "m", "yyyy", DateAdd's intervals) after the document and takes
''' Porcentaje of its amount; kept in 147's MntoCondicionPago, whose lines add up to 100.
''' </summary>
Public Class CondicionPagoLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCondicionPagoLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
