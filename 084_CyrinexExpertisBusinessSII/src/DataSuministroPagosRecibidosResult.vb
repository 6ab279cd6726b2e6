' Serializable carriers that hand data between the SII received-payment tasks. The first pairs an
' outgoing supply message with a Hashtable of local records, the second pairs records fetched from
' SII with such a table, and the third bundles a response with its send-control ID and response
' file name. Constructors only assign the references they are given.
Option Compare Text
<Serializable()> _
Public Class DataSuministroPagosRecibidosResult
    Public VtosRecibidos As PagosRecibidos.SuministroLRPagosRecibidas
    ''' <summary>
    ''' The empty table here is replaced by whatever the constructor receives, so it can end up as
    ''' Nothing.
    ''' </summary>
    Public VtosExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As Cyrinex.Expertis.Business.General.LogProcess

    Public Sub New(ByVal VtosEmitidos As PagosRecibidos.SuministroLRPagosRecibidas, _
                        ByVal VtosExpertis As Hashtable)
        ' The parameter named VtosEmitidos fills the VtosRecibidos field.
        Me.VtosRecibidos = VtosEmitidos
        Me.VtosExpertis = VtosExpertis
    End Sub
End Class
<Serializable()> _
Public Class DataGetRegistrosPagosRecibidosResult
    Public VtosSII As PagosRecibidos.LRPagosEmitidasType()
    Public VtosExpertis As Hashtable

    Public Sub New(ByVal VtosSII As PagosRecibidos.LRPagosEmitidasType(), _
                   ByVal VtosExpertis As Hashtable)
        Me.VtosSII = VtosSII
        Me.VtosExpertis = VtosExpertis
    End Sub
End Class

<Serializable()> _
Public Class DataTratarRespuestaSuministroPagosRecibidos
    Public IDSIIControlEnvio As Guid
    Public Result As PagosRecibidos.RespuestaLRPagosRecibidasType
    Public NombreFicheroRespuesta As String
    Public VtosRecibidos As Hashtable

    Public Sub New(ByVal IDSIIControlEnvio As Guid, _
                   ByVal NombreFicheroRespuesta As String, _
                   ByVal Result As PagosRecibidos.RespuestaLRPagosRecibidasType, _
                   ByVal VtosRecibidos As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.VtosRecibidos = VtosRecibidos
    End Sub
End Class
