' Serializable carriers for sending investment-goods records and handling the reply. The
' submission result pairs the outgoing message with a Hashtable of related records. The reply
' carrier holds the control GUID, the response file name, the parsed response and the goods that
' were sent. The records result pairs the schema array with its Hashtable.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.SII.BienesInversion
Imports Cyrinex.Expertis.Business.SII.SIIAuxTypes
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
<Serializable()> _
Public Class DataSuministroBienesInversionResult
    Public BienesInv As SuministroLRBienesInversion
    ''' <summary>
    ''' The initial empty Hashtable is replaced by the constructor argument, so this field holds
    ''' whatever the caller passes, Nothing included.
    ''' </summary>
    Public BienesInvExpertis As New Hashtable
    Public UrlServicio As String
    Public Log As LogProcess
    Public Sub New(ByVal BienesInv As SuministroLRBienesInversion, ByVal BienesInvExpertis As Hashtable)
        Me.BienesInv = BienesInv
        Me.BienesInvExpertis = BienesInvExpertis
    End Sub
End Class
<Serializable()> _
Public Class DataTratarRespuestaSuministroBienesInversion
    Public IDSIIControlEnvio As Guid
    Public Result As RespuestaLRBienesInversionType
    Public NombreFicheroRespuesta As String
    Public BienesRecibidos As Hashtable
    ''' <summary>
    ''' Parameter order differs from field order: the file name comes before the response, so
    ''' positional calls must follow the signature.
    ''' </summary>
    Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As RespuestaLRBienesInversionType, ByVal BienesRecibidos As Hashtable)
        Me.IDSIIControlEnvio = IDSIIControlEnvio
        Me.NombreFicheroRespuesta = NombreFicheroRespuesta
        Me.Result = Result
        Me.BienesRecibidos = BienesRecibidos
    End Sub
End Class
<Serializable()> _
Public Class DataGetRegistrosBienesInversionResult
    Public BienInverSII As LRBienesInversionType()
    Public BienInverExpertis As Hashtable
    Public Sub New(ByVal BienInverSII As LRBienesInversionType(), ByVal BienInverExpertis As Hashtable)
        Me.BienInverSII = BienInverSII
        Me.BienInverExpertis = BienInverExpertis
    End Sub
End Class
