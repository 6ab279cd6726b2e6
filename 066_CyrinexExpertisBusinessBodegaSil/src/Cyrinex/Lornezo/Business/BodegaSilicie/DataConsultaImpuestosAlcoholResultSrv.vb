' Carries a service URL string together with an IESA2V1Ent value as one serializable object.
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholConsulta

Namespace Global.Cyrinex.Expertis.Business.BodegaSilicie
    ''' <summary>
    ''' The attribute lets runtime serializers persist or transfer instances of this class.
    ''' </summary>
    <Serializable()> _
    Public Class DataConsultaImpuestosAlcoholResultSrv
        Public Property UrlServicio As String
        Public Property DatosConsulta As IESA2V1Ent
    End Class

End Namespace
