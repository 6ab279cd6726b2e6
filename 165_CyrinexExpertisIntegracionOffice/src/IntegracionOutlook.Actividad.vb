Option Compare Text

Partial Public Class IntegracionOutlook

    Partial Private Class dataUpdateAppointment

        ''' <summary>
        ''' An activity's row pushed back to its appointment (SincronizarActividad): it starts on
        ''' the activity's date at its time (Hora) and lasts Duracion hours.
        ''' </summary>
        Public Sub New(ByVal oApp As Microsoft.Office.Interop.Outlook.AppointmentItem, ByVal Fecha As Date, ByVal Hora As Date, ByVal Duracion As Double, ByVal Body As String)
            Me.New(oApp, Fecha.Date.Add(Hora.TimeOfDay), Fecha.Date.Add(Hora.TimeOfDay).AddHours(Duracion), Body)
        End Sub

    End Class

End Class
