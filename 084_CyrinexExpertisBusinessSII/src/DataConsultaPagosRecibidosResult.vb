' Holds the result of a received-payments query; only Pagos is set by the constructor, while
' UrlServicio and Log are assigned afterwards.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.PagosRecibidos

<Serializable()> _
Public Class DataConsultaPagosRecibidosResult

  Public Pagos As ConsultaPagosType
  Public UrlServicio As String
  Public Log As LogProcess

  Public Sub New(ByVal Pagos As ConsultaPagosType)
    Me.Pagos = Pagos
  End Sub

End Class
