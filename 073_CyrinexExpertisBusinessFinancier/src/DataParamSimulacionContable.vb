''' <summary>
''' Serializable flags for analytic and multiple accounting used by a simulation.
''' </summary>
<Serializable()> Public Class DataParamSimulacionContable
    Public GestionAnalitica As Boolean
    Public AnaliticaCentroGestion As Boolean
    Public AnaliticaTipo As Integer
    Public ContabilidadMultiple As Boolean
End Class
