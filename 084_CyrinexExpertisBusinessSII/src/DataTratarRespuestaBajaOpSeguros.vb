' Carries what a RespuestaLRBajaOperacionesSegurosType reply needs for processing: the
' control-send Guid, the reply file name, and the Hashtable of records that were sent.
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria

<Serializable()> _
Public Class DataTratarRespuestaBajaOpSeguros

    Public IDSIIControlEnvio As System.Guid
    Public Result As RespuestaLRBajaOperacionesSegurosType
    Public NombreFicheroRespuesta As String
    Public RegsEnviados As Hashtable

    ''' <summary>
    ''' The argument order differs from the field order: the file name comes before Result.
    ''' </summary>
    Public Sub New(ByVal IDSIIControlEnvio As System.Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaLRBajaOperacionesSegurosType, ByVal RegsEnviados As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.RegsEnviados = RegsEnviados
    End Sub

End Class
