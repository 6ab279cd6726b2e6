Partial Public Class EmpresaActividad

    ''' <summary>
    ''' The mass generation and change of activities as the advanced companies query asks for them
    ''' (with an infoDatosActividad that also carries the segmentation the activities were chosen
    ''' by and the number of recipients): the activities are made or changed as with
    ''' EmpresaActividad.infoDatosActividad, and the campaign's activity records its launch.
    ''' </summary>
    <Task()> Public Shared Sub ADDActividades(ByVal datos As Cyrinex.Expertis.Business.CRM.infoDatosActividad, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of EmpresaActividad.infoDatosActividad)(AddressOf ADDActividades, DatosActividad(datos), services)
        ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.CRM.infoDatosActividad)(AddressOf RegistrarLanzamientoCampaña, datos, services)
    End Sub

    <Task()> Public Shared Sub ADDActividadesPorPersona(ByVal datos As Cyrinex.Expertis.Business.CRM.infoDatosActividad, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of EmpresaActividad.infoDatosActividad)(AddressOf ADDActividadesPorPersona, DatosActividad(datos), services)
        ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.CRM.infoDatosActividad)(AddressOf RegistrarLanzamientoCampaña, datos, services)
    End Sub

    <Task()> Public Shared Sub UpdateActividades(ByVal datos As Cyrinex.Expertis.Business.CRM.infoDatosActividad, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of EmpresaActividad.infoDatosActividad)(AddressOf UpdateActividades, DatosActividad(datos), services)
    End Sub

    Private Shared Function DatosActividad(ByVal datos As Cyrinex.Expertis.Business.CRM.infoDatosActividad) As EmpresaActividad.infoDatosActividad
        Dim info As New EmpresaActividad.infoDatosActividad
        info.IDActividad = datos.IDActividad
        info.IDEmpresa = datos.IDEmpresa
        info.IDPersona = datos.IDPersona
        info.IDCampaña = datos.IDCampaña
        info.IDProducto = datos.IDProducto
        info.IDTipoActividad = datos.IDTipoActividad
        info.IDSituacionActividad = datos.IDSituacionActividad
        info.IDOperario = datos.IDOperario
        info.Fecha = datos.Fecha
        info.Hora = IIf(Length(datos.Hora) > 0, Format(datos.Hora, "HH:mm"), DBNull.Value)
        info.Texto = datos.Texto
        Return info
    End Function

    ''' <summary>
    ''' For activities generated within a campaign: its activity of the same type, situation,
    ''' product and operator (CampanaActividad.ADDActividad makes it when missing) records the
    ''' launch: the day it was launched, the activities' date, time and text, the segmentation
    ''' they were chosen by and the number of recipients.
    ''' </summary>
    <Task()> Public Shared Sub RegistrarLanzamientoCampaña(ByVal datos As Cyrinex.Expertis.Business.CRM.infoDatosActividad, ByVal services As ServiceProvider)
        If Length(datos.IDCampaña) = 0 Then Exit Sub
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCampaña", datos.IDCampaña))
        Dim campos() As String = {"IDTipoActividad", "IDSituacionActividad", "IDProducto", "IDOperario"}
        Dim valores() As String = {datos.IDTipoActividad, datos.IDSituacionActividad, datos.IDProducto, datos.IDOperario}
        For i As Integer = 0 To campos.Length - 1
            If Length(valores(i)) > 0 Then
                f.Add(New StringFilterItem(campos(i), valores(i)))
            Else
                f.Add(New IsNullFilterItem(campos(i), True))
            End If
        Next
        Dim oCA As New CampanaActividad
        Dim dt As DataTable = oCA.Filter(f)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim dr As DataRow = dt.Rows(0)
        dr("FechaLanzamiento") = Date.Today
        dr("Fecha") = IIf(Length(datos.Fecha) > 0, datos.Fecha, DBNull.Value)
        dr("Hora") = IIf(Length(datos.Hora) > 0, Format(datos.Hora, "HH:mm"), DBNull.Value)
        dr("Texto") = IIf(Length(datos.Texto) > 0, datos.Texto, DBNull.Value)
        dr("Segmentacion") = IIf(Length(datos.Segmentacion) > 0, datos.Segmentacion, DBNull.Value)
        dr("Destinatarios") = datos.Destinatarios
        oCA.Update(dt)
    End Sub

End Class
