Partial Public Class SolicitudTransferenciaLinea

    ''' <summary>
    ''' Whether a transfer request can no longer be changed: some line of it has gone beyond new
    ''' (collected, received or closed). Taken-off lines do not count.
    ''' </summary>
    <Task()> Public Shared Function BloquearLineas(ByVal IDSolicitud As Long, ByVal services As ServiceProvider) As Boolean
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDSolicitud", IDSolicitud))
        f.Add(New NumberFilterItem("EstadoLinea", FilterOperator.NotEqual, enumSTLEstadoLinea.Nueva))
        f.Add(New NumberFilterItem("EstadoLinea", FilterOperator.NotEqual, enumSTLEstadoLinea.Eliminada))
        Return New SolicitudTransferenciaLinea().Filter(f).Rows.Count > 0
    End Function

End Class
