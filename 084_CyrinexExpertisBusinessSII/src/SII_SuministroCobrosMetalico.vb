' Serializable containers that carry cash-payment submissions. One holds the outgoing request
' together with the matching records keyed in a Hashtable, one holds the built record array with
' that table, and one holds a service response together with its control-send ID and response file
' name.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

<Serializable()> _
Public Class DataSuministroCobrosMetalicoResult
    Public OpTrascenTributaria As SuministroLRCobrosMetalico
    ''' <summary>
    ''' The initializer is overwritten by the constructor, so passing Nothing leaves the field
    ''' Nothing.
    ''' </summary>
    Public OpTrascenTributariaExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As LogProcess
    Public Sub New(ByVal OpTrascenTributaria As SuministroLRCobrosMetalico, ByVal OpTrascenTributariaExpertis As Hashtable)
        Me.OpTrascenTributaria = OpTrascenTributaria
        Me.OpTrascenTributariaExpertis = OpTrascenTributariaExpertis
    End Sub

End Class


<Serializable()> _
Public Class DataGetRegistrosCobrosMetalicoResult
    Public OpTrascenTributariaSII() As LRCobrosMetalicoType
    Public OpTrascenTributariaExpertis As Hashtable
    Public Sub New(ByVal OpTrascenTributariaSII() As LRCobrosMetalicoType, ByVal OpTrascenTributariaExpertis As Hashtable)
        Me.OpTrascenTributariaSII = OpTrascenTributariaSII
        Me.OpTrascenTributariaExpertis = OpTrascenTributariaExpertis
    End Sub
End Class

''' <summary>
''' Groups a received response with the send's Guid, the response file name and the submitted
''' records table, so the three can be handled together.
''' </summary>
<Serializable()> _
Public Class DataTratarRespuestaSuministroCobrosMetalico
    Public IDSIIControlEnvio As Guid
    Public Result As RespuestaLRIMetalicoType
    Public NombreFicheroRespuesta As String
    Public OpCobrosMetalico As Hashtable
    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaLRIMetalicoType, ByVal OpCobrosMetalico As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.OpCobrosMetalico = OpCobrosMetalico
    End Sub

End Class
