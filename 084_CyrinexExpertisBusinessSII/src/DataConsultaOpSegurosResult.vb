' Carries the result of preparing an insurance-operations query: the request batch with header and
' filter, plus service URL and log.
#Region "Imports"

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria

#End Region

<Serializable()> Public Class DataConsultaOpSegurosResult
    Public RegistrosCI As LRConsultaLROperacionesSegurosType
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal RegistrosCI As LRConsultaLROperacionesSegurosType)
        Me.RegistrosCI = RegistrosCI
    End Sub

End Class
