Option Compare Text

Partial Public Class dataAppointment

    ''' <summary>
    ''' An activity's appointment (SincronizarNuevaActividad): Origen is Actividad, the activity's
    ''' ID is stored as text, the appointment starts on the activity's date at its time (Hora) and
    ''' lasts Duracion hours (FechaFin is its end).
    ''' </summary>
    Public Sub New(ByVal IDActividad As Integer, ByVal Asunto As String, ByVal Fecha As Date, ByVal Hora As Date, ByVal Duracion As Double, ByVal Body As String)
        MyBase.New()
        IDAppointment = CStr(IDActividad)
        Me.Asunto = Asunto
        Me.FechaInicio = Fecha.Date.Add(Hora.TimeOfDay)
        Me.Hora = Hora
        Me.Duracion = Duracion
        Me.FechaFin = Me.FechaInicio.AddHours(Duracion)
        Me.Body = Body
        Me.Origen = dataSincronizacion.enumOrigen.Actividad
    End Sub

End Class
