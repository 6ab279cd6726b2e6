Partial Public Class FacturaVentaCabecera

    ''' <summary>The till sale (delivery note) a voucher ticket is printed for, and its loyalty card (may be empty).</summary>
    <Serializable()> _
    Public Class DataGeneraTicketTPV
        Public IDAlbaranPasado As Integer
        Public IDTarjetaFidelizacion As String
    End Class

    ''' <summary>A voucher ticket: the sale's heading (TickectTPV: company, till, number and date) and the vouchers the sale issued (DatosVale: IDVale, Importe, FechaCaducidad, Observaciones).</summary>
    <Serializable()> _
    Public Class DataResultGenerarTicketTPVVale
        Public TickectTPV As DataTable
        Public DatosVale As DataTable
    End Class

    ''' <summary>The invoice of a till sale as printed: one row per invoice line with the company's, the customer's and the invoice's data.</summary>
    <Serializable()> _
    Public Class DataResultGenerarFacturaTPV
        Public FacturaTPV As DataTable
    End Class

    ''' <summary>
    ''' The data of the voucher ticket of a till sale: its heading (the company's name, address, phone
    ''' and tax id, the till's management centre, the note's number and date) and the vouchers issued
    ''' with it (tbTPVVale of the note).
    ''' </summary>
    <Task()> Public Shared Function GenerarTicketVale(ByVal data As DataGeneraTicketTPV, ByVal services As ServiceProvider) As DataResultGenerarTicketTPVVale
        Dim r As New DataResultGenerarTicketTPVVale
        r.TickectTPV = CabeceraTicket(data.IDAlbaranPasado)
        r.DatosVale = New DataEngine().Filter("tbTPVVale", New NumberFilterItem("IDAlbaran", data.IDAlbaranPasado), "IDVale, Importe, FechaCaducidad, Observaciones", "IDVale")
        Return r
    End Function

    ''' <summary>
    ''' The invoice of a till sale to print: the invoice whose lines invoice the delivery note, one row
    ''' per line (DescArticulo, Cantidad, Precio, Importe, factor: its VAT rate) with the invoice's
    ''' number, date, lines' amount (ImpLineas), VAT and total, the company's data and the customer's
    ''' name, tax id and invoicing address. No invoice: no rows.
    ''' </summary>
    <Task()> Public Shared Function GenerarFacturaTPV(ByVal IDAlbaran As Integer, ByVal services As ServiceProvider) As DataResultGenerarFacturaTPV
        Dim r As New DataResultGenerarFacturaTPV
        Dim dt As New DataTable("FacturaTPV")
        For Each c As String In New String() {"DescEmpresa", "Direccion", "CodPostal", "Poblacion", "Provincia", "Telefono", "Cif", "RazonSocialClte", "DireccionClte", "CodPostalClte", "PoblacionClte", "ProvinciaClte", "CifCliente", "NFactura", "DescArticulo"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("FechaFactura", GetType(Date))
        For Each c As String In New String() {"Cantidad", "Precio", "Importe", "ImpLineas", "ImpIva", "ImpTotal", "factor"}
            dt.Columns.Add(c, GetType(Double))
        Next
        r.FacturaTPV = dt

        Dim dtLin As DataTable = New FacturaVentaLinea().Filter(New NumberFilterItem("IDAlbaran", IDAlbaran), "IDLineaFactura")
        If dtLin.Rows.Count = 0 Then Return r
        Dim IDFactura As Integer = dtLin.Rows(0)("IDFactura")
        Dim dtCab As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura)
        If dtCab.Rows.Count = 0 Then Return r
        Dim drCab As DataRow = dtCab.Rows(0)
        dtLin = New FacturaVentaLinea().Filter(New NumberFilterItem("IDFactura", IDFactura), "IDLineaFactura")

        Dim drEmp As DataRow = Nothing
        Dim dtEmp As DataTable = New DataEngine().Filter("tbDatosEmpresa", New Filter)
        If dtEmp.Rows.Count > 0 Then drEmp = dtEmp.Rows(0)
        Dim drClte As DataRow = Nothing
        Dim dtClte As DataTable = New Cliente().SelOnPrimaryKey(drCab("IDCliente"))
        If dtClte.Rows.Count > 0 Then drClte = dtClte.Rows(0)
        Dim drDir As DataRow = Nothing
        Dim dtDir As DataTable = New DataEngine().Filter("tbClienteDireccion", New StringFilterItem("IDCliente", drCab("IDCliente") & String.Empty), Nothing, "Factura DESC, IDDireccion")
        If dtDir.Rows.Count > 0 Then drDir = dtDir.Rows(0)

        Dim impLineas As Double = 0
        For Each drLin As DataRow In dtLin.Rows
            impLineas += Nz(drLin("Importe"), 0)
        Next
        For Each drLin As DataRow In dtLin.Rows
            Dim dr As DataRow = dt.NewRow
            If Not drEmp Is Nothing Then
                dr("DescEmpresa") = drEmp("DescEmpresa") & String.Empty
                dr("Direccion") = drEmp("Direccion") & String.Empty
                dr("CodPostal") = drEmp("CodPostal") & String.Empty
                dr("Poblacion") = drEmp("Poblacion") & String.Empty
                dr("Provincia") = drEmp("Provincia") & String.Empty
                dr("Telefono") = drEmp("Telefono") & String.Empty
                dr("Cif") = drEmp("CIF") & String.Empty
            End If
            If Not drClte Is Nothing Then
                dr("RazonSocialClte") = Nz(drClte("RazonSocial"), drClte("DescCliente")) & String.Empty
                dr("CifCliente") = drClte("CifCliente") & String.Empty
            End If
            If Not drDir Is Nothing Then
                dr("DireccionClte") = drDir("Direccion") & String.Empty
                dr("CodPostalClte") = drDir("CodPostal") & String.Empty
                dr("PoblacionClte") = drDir("Poblacion") & String.Empty
                dr("ProvinciaClte") = drDir("Provincia") & String.Empty
            End If
            dr("NFactura") = drCab("NFactura") & String.Empty
            dr("FechaFactura") = drCab("FechaFactura")
            dr("DescArticulo") = drLin("DescArticulo") & String.Empty
            dr("Cantidad") = Nz(drLin("Cantidad"), 0)
            dr("Precio") = Nz(drLin("Precio"), 0)
            dr("Importe") = Nz(drLin("Importe"), 0)
            dr("ImpLineas") = impLineas
            dr("ImpIva") = Nz(drCab("ImpIva"), 0)
            dr("ImpTotal") = Nz(drCab("ImpTotal"), 0)
            dr("factor") = FactorIva(drLin("IDTipoIva"))
            dt.Rows.Add(dr)
        Next
        Return r
    End Function

    ''' <summary>A till sale's ticket: one row per line with the heading and the customer (TickectTPV), its payments (FormasCobro: DescFormaPago, Importe) and its VAT (TipoIVA: one row per VAT type with BaseImponible, factor, Importe, ImpRE).</summary>
    <Serializable()> _
    Public Class DataResultGenerarTicketTPV
        Public TickectTPV As DataTable
        Public FormasCobro As DataTable
        Public TipoIVA As DataTable
    End Class

    ''' <summary>
    ''' The data of a till sale's ticket: each line of the delivery note (DescArticulo, QServida, its
    ''' price and amount without VAT, Precio and Importe, and with it, PVP and ImportePVP; ImpLinea the
    ''' amount with VAT) under the ticket's heading (see CabeceraTicket), the customer's name, tax id
    ''' and address, and the sale's total with VAT (ImpTotal); the payments made (with the payment
    ''' method's description); and the VAT by type (taxable base, rate, VAT). No note: no rows.
    ''' </summary>
    <Task()> Public Shared Function GenerarTicketTPV(ByVal IDAlbaran As Integer, ByVal services As ServiceProvider) As DataResultGenerarTicketTPV
        Dim r As New DataResultGenerarTicketTPV
        Dim cab As DataTable = CabeceraTicket(IDAlbaran)
        Dim dt As DataTable = cab.Clone
        dt.TableName = "TicketTPV"
        For Each c As String In New String() {"RazonSocialClte", "DireccionClte", "CodPostalClte", "PoblacionClte", "ProvinciaClte", "CifCliente", "DescArticulo"}
            dt.Columns.Add(c, GetType(String))
        Next
        For Each c As String In New String() {"QServida", "Precio", "Importe", "PVP", "ImportePVP", "ImpLinea", "ImpTotal"}
            dt.Columns.Add(c, GetType(Double))
        Next
        r.TickectTPV = dt
        r.FormasCobro = New DataTable("FormasCobro")
        r.FormasCobro.Columns.Add("IDFormaPago", GetType(String))
        r.FormasCobro.Columns.Add("DescFormaPago", GetType(String))
        r.FormasCobro.Columns.Add("Importe", GetType(Double))
        r.TipoIVA = New DataTable("TipoIVA")
        r.TipoIVA.Columns.Add("IDTipoIva", GetType(String))
        For Each c As String In New String() {"BaseImponible", "factor", "Importe", "ImpRE"}
            r.TipoIVA.Columns.Add(c, GetType(Double))
        Next
        If cab.Rows.Count = 0 Then Return r

        Dim drAlb As DataRow = New AlbaranVentaCabecera().SelOnPrimaryKey(IDAlbaran).Rows(0)
        Dim drClte As DataRow = Nothing
        Dim drDir As DataRow = Nothing
        If Length(drAlb("IDCliente")) > 0 Then
            Dim dtClte As DataTable = New Cliente().SelOnPrimaryKey(drAlb("IDCliente"))
            If dtClte.Rows.Count > 0 Then drClte = dtClte.Rows(0)
            Dim dtDir As DataTable = New DataEngine().Filter("tbClienteDireccion", New StringFilterItem("IDCliente", drAlb("IDCliente") & String.Empty), Nothing, "Factura DESC, IDDireccion")
            If dtDir.Rows.Count > 0 Then drDir = dtDir.Rows(0)
        End If

        Dim total As Double = 0
        Dim dtLin As DataTable = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", IDAlbaran), "IDLineaAlbaran")
        For Each drLin As DataRow In dtLin.Rows
            Dim factor As Double = FactorIva(drLin("IDTipoIva"))
            Dim importe As Double = Nz(drLin("Importe"), 0)
            Dim q As Double = Nz(drLin("QServida"), 0)
            Dim dr As DataRow = dt.NewRow
            For Each c As DataColumn In cab.Columns
                dr(c.ColumnName) = cab.Rows(0)(c.ColumnName)
            Next
            If Not drClte Is Nothing Then
                dr("RazonSocialClte") = Nz(drClte("RazonSocial"), drClte("DescCliente")) & String.Empty
                dr("CifCliente") = drClte("CifCliente") & String.Empty
            End If
            If Not drDir Is Nothing Then
                dr("DireccionClte") = drDir("Direccion") & String.Empty
                dr("CodPostalClte") = drDir("CodPostal") & String.Empty
                dr("PoblacionClte") = drDir("Poblacion") & String.Empty
                dr("ProvinciaClte") = drDir("Provincia") & String.Empty
            End If
            dr("DescArticulo") = drLin("DescArticulo") & String.Empty
            dr("QServida") = q
            dr("Precio") = Nz(drLin("Precio"), 0)
            dr("Importe") = importe
            dr("ImportePVP") = importe * (1 + factor / 100)
            dr("PVP") = IIf(q <> 0, dr("ImportePVP") / q, Nz(drLin("Precio"), 0) * (1 + factor / 100))
            dr("ImpLinea") = dr("ImportePVP")
            dt.Rows.Add(dr)
            total += dr("ImportePVP")

            Dim tipo As String = drLin("IDTipoIva") & String.Empty
            Dim drIva() As DataRow = r.TipoIVA.Select("IDTipoIva = '" & tipo.Replace("'", "''") & "'")
            Dim drI As DataRow
            If drIva.Length = 0 Then
                drI = r.TipoIVA.NewRow
                drI("IDTipoIva") = tipo
                drI("BaseImponible") = 0
                drI("factor") = factor
                drI("Importe") = 0
                drI("ImpRE") = 0
                r.TipoIVA.Rows.Add(drI)
            Else
                drI = drIva(0)
            End If
            drI("BaseImponible") = drI("BaseImponible") + importe
            drI("Importe") = drI("Importe") + importe * factor / 100
        Next
        For Each dr As DataRow In dt.Rows
            dr("ImpTotal") = total
        Next

        Dim dtPagos As DataTable = New DataEngine().Filter("tbAlbaranVentaFormaPago", New NumberFilterItem("IDAlbaran", IDAlbaran), Nothing, "IDAlbVentaFormaPago")
        For Each drP As DataRow In dtPagos.Rows
            Dim drF As DataRow = r.FormasCobro.NewRow
            drF("IDFormaPago") = drP("IDFormaPago")
            drF("DescFormaPago") = drP("IDFormaPago") & String.Empty
            Dim dtFP As DataTable = New FormaPago().SelOnPrimaryKey(drP("IDFormaPago"))
            If dtFP.Rows.Count > 0 Then drF("DescFormaPago") = dtFP.Rows(0)("DescFormaPago") & String.Empty
            drF("Importe") = Nz(drP("Importe"), 0)
            r.FormasCobro.Rows.Add(drF)
        Next
        Return r
    End Function

    ''' <summary>The heading of a till ticket: company (DescEmpresa, Direccion, Telefono, Cif), the note's management centre (DescCentroGestion), number and date; one row, empty when the note does not exist.</summary>
    Friend Shared Function CabeceraTicket(ByVal IDAlbaran As Integer) As DataTable
        Dim dt As New DataTable("TicketTPV")
        For Each c As String In New String() {"DescEmpresa", "Direccion", "Telefono", "Cif", "DescCentroGestion", "NAlbaran"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("FechaAlbaran", GetType(Date))
        Dim dtAlb As DataTable = New AlbaranVentaCabecera().SelOnPrimaryKey(IDAlbaran)
        If dtAlb.Rows.Count = 0 Then Return dt
        Dim dr As DataRow = dt.NewRow
        Dim dtEmp As DataTable = New DataEngine().Filter("tbDatosEmpresa", New Filter)
        If dtEmp.Rows.Count > 0 Then
            dr("DescEmpresa") = dtEmp.Rows(0)("DescEmpresa") & String.Empty
            dr("Direccion") = dtEmp.Rows(0)("Direccion") & String.Empty
            dr("Telefono") = dtEmp.Rows(0)("Telefono") & String.Empty
            dr("Cif") = dtEmp.Rows(0)("CIF") & String.Empty
        Else
            dr("DescEmpresa") = String.Empty : dr("Direccion") = String.Empty : dr("Telefono") = String.Empty : dr("Cif") = String.Empty
        End If
        dr("DescCentroGestion") = String.Empty
        If Length(dtAlb.Rows(0)("IDCentroGestion")) > 0 Then
            Dim dtCG As DataTable = New CentroGestion().SelOnPrimaryKey(dtAlb.Rows(0)("IDCentroGestion"))
            If dtCG.Rows.Count > 0 Then dr("DescCentroGestion") = dtCG.Rows(0)("DescCentroGestion") & String.Empty
        End If
        dr("NAlbaran") = dtAlb.Rows(0)("NAlbaran") & String.Empty
        dr("FechaAlbaran") = dtAlb.Rows(0)("FechaAlbaran")
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>The rate (Factor) of a VAT type; 0 when none.</summary>
    Friend Shared Function FactorIva(ByVal IDTipoIva As Object) As Double
        If Length(IDTipoIva) = 0 Then Return 0
        Dim dt As DataTable = New TipoIva().SelOnPrimaryKey(IDTipoIva)
        If dt.Rows.Count = 0 Then Return 0
        Return Nz(dt.Rows(0)("Factor"), 0)
    End Function

End Class
