''' <summary>
''' Serializable process data: the parameterless constructor leaves every field at its default,
''' while the other copies Guid, exercise, date, description and document number from a simulation;
''' IDEjercicioTributario is set by neither.
''' </summary>
<Serializable()> Public Class DataPrcContabilizacion
    Public IDProcess As Guid

    Public IDEjercicio As String
    Public IDEjercicioTributario As String
    Public FechaApunte As Date
    Public DescApunte As String
    Public NDocumento As String

    Sub New()

    End Sub

    Sub New(ByVal data As DataSimulacionContableInfo)
        Me.IDProcess = data.GuidSimulacion
        Me.IDEjercicio = data.IDEjercicio
        Me.FechaApunte = data.FechaApunte
        Me.DescApunte = data.DescApunte
        Me.NDocumento = data.NDocumento
    End Sub




End Class
