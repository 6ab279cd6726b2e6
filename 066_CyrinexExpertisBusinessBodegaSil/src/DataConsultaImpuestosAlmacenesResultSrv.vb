' Holds a service URL string and a query data object together as one serializable unit; both are
' plain get/set properties with no checks, so either can be Nothing.
Imports System.Xml.Serialization

''' <summary>
''' Binary serialization of this object also needs the IESM2V1Ent type to be serializable whenever
''' DatosConsulta holds a value.
''' </summary>
<Serializable()> _
Public Class DataConsultaImpuestosAlmacenesResultSrv

    Private _urlServicio As String
    Public Property UrlServicio() As String
        Get
            Return Me._urlServicio
        End Get
        Set(ByVal value As String)
            Me._urlServicio = value
        End Set
    End Property

    Private _datosConsulta As ImpuestosAlmacenesConsulta.IESM2V1Ent
    Public Property DatosConsulta() As ImpuestosAlmacenesConsulta.IESM2V1Ent
        Get
            Return Me._datosConsulta
        End Get
        Set(ByVal value As ImpuestosAlmacenesConsulta.IESM2V1Ent)
            Me._datosConsulta = value
        End Set
    End Property

End Class
