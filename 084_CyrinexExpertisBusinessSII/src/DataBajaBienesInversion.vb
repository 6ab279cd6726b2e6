Option Compare Text

''' <summary>
''' Input of the cancellation of investment-goods records: the IDs of the view rows
''' (BIENES_INVERSION_VIEWS.BajaSII) to cancel; PrepararMensajeBajaBienesInversion fills dtRegsBaja.
''' </summary>
<Serializable()> _
Public Class DataBajaBienesInversion
    Public IDs() As String
    Public dtRegsBaja As DataTable
    Sub New(ByVal IDs() As String)
        Me.IDs = IDs
    End Sub
End Class

''' <summary>
''' The cancellation message built and, by record key, the records it holds; UrlServicio and Log
''' are set by SIIControlEnvio.
''' </summary>
<Serializable()> _
Public Class DataBajaBienesInversionResult
    Public RegsBajas As BienesInversion.BajaLRBienesInversion
    Public RegsExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal RegsBajas As BienesInversion.BajaLRBienesInversion, ByVal RegsExpertis As Hashtable)
        Me.RegsBajas = RegsBajas
        Me.RegsExpertis = RegsExpertis
    End Sub
End Class

''' <summary>
''' Records of the cancellation message and, by record key, what each was built from.
''' </summary>
<Serializable()> _
Public Class DataGetRegistrosBajaBienesInversionResult
    Public RegsSII() As BienesInversion.LRBajaBienesInversionType
    Public RegsExpertis As Hashtable
    Public Sub New(ByVal RegsSII() As BienesInversion.LRBajaBienesInversionType, ByVal RegsExpertis As Hashtable)
        Me.RegsSII = RegsSII
        Me.RegsExpertis = RegsExpertis
    End Sub
End Class

''' <summary>
''' The agency's answer to a cancellation, the sending it belongs to, the answer file and the
''' records sent (by key).
''' </summary>
<Serializable()> _
Public Class DataTratarRespuestaBajaBienesInversion
    Public IDSIIControlEnvio As Guid
    Public Result As BienesInversion.RespuestaLRBajaBienesInversionType
    Public NombreFicheroRespuesta As String
    Public RegsEnviados As Hashtable

    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As BienesInversion.RespuestaLRBajaBienesInversionType, ByVal RegsEnviados As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.RegsEnviados = RegsEnviados
    End Sub
End Class
