' Serializable payloads for EDI reading: one class carries header texts, line texts, their
' observation texts and a format, and the other two split this into header-only and line-only
' parts.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Business.BusinessEnum
<Serializable()> Public Class dataFicheros
  Public CabecerasEDI() As String = {}
  Public CabecerasObservaciones() As String = {}
  Public LineasEDI() As String = {}
  Public LineasObservaciones() As String = {}
  Public formato As enumFormatosEDI
End Class

<Serializable()> Public Class FicherosCabeceras
  Public CabecerasEDI() As String = {}
  Public CabecerasObservaciones() As String = {}
  Public formato As enumFormatosEDI
End Class

<Serializable()> Public Class FicherosLineas
  Public LineasEDI() As String = {}
  Public LineasObservaciones() As String = {}
  Public formato As enumFormatosEDI
  ''' <summary>
  ''' The reader fills this from the header step's result, so the line step gets the arguments the
  ''' headers produced.
  ''' </summary>
  Public args As New SortedList
End Class
