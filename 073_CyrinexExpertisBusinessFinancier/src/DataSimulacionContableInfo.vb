''' <summary>
''' Serializable settings of an accounting simulation, identified by GuidSimulacion, which
''' DataPrcContabilizacion copies into IDProcess together with exercise, date, description and
''' document number. The second constructor sets only the accounting type and leaves every other
''' field at its default.
''' </summary>
<Serializable()> Public Class DataSimulacionContableInfo
    Public GuidSimulacion As Guid
    Public Caption As String
    Public IDEjercicio As String
    Public TipoContabilizacion As BusinessEnum.enumTipoContabilizacion
    Public IDBancoPropio As String
    Public FechaApunte As Date
    Public DescApunte As String
    Public AgruparPorBanco As Boolean
    Public NDocumento As String
    Public FechaValor As Date
    Public NuevaSituacion AS INteger
    Public EstadoContablizado AS Integer ' COmo se va a ir la situacion al cabo del proceso

    Sub New()

    End Sub

    Sub New(ByVal TipoContabilizacion As BusinessEnum.enumTipoContabilizacion)
        Me.TipoContabilizacion = TipoContabilizacion
    End Sub



End Class
