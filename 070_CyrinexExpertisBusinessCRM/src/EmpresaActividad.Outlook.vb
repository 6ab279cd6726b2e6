Partial Public Class EmpresaActividad

    Private Const olAppointmentItem As Integer = 1
    Private Const olNumber As Integer = 3

    ''' <summary>
    ''' With the automatic synchronisation of CRM activities with Outlook on (parameter CRMOUTLOOK,
    ''' Parametro.AltaCitaActividadCRMOutlook), a new activity becomes an appointment in the user's
    ''' Outlook calendar, as the manual synchronisation makes it: subject "type - company", start
    ''' at the activity's date and time, lasting Duracion hours, its text as body, a reminder when
    ''' the activity has an alarm, and the activity's ID in the appointment's IDAppointment
    ''' property, which the synchronisation reads back. With the parameter off the activity is
    ''' left to the manual synchronisation.
    ''' </summary>
    <Task()> Public Shared Sub InsertTaskOutlook(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added Then Exit Sub
        If Not New Parametro().AltaCitaActividadCRMOutlook() Then Exit Sub

        Dim asunto As String = String.Empty
        If Length(data("IDTipoActividad")) > 0 Then
            Dim dtTipo As DataTable = New TipoActividad().SelOnPrimaryKey(data("IDTipoActividad"))
            If dtTipo.Rows.Count > 0 Then asunto = dtTipo.Rows(0)("DescTipoActividad") & String.Empty
        End If
        Dim dtEmpresa As DataTable = New Empresa().SelOnPrimaryKey(data("IDEmpresa"))
        If dtEmpresa.Rows.Count > 0 Then asunto &= " - " & dtEmpresa.Rows(0)("DescEmpresa")

        Dim inicio As Date = CDate(Nz(data("Fecha"), Date.Today)).Date
        If Length(data("Hora")) > 0 AndAlso IsDate(data("Hora")) Then inicio = inicio.Add(CDate(data("Hora")).TimeOfDay)

        Dim outlook As Object = CreateObject("Outlook.Application")
        Dim cita As Object = outlook.CreateItem(olAppointmentItem)
        cita.Subject = asunto
        cita.Start = inicio
        cita.End = inicio.AddHours(CDbl(Nz(data("Duracion"), 0)))
        cita.Body = data("Texto") & String.Empty
        cita.ReminderSet = CBool(Nz(data("Alarma"), False))
        cita.UserProperties.Add("IDAppointment", olNumber).Value = data("IDActividad")
        cita.Save()
    End Sub

End Class
