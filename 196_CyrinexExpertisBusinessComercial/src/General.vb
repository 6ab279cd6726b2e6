' Copies accepted commercial-offer detail lines into the customer's master data and then saves
' both the master table and the offer table. Each task loads the customer's existing rows, walks
' the offer rows whose ActualizarCliente flag is set and whose EstadoCliente is still
' SinActualizar, and finds a match through a DefaultView sorted on the lookup keys. It updates the
' match or adds a new row, then marks the offer line as updated. Option Compare Text makes the
' string comparisons here, such as the customer check in ActualizarDatosOferta, ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class PropiedadesTipoOferta
    ''' <summary>
    ''' Flags kept per offer type; nothing in this file reads them.
    ''' </summary>
    Public PermiteLanzarCompra, PermiteLanzarVenta, PermiteActualizarCliente As Boolean
End Class

<Serializable()> _
Public Class PropiedadesEstadoOferta
    ''' <summary>
    ''' Flags kept per offer state; nothing in this file reads them.
    ''' </summary>
    Public Sistema, LanzarAccion, ModificarOferta As Boolean
End Class

Public Class General

    ''' <summary>
    ''' Upserts the customer's discount per type and family from offer lines that carry an IDTipo.
    ''' It copies Dto1 to Dto3 and links the customer row back to the offer line through
    ''' IDLineaOfertaDetalle. It does nothing when IDCliente is empty.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarClienteDescuentoFamilia(ByVal data As DataOferta, ByVal services As ServiceProvider)
        If Len(data.IDCliente) > 0 Then
            Dim cdf As New Negocio.ClienteDescuentoFamilia
            Dim dtCDF As DataTable = cdf.Filter(New StringFilterItem("IDCliente", data.IDCliente))
            If Not dtCDF Is Nothing Then
                Dim dv As New DataView(data.dt)
                dv.RowFilter = New IsNullFilterItem("IDTipo", False).Compose(New AdoFilterComposer)
                If dv.Count > 0 Then
                    ' The sort order must match the two-value key arrays passed to Find below,
                    ' type first and then family.
                    dtCDF.DefaultView.Sort = "IDTipo,IDFamilia"
                    For Each drv As DataRowView In dv
                        Dim drF As DataRow = drv.Row
                        If drF("ActualizarCliente") And drF("EstadoCliente") = enumocdEstadoCliente.SinActualizar Then
                            Dim fila As Integer
                            If Length(drF("IDFamilia")) > 0 Then
                                fila = dtCDF.DefaultView.Find(New Object() {drF("IDTipo"), drF("IDFamilia")})
                            Else
                                ' A line with no family matches only a customer row whose
                                ' IDFamilia is also null, that is, a discount for the whole type.
                                fila = dtCDF.DefaultView.Find(New Object() {drF("IDTipo"), DBNull.Value})
                            End If
                            Dim dr As DataRow
                            If fila < 0 Then
                                dr = dtCDF.NewRow
                                ' A new row needs its own IDClienteFamilia, taken from the
                                ' autonumeric generator.
                                dr("IDClienteFamilia") = AdminData.GetAutoNumeric()
                                dr("IDCliente") = data.IDCliente
                                dr("IDTipo") = drF("IDTipo")
                                dr("IDFamilia") = drF("IDFamilia")
                                dtCDF.Rows.Add(dr)
                            Else
                                dr = dtCDF.DefaultView(fila).Row
                            End If
                            dr("Dto1") = drF("Dto1")
                            dr("Dto2") = drF("Dto2")
                            dr("Dto3") = drF("Dto3")
                            dr("IDLineaOfertaDetalle") = drF("IDLineaOfertaDetalle")
                            drF("EstadoCliente") = enumocdEstadoCliente.ActualizadoCorrectamente
                            ' The purchase and sale states are also marked done whenever the line
                            ' has a type or a tariff, so these lines are not processed again by
                            ' those steps.
                            If Length(drF("IDTipo")) > 0 Or Length(drF("IDTarifa")) > 0 Then
                                drF("EstadoCompra") = enumocdEstadoCompraVenta.ActualizadoCorrectamente
                                drF("EstadoVenta") = enumocdEstadoCompraVenta.ActualizadoCorrectamente
                            End If
                        End If
                    Next
                End If
                ' Both tables are saved even when no line qualified, so state changes on the offer
                ' lines are persisted together with the customer rows.
                BusinessHelper.UpdateTable(dtCDF)
                BusinessHelper.UpdateTable(data.dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Upserts the customer's tariff assignments from offer lines that carry an IDTarifa. The
    ''' offer's OrdenTarifa becomes the customer-tariff Orden.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarClienteTarifa(ByVal data As DataOferta, ByVal services As ServiceProvider)
        If Len(data.IDCliente) > 0 Then
            Dim ct As New Negocio.ClienteTarifa
            Dim dtCT As DataTable = ct.Filter(New StringFilterItem("IDCliente", data.IDCliente))
            If Not dtCT Is Nothing Then
                Dim dv As New DataView(data.dt)
                dv.RowFilter = New IsNullFilterItem("IDTarifa", False).Compose(New AdoFilterComposer)
                If dv.Count > 0 Then
                    ' dtCT already holds only this customer, but the sort still includes IDCliente
                    ' so that the two-value Find key below lines up.
                    dtCT.DefaultView.Sort = "IDCliente,IDTarifa"
                    For Each drv As DataRowView In dv
                        Dim drF As DataRow = drv.Row
                        If drF("ActualizarCliente") And drF("EstadoCliente") = enumocdEstadoCliente.SinActualizar Then
                            Dim fila As Integer = dtCT.DefaultView.Find(New Object() {data.IDCliente, drF("IDTarifa")})
                            Dim dr As DataRow
                            If fila < 0 Then
                                dr = dtCT.NewRow
                                dr("IDCliente") = data.IDCliente
                                dr("IDTarifa") = drF("IDTarifa")
                                dtCT.Rows.Add(dr)
                            Else
                                dr = dtCT.DefaultView(fila).Row
                            End If
                            dr("Orden") = drF("OrdenTarifa")
                            dr("IDLineaOfertaDetalle") = drF("IDLineaOfertaDetalle")
                            drF("EstadoCliente") = enumocdEstadoCliente.ActualizadoCorrectamente
                            If Length(drF("IDTipo")) > 0 Or Length(drF("IDTarifa")) > 0 Then
                                drF("EstadoCompra") = enumocdEstadoCompraVenta.ActualizadoCorrectamente
                                drF("EstadoVenta") = enumocdEstadoCompraVenta.ActualizadoCorrectamente
                            End If
                        End If
                    Next
                End If
                BusinessHelper.UpdateTable(dtCT)
                BusinessHelper.UpdateTable(data.dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Upserts per-article customer prices and rebuilds their quantity breaks from the offer's
    ''' price-break lines. PVP adds the customer's VAT, so with Porc 21 and Precio 100, iva is 0.21
    ''' and PVP is 121. Breaks for affected articles are deleted first and then recreated, which
    ''' leaves no stale QDesde rows.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarArticuloCliente(ByVal data As DataOferta, ByVal services As ServiceProvider)
        If Len(data.IDCliente) > 0 Then
            Dim art As New Negocio.ArticuloCliente
            Dim dtArt As DataTable = art.Filter(New StringFilterItem("IDCliente", data.IDCliente))
            If Not dtArt Is Nothing Then

                Dim ala As New Negocio.ArticuloClienteLinea
                Dim dtAla As DataTable = ala.Filter(New StringFilterItem("IDCliente", data.IDCliente))
                Dim dv As New DataView(data.dt)

                Dim qol As New OfertaComercialDetallePrecio

                ' Removes the customer's current quantity breaks for every article on the
                ' offer whose line is flagged for update and still pending. The breaks are then rebuilt
                ' below from the offer's price lines.
                For Each drA As DataRow In dtAla.Rows
                    ' FindRows needs the view sorted on IDArticulo; the row filter is applied only
                    ' afterwards.
                    dv.Sort = "IDArticulo"
                    If dv.FindRows(drA("IDArticulo")).Any(Function(v) v.Row("ActualizarCliente") AndAlso v.Row("EstadoCliente") = enumocdEstadoCliente.SinActualizar) Then drA.Delete()
                Next

                ' The row filter narrows the view only after the deletion pass, which needed the
                ' unfiltered rows looked up by article.
                dv.RowFilter = New IsNullFilterItem("IDArticulo", False).Compose(New AdoFilterComposer)
                If dv.Count > 0 Then
                    dtArt.DefaultView.Sort = "IDArticulo"
                    For Each drv As DataRowView In dv
                        Dim drF As DataRow = drv.Row
                        If drF("ActualizarCliente") And drF("EstadoCliente") = enumocdEstadoCliente.SinActualizar Then
                            ' The view of dtArt is sorted on IDArticulo alone, so one article
                            ' matches at most one customer-article row found this way.
                            Dim fila As Integer = dtArt.DefaultView.Find(drF("IDArticulo"))
                            Dim dr As DataRow
                            If fila < 0 Then
                                dr = dtArt.NewRow
                                dr("IDCliente") = data.IDCliente
                                dr("IDArticulo") = drF("IDArticulo")
                                ' The valuation unit defaults to 1 and is replaced only when the
                                ' offer gives a numeric value.
                                dr("UdValoracion") = 1
                                If IsNumeric(drF("UdValoracion")) Then dr("UdValoracion") = drF("UdValoracion")
                                dtArt.Rows.Add(dr)
                            Else
                                dr = dtArt.DefaultView(fila).Row
                            End If
                            dr("Precio") = drF("Precio")
                            Dim iva As Double = 0
                            Dim params As New DataCliArtEmp(data.IDCliente, drF("IDArticulo"), Nothing)
                            ' fIVACliente returns a percentage; a zero result leaves iva at 0, so
                            ' PVP equals Precio.
                            Dim Porc As Double = ProcessServer.ExecuteTask(New Task(Of DataCliArtEmp, Double)(AddressOf Datos.fIVACliente), params, services)
                            If Porc <> 0 Then iva = Porc / 100
                            dr("IDUDVenta") = drF("IDUDVenta")
                            dr("PVP") = drF("Precio") * (1 + iva)
                            dr("Dto1") = drF("Dto1")
                            dr("Dto2") = drF("Dto2")
                            dr("Dto3") = drF("Dto3")
                            dr("RefCliente") = drF("RefCliente")
                            dr("DescRefCliente") = drF("DescRefCliente")
                            dr("Revision") = drF("Revision")
                            dr("IDLineaOfertaDetalle") = drF("IDLineaOfertaDetalle")
                            ' Every price-break row of this offer line becomes a new
                            ' ArticuloClienteLinea row. It applies the same VAT factor as the
                            ' article row, so with iva 0.21 a break Precio of 50 gives a PVP of
                            ' 60.5.
                            Dim dtQol As DataTable = qol.Filter(New NumberFilterItem("IDLineaOfertaDetalle", drF("IDLineaOfertaDetalle")))
                            If Not dtQol Is Nothing AndAlso dtQol.Rows.Count > 0 Then
                                For Each drQ As DataRow In dtQol.Rows
                                    Dim dr2 As DataRow
                                    dr2 = dtAla.NewRow
                                    dr2("IDCliente") = data.IDCliente
                                    dr2("IDArticulo") = drF("IDArticulo")
                                    dr2("QDesde") = drQ("QDesde")
                                    dr2("Precio") = drQ("Precio")
                                    dr2("PVP") = drQ("Precio") * (1 + iva)
                                    dr2("Dto1") = drQ("Dto1")
                                    dr2("Dto2") = drQ("Dto2")
                                    dr2("Dto3") = drQ("Dto3")
                                    dtAla.Rows.Add(dr2)
                                Next
                            End If
                            ' The line is marked updated only after the article row and its breaks
                            ' are prepared, though nothing is saved until the updates at the end.
                            drF("EstadoCliente") = enumocdEstadoCliente.ActualizadoCorrectamente
                            If Length(drF("IDTipo")) > 0 Or Length(drF("IDTarifa")) > 0 Then
                                drF("EstadoCompra") = enumocdEstadoCompraVenta.ActualizadoCorrectamente
                                drF("EstadoVenta") = enumocdEstadoCompraVenta.ActualizadoCorrectamente
                            End If
                        End If
                    Next
                End If
                BusinessHelper.UpdateTable(dtArt)
                ' The article table is saved before its break lines, then the offer table with its
                ' new states.
                If Not dtAla Is Nothing Then BusinessHelper.UpdateTable(dtAla)
                BusinessHelper.UpdateTable(data.dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works only on the offer header, the first row of data.dt, which must exist. When the header
    ''' has a company and its stored customer differs from data.IDCliente, the new customer is
    ''' written in. The delivery address is then switched to that customer's default shipping
    ''' address.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarDatosOferta(ByVal data As DataOferta, ByVal services As ServiceProvider)
        If Length(data.dt.Rows(0)("IDEmpresa")) > 0 Then

            ' The comparison ignores case under Option Compare Text, so IDs differing only in
            ' letter case do not count as a change.
            If Length(data.dt.Rows(0)("IDCliente")) > 0 AndAlso data.dt.Rows(0)("IDCliente") <> data.IDCliente Then
                data.dt.Rows(0)("IDCliente") = data.IDCliente
                Dim fil As New Filter
                fil.Add(New StringFilterItem("IDCliente", data.IDCliente))
                ' The address must be both a shipping address and the default one for shipping. If
                ' several match, the first row returned is used. If none match, the previous
                ' IDDireccionCliente is left in place.
                fil.Add(New BooleanFilterItem("Envio", True))
                fil.Add(New BooleanFilterItem("PredeterminadaEnvio", True))
                Dim ofd As New Negocio.ClienteDireccion
                Dim dtOf As DataTable = ofd.Filter(fil)
                If Not dtOf Is Nothing AndAlso dtOf.Rows.Count > 0 Then
                    data.dt.Rows(0)("IDDireccionCliente") = dtOf.Rows(0)("IDDireccion")
                End If
            End If

        End If

        ' The offer table is saved whether or not the header changed.
        BusinessHelper.UpdateTable(data.dt)

    End Sub

End Class
