' Bundles what TratarRespuestaSuministroOpSeguros needs to record a submission response: the
' control-record ID, the response file name, the parsed response and a table that links each
' counterpart key back to its source record.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria
Imports Cyrinex.Expertis.Business.SII.CobrosMetalico
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL

<Serializable()> _
Public Class DataTratarRespuestaSuministroOpSeguros

  Public IDSIIControlEnvio As Guid
  Public Result As OpTrascendenciaTributaria.RespuestaLROperacionesSegurosType
  Public NombreFicheroRespuesta As String
  ''' <summary>
  ''' Read by counterpart key, with each value used as a DataInfoOpTrascendenciaTributaria holding
  ''' the record ID, year and period.
  ''' </summary>
  Public OpSeguros As Hashtable

  Public Sub New(ByVal IDSIIControlEnvio As Guid, ByVal NombreFicheroRespuesta As String, ByVal Result As OpTrascendenciaTributaria.RespuestaLROperacionesSegurosType, ByVal OpSeguros As Hashtable)
    Me.IDSIIControlEnvio = IDSIIControlEnvio
    Me.NombreFicheroRespuesta = NombreFicheroRespuesta
    Me.Result = Result
    Me.OpSeguros = OpSeguros
  End Sub

End Class
