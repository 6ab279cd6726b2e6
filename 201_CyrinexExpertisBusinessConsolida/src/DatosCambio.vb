''' <summary>
''' Exchange rate of a consolidated year (BuscarCambio) and the decimals its amounts round to.
''' </summary>
<Serializable()> _
Public Class DatosCambio
    Public IDEjercicio As String
    Public cambio As Double
    Public NDecimalesPrec As Integer
End Class
