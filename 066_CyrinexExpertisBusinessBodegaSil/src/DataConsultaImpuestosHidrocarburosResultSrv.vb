' Holds a service URL together with an IESH2V1Ent payload through plain get/set properties, with
' no validation or defaults, so both stay Nothing until assigned.
Imports System
Imports Microsoft.VisualBasic

''' <summary>
''' Binary serialization includes both fields, so it fails unless the IESH2V1Ent value assigned is
''' itself serializable.
''' </summary>
<Serializable()> _
Public Class DataConsultaImpuestosHidrocarburosResultSrv

    Private _urlServicio As String
    Private _datosConsulta As Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosHidrocarburosConsulta.IESH2V1Ent

    Public Property UrlServicio() As String
        Get
            Return _urlServicio
        End Get
        Set(ByVal value As String)
            _urlServicio = value
        End Set
    End Property


    Public Property DatosConsulta() As ImpuestosHidrocarburosConsulta.IESH2V1Ent
        Get
            Return _datosConsulta
        End Get
        Set(ByVal value As ImpuestosHidrocarburosConsulta.IESH2V1Ent)
            _datosConsulta = value
        End Set
    End Property
End Class
