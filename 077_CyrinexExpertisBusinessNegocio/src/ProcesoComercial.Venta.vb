Partial Public Class DataCalculoTarifaComercial
    ''' <summary>The customer the article is sold to (empty: no customer).</summary>
    Public IDCliente As String

    Public Sub New(ByVal IDArticulo As String, ByVal IDCliente As String, ByVal Cantidad As Double, ByVal Fecha As Date)
        Me.IDArticulo = IDArticulo
        Me.IDCliente = IDCliente
        Me.Cantidad = Cantidad
        Me.Fecha = Fecha
    End Sub
End Class

''' <summary>
''' The sale price found for an article and a customer: price per UDValoracion units, in IDMoneda,
''' with the discounts Dto1 to Dto3, the tariff it came from (IDTarifa, empty for the customer's own
''' article price) and where it came from (SeguimientoTarifa).
''' </summary>
<Serializable()> Public Class DataTarifaComercial
    Public Precio As Double
    Public UDValoracion As Double = 1
    Public IDMoneda As String
    Public Dto1 As Double
    Public Dto2 As Double
    Public Dto3 As Double
    Public IDTarifa As String
    Public SeguimientoTarifa As String
End Class

Partial Public Class ProcesoComercial

    ''' <summary>The customer and the article whose sales VAT type is sought.</summary>
    <Serializable()> Public Class DataIvaArticuloCliente
        Public IDCliente As String
        Public IDArticulo As String
        ''' <summary>The delivery address the callers give (0: none); the VAT type does not depend on it here.</summary>
        Public IDDireccion As Integer

        Public Sub New()
        End Sub

        Public Sub New(ByVal IDCliente As String, ByVal IDArticulo As String, Optional ByVal IDDireccion As Integer = 0)
            Me.IDCliente = IDCliente
            Me.IDArticulo = IDArticulo
            Me.IDDireccion = IDDireccion
        End Sub
    End Class

    ''' <summary>
    ''' The sales VAT type of an article for a customer: the customer's own VAT type when it has one
    ''' (tbMaestroCliente.IDTipoIva: a customer exempt or under a special regime), else the article's
    ''' (tbMaestroArticulo.IDTipoIva); an empty string when neither has one.
    ''' </summary>
    <Task()> Public Shared Function GetIva(ByVal data As DataIvaArticuloCliente, ByVal services As ServiceProvider) As String
        If Length(data.IDCliente) > 0 Then
            Dim dtCli As DataTable = New Cliente().SelOnPrimaryKey(data.IDCliente)
            If dtCli.Rows.Count > 0 AndAlso dtCli.Columns.Contains("IDTipoIva") AndAlso Length(dtCli.Rows(0)("IDTipoIva")) > 0 Then
                Return CStr(dtCli.Rows(0)("IDTipoIva"))
            End If
        End If
        If Length(data.IDArticulo) > 0 Then
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(data.IDArticulo)
            If dtArt.Rows.Count > 0 AndAlso Length(dtArt.Rows(0)("IDTipoIva")) > 0 Then Return CStr(dtArt.Rows(0)("IDTipoIva"))
        End If
        Return String.Empty
    End Function

    ''' <summary>The line's VAT type (IDTipoIva) for its article (IDArticulo) and the customer of the document (context IDCliente).</summary>
    <Task()> Public Shared Sub ObtenerIvaArticuloCliente(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim IDCliente As String = String.Empty
        If Not data.Context Is Nothing AndAlso data.Context.ContainsKey("IDCliente") Then IDCliente = data.Context("IDCliente") & String.Empty
        Dim datos As New DataIvaArticuloCliente(IDCliente, data.Current("IDArticulo") & String.Empty)
        Dim iva As String = ProcessServer.ExecuteTask(Of DataIvaArticuloCliente, String)(AddressOf GetIva, datos, services)
        If Length(iva) > 0 Then
            data.Current("IDTipoIva") = iva
        Else
            data.Current("IDTipoIva") = DBNull.Value
        End If
    End Sub

    ''' <summary>
    ''' The price at which an article is sold to a customer, in this order:
    ''' 1. the customer's own price for the article (tbArticuloCliente with a Precio), replaced by its
    '''    quantity scale (tbArticuloClienteLinea) with the largest QDesde not above the quantity,
    '''    in the customer's currency;
    ''' 2. the customer's tariffs (tbClienteTarifa by Orden, then its tariff IDTarifa) in force on the
    '''    date (tbMaestroTarifa FechaDesde/FechaHasta), the first one that prices the article
    '''    (tbTarifaArticulo with a Precio, replaced by its scale in tbTarifaArticuloLinea), in the
    '''    tariff's currency (else the customer's); the customer's discounts for the article's type
    '''    and family (tbClienteDescuentoFamilia: the family's row, else the type's) take the place of
    '''    the tariff's discounts.
    ''' Nothing found: price 0 with the customer's family discounts, if any.
    ''' </summary>
    <Task()> Public Shared Function TarifaComercial(ByVal data As DataCalculoTarifaComercial, ByVal services As ServiceProvider) As DataTarifaComercial
        Dim t As New DataTarifaComercial
        If Length(data.IDArticulo) = 0 Then Return t
        Dim art As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(data.IDArticulo)
        t.IDUDVenta = art.IDUDVenta

        Dim cli As ClienteInfo = Nothing
        If Length(data.IDCliente) > 0 Then
            cli = services.GetService(Of EntityInfoCache(Of ClienteInfo))().GetEntity(data.IDCliente)
            t.IDMoneda = cli.IDMoneda

            ' 1. The customer's price for the article.
            Dim dtAC As DataTable = New ArticuloCliente().SelOnPrimaryKey(data.IDArticulo, data.IDCliente)
            If dtAC.Rows.Count > 0 AndAlso Nz(dtAC.Rows(0)("Precio"), 0) > 0 Then
                Dim ac As DataRow = dtAC.Rows(0)
                t.Precio = ac("Precio")
                t.UDValoracion = IIf(Nz(ac("UdValoracion"), 0) > 0, Nz(ac("UdValoracion"), 1), 1)
                t.Dto1 = Nz(ac("Dto1"), 0) : t.Dto2 = Nz(ac("Dto2"), 0) : t.Dto3 = Nz(ac("Dto3"), 0)
                t.SeguimientoTarifa = "Artículo-Cliente"
                Dim fEsc As New Filter
                fEsc.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
                fEsc.Add(New StringFilterItem("IDCliente", data.IDCliente))
                fEsc.Add(New NumberFilterItem("QDesde", FilterOperator.LessThanOrEqual, data.Cantidad))
                Dim dtEsc As DataTable = New ArticuloClienteLinea().Filter(fEsc, "QDesde DESC")
                If dtEsc.Rows.Count > 0 Then
                    t.Precio = Nz(dtEsc.Rows(0)("Precio"), 0)
                    t.Dto1 = Nz(dtEsc.Rows(0)("Dto1"), 0) : t.Dto2 = Nz(dtEsc.Rows(0)("Dto2"), 0) : t.Dto3 = Nz(dtEsc.Rows(0)("Dto3"), 0)
                    t.SeguimientoTarifa &= " (escala desde " & dtEsc.Rows(0)("QDesde") & ")"
                End If
                Return t
            End If

            ' 2. The customer's tariffs, in order.
            Dim tarifas As New List(Of String)
            For Each drCT As DataRow In New ClienteTarifa().Filter(New StringFilterItem("IDCliente", data.IDCliente), "Orden").Rows
                If Length(drCT("IDTarifa")) > 0 AndAlso Not tarifas.Contains(CStr(drCT("IDTarifa"))) Then tarifas.Add(CStr(drCT("IDTarifa")))
            Next
            If Length(cli.IDTarifa) > 0 AndAlso Not tarifas.Contains(cli.IDTarifa) Then tarifas.Add(cli.IDTarifa)

            For Each IDTarifa As String In tarifas
                Dim dtCab As DataTable = New Tarifa().SelOnPrimaryKey(IDTarifa)
                If dtCab.Rows.Count = 0 Then Continue For
                Dim cab As DataRow = dtCab.Rows(0)
                If data.Fecha <> Date.MinValue Then
                    If Length(cab("FechaDesde")) > 0 AndAlso CDate(cab("FechaDesde")).Date > data.Fecha.Date Then Continue For
                    If Length(cab("FechaHasta")) > 0 AndAlso CDate(cab("FechaHasta")).Date < data.Fecha.Date Then Continue For
                End If
                Dim fTA As New Filter
                fTA.Add(New StringFilterItem("IDTarifa", IDTarifa))
                fTA.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
                Dim dtTA As DataTable = New TarifaArticulo().Filter(fTA)
                If dtTA.Rows.Count = 0 OrElse Nz(dtTA.Rows(0)("Precio"), 0) <= 0 Then Continue For
                Dim ta As DataRow = dtTA.Rows(0)
                t.IDTarifa = IDTarifa
                t.Precio = ta("Precio")
                t.UDValoracion = IIf(Nz(ta("UDValoracion"), 0) > 0, Nz(ta("UDValoracion"), 1), 1)
                t.Dto1 = Nz(ta("Dto1"), 0) : t.Dto2 = Nz(ta("Dto2"), 0) : t.Dto3 = Nz(ta("Dto3"), 0)
                If Length(cab("IDMoneda")) > 0 Then t.IDMoneda = cab("IDMoneda")
                t.SeguimientoTarifa = "Tarifa " & IDTarifa
                Dim fEsc As New Filter
                fEsc.Add(New StringFilterItem("IDTarifa", IDTarifa))
                fEsc.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
                fEsc.Add(New NumberFilterItem("QDesde", FilterOperator.LessThanOrEqual, data.Cantidad))
                Dim dtEsc As DataTable = New TarifaArticuloLinea().Filter(fEsc, "QDesde DESC")
                If dtEsc.Rows.Count > 0 Then
                    t.Precio = Nz(dtEsc.Rows(0)("Precio"), 0)
                    t.Dto1 = Nz(dtEsc.Rows(0)("Dto1"), 0) : t.Dto2 = Nz(dtEsc.Rows(0)("Dto2"), 0) : t.Dto3 = Nz(dtEsc.Rows(0)("Dto3"), 0)
                    t.SeguimientoTarifa &= " (escala desde " & dtEsc.Rows(0)("QDesde") & ")"
                End If
                Exit For
            Next

            ' The customer's discounts for the article's type and family.
            If Length(art.IDTipo) > 0 Then
                Dim fDF As New Filter
                fDF.Add(New StringFilterItem("IDCliente", data.IDCliente))
                fDF.Add(New StringFilterItem("IDTipo", art.IDTipo))
                Dim dtDF As DataTable = New ClienteDescuentoFamilia().Filter(fDF)
                Dim fila As DataRow = Nothing
                For Each dr As DataRow In dtDF.Rows
                    If Length(art.IDFamilia) > 0 AndAlso dr("IDFamilia") & String.Empty = art.IDFamilia Then
                        fila = dr
                        Exit For
                    ElseIf Length(dr("IDFamilia")) = 0 AndAlso fila Is Nothing Then
                        fila = dr
                    End If
                Next
                If Not fila Is Nothing Then
                    t.Dto1 = Nz(fila("Dto1"), 0) : t.Dto2 = Nz(fila("Dto2"), 0) : t.Dto3 = Nz(fila("Dto3"), 0)
                    If Length(t.SeguimientoTarifa) > 0 Then t.SeguimientoTarifa &= ", "
                    t.SeguimientoTarifa &= "Descuento del cliente por familia"
                End If
            End If
        End If
        Return t
    End Function

End Class
