Option Compare Text

Partial Public Class ProcesoOfertaCompra

#Region " Solicitudes "

    ''' <summary>
    ''' The offers asked for from request lines (PrcCrearOfertaSolicitud): one offer per request line
    ''' (GetGroupColumns), built from the stored line with the operator and management centre of its
    ''' request, for the quantity and purchase unit the caller marked on it (DataSolicitud.Cantidad,
    ''' IDUDCompra). Lines that no longer exist give no offer; no lines give no offers.
    ''' </summary>
    <Task()> Public Shared Function AgruparSolicitudes(ByVal data As DataPrcCreacionOfertaCompraSolicitud, ByVal services As ServiceProvider) As OferCabCompra()
        Dim Agrupador As New GroupUserSolicitudes
        If data.Solicitudes Is Nothing OrElse data.Solicitudes.Length = 0 Then Return Agrupador.Ofertas

        Dim htSolicitudes As New Hashtable
        Dim aIDLineas(data.Solicitudes.Length - 1) As Object
        For i As Integer = 0 To data.Solicitudes.Length - 1
            aIDLineas(i) = data.Solicitudes(i).IDLineaSolicitud
            htSolicitudes(data.Solicitudes(i).IDLineaSolicitud) = data.Solicitudes(i)
        Next
        Dim dtLineas As DataTable = New SolicitudCompraLinea().Filter(New InListFilterItem("IDLineaSolicitud", aIDLineas, FilterType.Numeric))
        If dtLineas Is Nothing OrElse dtLineas.Rows.Count = 0 Then Return Agrupador.Ofertas

        ' The offer takes the operator and the management centre of the request the line belongs to.
        If Not dtLineas.Columns.Contains("IDOperario") Then dtLineas.Columns.Add("IDOperario", GetType(String))
        If Not dtLineas.Columns.Contains("IDCentroGestion") Then dtLineas.Columns.Add("IDCentroGestion", GetType(String))
        Dim htCabeceras As New Hashtable
        Dim oCab As New SolicitudCompraCabecera
        For Each drLinea As DataRow In dtLineas.Rows
            Dim IDSolicitud As String = drLinea("IDSolicitud") & String.Empty
            If Not htCabeceras.ContainsKey(IDSolicitud) Then htCabeceras(IDSolicitud) = oCab.SelOnPrimaryKey(IDSolicitud)
            Dim dtCab As DataTable = htCabeceras(IDSolicitud)
            If Not dtCab Is Nothing AndAlso dtCab.Rows.Count > 0 Then
                drLinea("IDOperario") = dtCab.Rows(0)("IDOperario")
                drLinea("IDCentroGestion") = dtCab.Rows(0)("IDCentroGestion")
            End If
        Next

        Dim groupHelper(0) As GroupHelper
        groupHelper(0) = New GroupHelper(ProcessServer.ExecuteTask(Of DataTable, DataColumn())(AddressOf GetGroupColumns, dtLineas, services), Agrupador)
        For Each drLinea As DataRow In dtLineas.Select(Nothing, "IDLineaSolicitud")
            groupHelper(0).Group(drLinea)
        Next

        For Each Ofer As OferCabCompra In Agrupador.Ofertas
            Dim oSolicitud As DataSolicitud = htSolicitudes(Ofer.IDLineaSolicitud.Value)
            Ofer.Cantidad = oSolicitud.Cantidad
            If Length(oSolicitud.IDUDCompra) > 0 Then Ofer.IDUDCompra = oSolicitud.IDUDCompra
        Next
        Return Agrupador.Ofertas
    End Function

#End Region

End Class
