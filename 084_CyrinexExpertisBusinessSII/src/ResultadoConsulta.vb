' Three serializable result holders, each wrapping a different query response type with the
' service URL and a process log; the constructors set only the response, so UrlServicio and Log
' stay Nothing until the caller assigns them.
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas

''' <summary>
''' Binary serialization of an instance succeeds only if every field's type, including LogProcess
''' and the response type, is serializable too.
''' </summary>
<Serializable()> _
Public Class DataConsultaFacturasEmitidasResult
    Public FrasEmitidas As LRConsultaEmitidasType
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal FrasEmitidas As LRConsultaEmitidasType)
        Me.FrasEmitidas = FrasEmitidas
    End Sub
End Class

<Serializable()> _
Public Class DataConsultaFacturasEmitidasClienteResult
    Public FrasEmitidas As ConsultaLRFactInformadasClienteType
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal FrasEmitidas As ConsultaLRFactInformadasClienteType)
        Me.FrasEmitidas = FrasEmitidas
    End Sub
End Class

<Serializable()> _
Public Class DataConsultaFacturasEmitidasClienteAgrResult
    Public FrasEmitidas As ConsultaLRFactInformadasAgrupadasClienteType
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal FrasEmitidas As ConsultaLRFactInformadasAgrupadasClienteType)
        Me.FrasEmitidas = FrasEmitidas
    End Sub
End Class
