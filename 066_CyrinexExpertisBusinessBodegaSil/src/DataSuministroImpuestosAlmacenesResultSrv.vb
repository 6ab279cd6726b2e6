''' <summary>
''' Serializable holder that pairs a service URL string with an array of
''' DataSuministroImpuestosAlmacenesResult objects.
''' </summary>
<Serializable()>
Public Class DataSuministroImpuestosAlmacenesResultSrv
    Public Property UrlServicio As String
    Public Property AsientosEnvio As DataSuministroImpuestosAlmacenesResult()
End Class
