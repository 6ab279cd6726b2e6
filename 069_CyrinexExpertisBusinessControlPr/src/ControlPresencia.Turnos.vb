Partial Public Class ControlPresencia

    ''' <summary>
    ''' The start and end, as date and time, of a shift worked on a given day: the shift's start
    ''' time on that date, and its end that many hours later as the shift's lines give them, so a
    ''' shift that crosses midnight ends on the next day (22:00 to 06:00 worked on the 3rd gives the
    ''' 3rd 22:00 to the 4th 06:00). The shift is taken from the shift cache (DataTurnosInfo) and
    ''' read into it when missing. A shift with no lines gives both bounds empty (Nothing).
    ''' </summary>
    <Task()> Public Shared Function GetTurnoFechas(ByVal data As DataGetTurnoPeriodo, ByVal services As ServiceProvider) As DataGetTurnoFechas
        Dim turnoFechas As New DataGetTurnoFechas

        If Length(data.idTipoTurno) > 0 Then
            Dim info As DataTurnoInfo = Nothing
            Dim turnosInfo As DataTurnosInfo = services.GetService(Of DataTurnosInfo)()

            If Not turnosInfo.turnoInfo.TryGetValue(data.idTipoTurno, info) Then
                Dim fTurno As New Filter
                fTurno.Add(New StringFilterItem("IDTipoTurno", data.idTipoTurno))
                ProcessServer.ExecuteTask(Of Filter)(AddressOf LoadTurnosInfo, fTurno, services)
                turnosInfo.turnoInfo.TryGetValue(data.idTipoTurno, info)
            End If

            If Not info Is Nothing Then
                turnoFechas.fechaInicio = data.fecha.Date.Add(info.FechaInicio.TimeOfDay)
                turnoFechas.fechaFin = turnoFechas.fechaInicio.Add(info.FechaFin - info.FechaInicio)
            End If
        End If

        Return turnoFechas
    End Function

End Class
