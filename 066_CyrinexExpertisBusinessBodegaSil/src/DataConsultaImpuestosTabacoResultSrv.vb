' Serializable container pairing a service URL string with its query data.
Option Explicit On
Option Strict On

<Serializable()> _
Public Class DataConsultaImpuestosTabacoResultSrv
    Public Property UrlServicio As String
    Public Property DatosConsulta As ImpuestosTabacoConsulta.IEST2V1Ent
End Class
