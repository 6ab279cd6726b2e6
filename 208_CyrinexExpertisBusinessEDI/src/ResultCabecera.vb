' Serializable result types: an ID and quantity pair, the header step's outcome with the args
' passed to lines, and a keyed error result.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class EDIPedidoVentaCabeceraInfo
  Public IDUltimoAlbaranExpertis As Integer
  Public CantidadAcumuladaExpertis As Double
End Class

<Serializable()> _
Public Class ResultadoPVCabecera
  Public args As New SortedList
  Public Errores As Boolean
End Class

<Serializable()> _
Public Class Resultado
  Public ClaveEDI As String
  Public Errores As Boolean
End Class
