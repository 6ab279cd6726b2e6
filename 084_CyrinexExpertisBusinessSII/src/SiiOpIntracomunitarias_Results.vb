' Serializable data carriers passed between the intra-community operation tasks. The first holds
' the submission message with its companion hashtable, service URL and log. The second holds the
' SII records built from the registers, and the third holds a submission response with its control
' ID and response file name. All members are public fields, set through the constructors or
' assigned directly.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Imports Cyrinex.Expertis.Business.General

<Serializable()> _
Public Class DataSuministroOpIntracomunitariasResult

  Public OpIntra As SuministroLRDetOperacionIntracomunitaria
  ''' <summary>
  ''' The constructor replaces this New Hashtable initializer with its argument, so passing Nothing
  ''' leaves the field Nothing.
  ''' </summary>
  Public OpIntraExpertis As Hashtable = New Hashtable
  ''' <summary>
  ''' UrlServicio and Log are not set by the constructor and stay Nothing until the caller assigns
  ''' them.
  ''' </summary>
  Public UrlServicio As String

  Public Log As LogProcess

  Public Sub New(ByVal OpIntra As SuministroLRDetOperacionIntracomunitaria, _
                 ByVal OpIntraExpertis As Hashtable)
    Me.OpIntra = OpIntra
    Me.OpIntraExpertis = OpIntraExpertis
  End Sub

End Class

<Serializable()> _
Public Class DataGetRegistrosOpIntracomunitariasResult

  Public OpIntraSII() As OpIntracomunitarias.LROperacionIntracomunitariaType
  Public OpIntraExpertis As Hashtable

  Public Sub New(ByVal OpIntraSII() As OpIntracomunitarias.LROperacionIntracomunitariaType, _
                 ByVal OpIntraExpertis As Hashtable)
    Me.OpIntraSII = OpIntraSII
    Me.OpIntraExpertis = OpIntraExpertis
  End Sub
End Class

<Serializable()> _
Public Class DataTratarRespuestaSuministroOpIntracomunitarias

  Public IDSIIControlEnvio As Guid
  Public Result As RespuestaLROComunitariasType
  Public NombreFicheroRespuesta As String
  Public OpIntracomunitarias As Hashtable

  Public Sub New(ByVal IDSIIControlEnvio As Guid, _
                 ByVal NombreFicheroRespuesta As String, _
                 ByVal Result As RespuestaLROComunitariasType, _
                 ByVal OpIntracomunitarias As Hashtable)

    Me.IDSIIControlEnvio = IDSIIControlEnvio
    Me.NombreFicheroRespuesta = NombreFicheroRespuesta
    Me.Result = Result

    Me.OpIntracomunitarias = OpIntracomunitarias
  End Sub
End Class
