' Serializable data holders for deregistering intracommunity operations with SII. One carries
' input record IDs and a table, two pair SII deregistration records with a Hashtable of matching
' Expertis records, and one carries what is needed to handle the SII response. They hold no logic,
' and each constructor only stores its arguments by reference. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports System.Data

Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias
Imports Cyrinex.Expertis.Business.General
<Serializable()> _
Public Class DataBajaOpIntracomunitarias
    Public IDs() As String
    ''' <summary>
    ''' The constructor does not set this, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Public dtRegsBaja As DataTable
    Sub New(ByVal IDs() As String)
        Me.IDs = IDs
    End Sub
End Class
<Serializable()> _
Public Class DataBajaOpIntracomunitariasResult
    Public RegsBajas As BajaLRDetOperacionIntracomunitaria
    ''' <summary>
    ''' The only constructor overwrites this initial Hashtable with its argument, so passing Nothing
    ''' leaves the field Nothing.
    ''' </summary>
    Public RegsExpertis As New Hashtable
    ''' <summary>
    ''' The constructor leaves UrlServicio and Log unset.
    ''' </summary>
    Public UrlServicio As String
    Public Log As LogProcess


    Public Sub New(ByVal RegsBajas As BajaLRDetOperacionIntracomunitaria, ByVal RegsExpertis As Hashtable)
        Me.RegsBajas = RegsBajas
        Me.RegsExpertis = RegsExpertis
    End Sub
End Class

<Serializable()> _
Public Class DataGetRegistrosBajaOpIntracomunitariasResult
    Public FrasSII() As LRBajaOperacionIntracomunitariaType
    Public FrasExpertis As Hashtable
    Public Sub New(ByVal FrasSII() As LRBajaOperacionIntracomunitariaType, ByVal FrasExpertis As Hashtable)
        Me.FrasSII = FrasSII
        Me.FrasExpertis = FrasExpertis
    End Sub
End Class


<Serializable()> _
Public Class DataTratarRespuestaBajaOpIntracomunitarias
    Public IDSIIControlEnvio As Guid
    Public Result As RespuestaLRBajaOComunitariasType
    Public NombreFicheroRespuesta As String
    Public OpIntracomunitarias As Hashtable

    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaLRBajaOComunitariasType, ByVal OpIntracomunitarias As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.OpIntracomunitarias = OpIntracomunitarias
    End Sub
End Class
