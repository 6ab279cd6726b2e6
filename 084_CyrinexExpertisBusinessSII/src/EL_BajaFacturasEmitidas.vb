' Serializable carriers for the baja of issued invoices in SII. They hold the invoice IDs to
' process, the prepared baja request with a map back to the invoices, the reply tied to its send,
' and the SII registers with their invoice map.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General

<Serializable()> Public Class DataBajaFactura
    ''' <summary>
    ''' dtFacturas is left Nothing by the constructor.
    ''' </summary>
    Public IDFacturas As Integer()
    Public dtFacturas As DataTable
    Public Sub New(ByVal IDFacturas As Integer())
        Me.IDFacturas = IDFacturas
    End Sub
End Class

<Serializable()> Public Class DataBajaFacturasEmitidasResult
    Public FrasBajas As BajaLRFacturasEmitidas
    ''' <summary>
    ''' The New Hashtable initializer is replaced by the constructor argument, so FrasExpertis holds
    ''' whatever the caller passes, Nothing included; UrlServicio and Log start unset.
    ''' </summary>
    Public FrasExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As LogProcess

    Public Sub New(ByVal FrasBajas As BajaLRFacturasEmitidas, ByVal FrasExpertis As Hashtable)
        Me.FrasBajas = FrasBajas
        Me.FrasExpertis = FrasExpertis
    End Sub
End Class

<Serializable()> Public Class DataTratarRespuestaBajaFEmitidas
    Public IDSIIControlEnvio As Guid
    Public Result As RespuestaLRBajaFEmitidasType
    Public NombreFicheroRespuesta As String
    ''' <summary>
    ''' Besides the reply and its file name, this carries the map of registers sent, keyed as the
    ''' caller built it.
    ''' </summary>
    Public FrasEnviadas As Hashtable

    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaLRBajaFEmitidasType, ByVal FrasEnviadas As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.FrasEnviadas = FrasEnviadas
    End Sub
End Class

<Serializable()> Public Class DataGetRegistrosBajaFacturasEmitidasResult
    Public FrasSII As LRBajaExpedidasType()
    Public FrasExpertis As Hashtable

    Public Sub New(ByVal FrasSII As LRBajaExpedidasType(), ByVal FrasExpertis As Hashtable)
        Me.FrasSII = FrasSII
        Me.FrasExpertis = FrasExpertis
    End Sub
End Class
