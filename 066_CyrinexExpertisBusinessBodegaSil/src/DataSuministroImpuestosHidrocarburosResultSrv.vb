''' <summary>
''' Groups a service URL with an array of DataSuministroImpuestosHidrocarburosResult objects for
''' serialization. With no explicit constructor, both properties start as Nothing until they are
''' set, and the element class is itself marked Serializable.
''' </summary>
<Serializable()> _
Public Class DataSuministroImpuestosHidrocarburosResultSrv
    Private _urlServicio As String
    Private _asientosEnvio As DataSuministroImpuestosHidrocarburosResult()

    Public Property UrlServicio() As String
        Get
            Return _urlServicio
        End Get
        Set(ByVal value As String)
            _urlServicio = value
        End Set
    End Property

    Public Property AsientosEnvio() As DataSuministroImpuestosHidrocarburosResult()
        Get
            Return _asientosEnvio
        End Get
        Set(ByVal value As DataSuministroImpuestosHidrocarburosResult())
            _asientosEnvio = value
        End Set
    End Property
End Class
