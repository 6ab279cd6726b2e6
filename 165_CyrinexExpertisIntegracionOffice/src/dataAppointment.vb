' Holds one appointment's values as public fields, filled either field by field after choosing an
' Origen or all at once from a task.
Option Compare Text

Public Class dataAppointment

    Public IDAppointment As String
    Public Asunto As String
    Public Body As String
    Public FechaInicio As DateTime
    Public FechaFin As DateTime
    Public Hora As DateTime
    Public Duracion As Double
    Public Origen As dataSincronizacion.enumOrigen
    Public Prioridad As Global.Cyrinex.Expertis.Business.BusinessEnum.enumotaPrioridad

    ''' <summary>
    ''' Only Origen is set here; every other field keeps its default until the caller assigns it.
    ''' </summary>
    Public Sub New(ByVal Origen As dataSincronizacion.enumOrigen)
        MyBase.New()
        Me.Origen = Origen
    End Sub
    ''' <summary>
    ''' Hora and Duracion are not set by this constructor, and Prioridad becomes otaBaja when
    ''' Importancia is omitted.
    ''' </summary>
    Public Sub New(ByVal IDTarea As Integer, ByVal Asunto As String, ByVal FechaInicio As Date, ByVal FechaFin As Date, ByVal Body As String, Optional ByVal Importancia As Global.Cyrinex.Expertis.Business.BusinessEnum.enumotaPrioridad = Global.Cyrinex.Expertis.Business.BusinessEnum.enumotaPrioridad.otaBaja)
        MyBase.New()
        ' The integer is stored as text, so 42 becomes "42".
        IDAppointment = CStr(IDTarea)
        Me.Asunto = Asunto
        Me.FechaInicio = FechaInicio
        Me.FechaFin = FechaFin
        Me.Body = Body
        Me.Origen = dataSincronizacion.enumOrigen.TareasObra
        Prioridad = Importancia
    End Sub
End Class
