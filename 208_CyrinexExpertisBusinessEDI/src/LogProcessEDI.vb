' Serializable EDI process log: a list of entries, each with an ID, counter, text, error flag and
' optional document type.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class LogProcessEDI
  Public LogProcessItems As New List(Of LogProcessEDIItem)
End Class

<Serializable()> _
Public Class LogProcessEDIItem
  Public ID As String
  Public Contador As String
  Public Texto As String
  Public EsError As Boolean = False
  Public TipoDocumento As enumTipoDocumentoCreado?
End Class
