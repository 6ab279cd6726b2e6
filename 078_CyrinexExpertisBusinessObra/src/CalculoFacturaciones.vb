' Builds the table behind a pro-forma rental invoice report. Invoice rows are read from a view
' using the caller's filter and matched by vencimiento to a second view. From that match each row
' gets its grouping key, job description, rounded amounts and any insurance charge. Insurance
' charges are summed per article and grouping key in a table built by CrearDTSeguroTasas, so that
' method must run before the loop. The summed rows and then the rows returned by
' CalcularTasasResiduosProForma are added as extra lines to a copy of the invoice table.
' CalcularTotalesINF then turns that copy into the result.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio.ProcesoComercial

Partial Public Class CalculoFacturacion

#Region " Informes Financieros "

    ' Procedimiento: ObtenerInformeFacturaProForma
    ' Descripción: Obtiene las prefacturas o facturas de alquiler.
    <Task()> Public Shared Function ObtenerInformeFacturaProForma(ByVal data As datosInformeFacturaProForma, ByVal services As ServiceProvider) As DataTable
        Dim oDE As New DataEngine
        Dim DTFacturas As DataTable
        Dim NDecimalesImp As Double
        Dim DTFacturasAux As DataTable
        Dim DTFacturasAux2 As DataTable
        Dim IdArticuloSeguro As String = String.Empty
        Dim DESCArticuloSeguro As String = String.Empty
        Dim ImporteSeguro As Double
        Dim dvseguro As DataView
        Dim dvFacturasAux2 As DataView
        Dim IDTipoIVAArticulo As String
        Dim DatosArtCliente As DataIvaArticuloCliente
        Dim FactorIvaArt As Double
        Dim Fila As DataRow
        Dim FilaNew As DataRow
        Dim DTFacturasAuxTasas As DataTable
        Dim DatosCalcTotalesINF As DatosCalcTotalesINF
        Dim Agrupacion As String = String.Empty

        ' The accumulator starts empty and only gains rows inside the loop below, one row per
        ' insurance article and grouping key.
        DTFacturasAux = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDTSeguroTasas, Nothing, services)

        ' When the view returns Nothing or no rows, the method returns Nothing, and no taxes or
        ' totals are calculated.
        DTFacturas = oDE.Filter("vrptFacturaVentaProFormaAlquiler", data.Where, Nothing, Nothing, False, False)
        If Not (IsNothing(DTFacturas)) AndAlso DTFacturas.Rows.Count > 0 Then
            ' The second view uses the same where clause and is searched once per invoice row by
            ' vencimiento.
            DTFacturasAux2 = oDE.Filter("vRptPrefacturaVtoObraAux", data.Where, Nothing, Nothing, False, False)

            ' Select() returns a snapshot array of rows, and the rows are changed in place. Rows
            ' with no match in the second view keep their original values and get no grouping key
            ' or rounded totals.
            For Each Fila In DTFacturas.Select()
                ' The filter is built by concatenation with no quotes, for example
                ' "IDVencimiento=1234", so IdVencimiento must be numeric.
                dvFacturasAux2 = New DataView(DTFacturasAux2, "IDVencimiento=" & Fila("IdVencimiento"), "", DataViewRowState.CurrentRows)
                If dvFacturasAux2.Count > 0 Then
                    ' The decimals value is overwritten on each matched row. The extra lines built
                    ' after the loop use the value from the last match, or 0 if no row matched.
                    NDecimalesImp = dvFacturasAux2.Item(0).Item("NDecimalesImp")

                    ' With CondicionesCliente set, each row picks its grouping from its own
                    ' AgrupFacturaObra. Otherwise the caller's TipoAgrupacion applies to every
                    ' row. Agrupacion is not reset per row, so a mode outside the five cases keeps
                    ' the previous row's key.
                    If data.CondicionesCliente Then
                        Select Case CInt(Fila("AgrupFacturaObra"))
                            Case enummcAgrupFacturaObra.Cliente
                                Agrupacion = dvFacturasAux2.Item(0).Item("PorCliente")
                            Case enummcAgrupFacturaObra.Obra
                                Agrupacion = dvFacturasAux2.Item(0).Item("PorObra")
                            Case enummcAgrupFacturaObra.PedidoCliente
                                Agrupacion = dvFacturasAux2.Item(0).Item("PorPedidoCliente")
                            Case enummcAgrupFacturaObra.Trabajo
                                Agrupacion = dvFacturasAux2.Item(0).Item("PorTrabajo")
                            Case enummcAgrupFacturaObra.SinAgrupar
                                Agrupacion = dvFacturasAux2.Item(0).Item("SINagrupar")
                        End Select
                    Else
                        Select Case data.TipoAgrupacion
                            Case enummcAgrupFacturaObra.Cliente
                                Agrupacion = dvFacturasAux2.Item(0).Item("PorCliente")
                            Case enummcAgrupFacturaObra.Obra
                                Agrupacion = dvFacturasAux2.Item(0).Item("PorObra")
                            Case enummcAgrupFacturaObra.PedidoCliente
                                Agrupacion = dvFacturasAux2.Item(0).Item("PorPedidoCliente")
                            Case enummcAgrupFacturaObra.Trabajo
                                Agrupacion = dvFacturasAux2.Item(0).Item("PorTrabajo")
                            Case enummcAgrupFacturaObra.SinAgrupar
                                Agrupacion = dvFacturasAux2.Item(0).Item("SINagrupar")
                        End Select

                    End If
                    ' The key is written back to the row and also used to merge insurance charges,
                    ' so rows sharing a key share one insurance line.
                    Fila("Agrupacion") = Agrupacion
                    Fila("DescTrabajo") = dvFacturasAux2.Item(0).Item("DescTrabajo")
                    ' Joining with String.Empty turns a null column into an empty string, so the
                    ' Length test below skips rows without an insurance article.
                    IdArticuloSeguro = dvFacturasAux2.Item(0).Item("ArticuloSeguro") & String.Empty
                    DESCArticuloSeguro = dvFacturasAux2.Item(0).Item("DescArticuloSeguro") & String.Empty
                    ImporteSeguro = dvFacturasAux2.Item(0).Item("ImporteSeguro")

                    If Length(IdArticuloSeguro) > 0 Then
                        ' There is one accumulator row per article and grouping pair. For example,
                        ' charges of 10, 15 and 5 on three vencimientos of grouping "A" for the
                        ' same article give one row with Importe 10, then 25, then 30.
                        dvseguro = New DataView(DTFacturasAux, "Articulo='" & IdArticuloSeguro & "' and Agrupacion='" & Agrupacion & "'", "", DataViewRowState.CurrentRows)
                        If dvseguro.Count = 0 Then
                            ' The tax type and factor are looked up only when the pair is first
                            ' seen. If no tax type is found, the factor is 0 and IDTipoIva is
                            ' stored empty.
                            DatosArtCliente = New DataIvaArticuloCliente(Fila("IDCliente"), IdArticuloSeguro, 0)
                            IDTipoIVAArticulo = ProcessServer.ExecuteTask(Of DataIvaArticuloCliente, String)(AddressOf ProcesoComercial.GetIva, DatosArtCliente, services)
                            If Length(IDTipoIVAArticulo) > 0 Then FactorIvaArt = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, IDTipoIVAArticulo, services) Else FactorIvaArt = 0

                            ' A row is created only for a positive charge, so a pair whose first
                            ' charge is zero or negative is created later by its first positive
                            ' charge. The new row copies client, address and bank data from the
                            ' invoice row that created it.
                            If ImporteSeguro > 0 Then
                                FilaNew = DTFacturasAux.NewRow
                                FilaNew("Articulo") = IdArticuloSeguro
                                FilaNew("DescArticulo") = DESCArticuloSeguro
                                FilaNew("Importe") = ImporteSeguro
                                FilaNew("Agrupacion") = Agrupacion
                                FilaNew("Factor") = FactorIvaArt
                                FilaNew("IDTipoIva") = IDTipoIVAArticulo
                                FilaNew("IDVencimiento") = 99999999
                                FilaNew("AgrupFacturaObra") = Fila("AgrupFacturaObra")
                                FilaNew("RazonSocial") = Fila("RazonSocialCli")
                                FilaNew("DireccionSocial") = Fila("DireccionSocial")
                                FilaNew("CodPostalSocial") = Fila("CodPostalSocial")
                                FilaNew("poblacionSocial") = Fila("poblacionSocial")
                                FilaNew("ProvinciaSocial") = Fila("ProvinciaSocial")
                                FilaNew("CifCliente") = Fila("CifCliente")
                                FilaNew("RazonSocialFacturacion") = Fila("RazonSocialFacturacionAux")
                                FilaNew("Direccion") = Fila("DireccionAUx")
                                FilaNew("CodPOstal") = Fila("CodPOstalAux")
                                FilaNew("Poblacion") = Fila("PoblacionAux")
                                FilaNew("Provincia") = Fila("ProvinciaAux")
                                FilaNew("IDCliente") = Fila("IDCliente")
                                FilaNew("FechaFactura") = Fila("FechaFactura")
                                FilaNew("DescTrabajo") = Fila("DescTrabajo")
                                FilaNew("DescEmpresa") = Fila("DescEmpresa")
                                FilaNew("DescCondicionPago") = Fila("DescCondicionPago")
                                FilaNew("IdBanco") = Fila("IdBanco")
                                FilaNew("Sucursal") = Fila("Sucursal")
                                FilaNew("DigitoControl") = Fila("DigitoControl")
                                FilaNew("NCuenta") = Fila("NCuenta")
                                FilaNew("DescFormaPago") = Fila("DescFormaPago")
                                ' ImpIva is a String column in the accumulator, so this zero is
                                ' stored as text.
                                FilaNew("ImpIva") = 0
                                FilaNew("Regalo") = Nz(Fila("Regalo"), 0)
                                FilaNew("IDObra") = Fila("IDObra")
                                FilaNew("DescObra") = Fila("DescObra")
                                FilaNew("TipoFactAlquiler") = 0
                                DTFacturasAux.Rows.Add(FilaNew)
                            End If
                        Else
                            ' Later charges for an existing pair are added with no sign check, and
                            ' the row's ImpIva is set back to 0.
                            dvseguro(0).Row("Importe") = dvseguro(0).Row("Importe") + ImporteSeguro
                            dvseguro(0).Row("ImpIva") = 0
                        End If
                    End If


                    ' The printed billing name and address are replaced by the Aux columns read
                    ' from the view.
                    Fila("RazonSocial") = Fila("RazonSocialFacturacionAux")
                    Fila("Direccion") = Fila("DireccionAUx")
                    Fila("CodPOstal") = Fila("CodPOstalAux")
                    Fila("Poblacion") = Fila("PoblacionAux")
                    Fila("Provincia") = Fila("ProvinciaAux")
                    ' Both line amounts are rounded to the decimals from the matched row.
                    ' Importetotal below adds the unrounded Importe and ImpIva, so it may differ
                    ' from the sum of the two rounded fields.
                    Fila("ImporteLineas") = xRound(CDbl(Fila("Importe")), CInt(NDecimalesImp))
                    Fila("ImporteLineasIVA") = xRound(CDbl(Nz(Fila("ImpIva"), 0)), CInt(NDecimalesImp))
                    Fila("Importetotal") = Fila("Importe") + Nz(Fila("ImpIva"), 0)
                End If
            Next

            ' Copy keeps the schema and the enriched rows. The extra lines are appended to the
            ' copy, so DTFacturas itself is left unchanged.
            DTFacturasAuxTasas = DTFacturas.Copy()
            If DTFacturasAux.Rows.Count > 0 Then
                ' The columns are renamed on the way in. Articulo goes to IdArticulo and
                ' DescArticulo to DescVencimiento. The accumulator's RazonSocial goes to
                ' RazonSocialCli and RazonSocialFacturacion to RazonSocial. With QInterna and
                ' QTiempo set to 1, Dto1 set to 0 and Precio equal to Importe, each charge reads
                ' as one undiscounted unit.
                For Each Fila In DTFacturasAux.Rows
                    FilaNew = DTFacturasAuxTasas.NewRow
                    FilaNew("IDVencimiento") = Fila("IDVencimiento")
                    FilaNew("IdArticulo") = Fila("Articulo")
                    FilaNew("DescVencimiento") = Fila("DescArticulo")
                    FilaNew("Importe") = Fila("Importe")
                    FilaNew("Precio") = FilaNew("Importe")
                    FilaNew("ImpIva") = Fila("ImpIva")
                    FilaNew("QInterna") = 1
                    FilaNew("QTiempo") = 1
                    FilaNew("Dto1") = 0
                    FilaNew("Agrupacion") = Fila("Agrupacion")
                    ' Only Importe is rounded here, with the decimals left from the last matched
                    ' invoice row. ImpIva is copied as is, then summed into Importetotal.
                    FilaNew("ImporteLineas") = xRound(CDbl(FilaNew("Importe")), CInt(NDecimalesImp))
                    FilaNew("ImporteLineasIVA") = Nz(FilaNew("ImpIva"), 0)
                    FilaNew("Importetotal") = Nz(FilaNew("ImporteLineas"), 0) + Nz(FilaNew("ImporteLineasIVA"), 0)
                    FilaNew("RazonSocialCli") = Fila("RazonSocial")
                    FilaNew("DireccionSocial") = Fila("DireccionSocial")
                    FilaNew("CodPostalSocial") = Fila("CodPostalSocial")
                    FilaNew("poblacionSocial") = Fila("poblacionSocial")
                    FilaNew("ProvinciaSocial") = Fila("ProvinciaSocial")
                    FilaNew("CifCliente") = Fila("CifCliente")
                    FilaNew("RazonSocial") = Fila("RazonSocialFacturacion")
                    FilaNew("Direccion") = Fila("Direccion")
                    FilaNew("CodPOstal") = Fila("CodPOstal")
                    FilaNew("Poblacion") = Fila("Poblacion")
                    FilaNew("Provincia") = Fila("Provincia")
                    FilaNew("IDCliente") = Fila("IDCliente")
                    FilaNew("FechaFactura") = Fila("FechaFactura")
                    FilaNew("DescTrabajo") = Fila("DescTrabajo")
                    FilaNew("DescEmpresa") = Fila("DescEmpresa")
                    FilaNew("DescCondicionPago") = Fila("DescCondicionPago")
                    FilaNew("DescFormaPago") = Fila("DescFormaPago")
                    FilaNew("IDObra") = Fila("IDObra")
                    FilaNew("DescObra") = Fila("DescObra")
                    FilaNew("TipoFactAlquiler") = Fila("TipoFactAlquiler")
                    FilaNew("IDTipoIVA") = Fila("IDTipoIVA")
                    DTFacturasAuxTasas.Rows.Add(FilaNew)
                Next
            End If

            Dim DTFacturasAux1 As DataTable
            ' The tax routine receives the invoice lines together with the insurance lines just
            ' added. Its result is read with Rows.Count, so it must not return Nothing.
            DTFacturasAux1 = ProcessServer.ExecuteTask(Of DataTable, DataTable)(AddressOf CalcularTasasResiduosProForma, DTFacturasAuxTasas, services)
            If DTFacturasAux1.Rows.Count > 0 Then
                For Each Fila In DTFacturasAux1.Rows
                    FilaNew = DTFacturasAuxTasas.NewRow
                    FilaNew("IDVencimiento") = Fila("IDVencimiento")
                    FilaNew("IdArticulo") = Fila("Articulo")
                    FilaNew("DescVencimiento") = Fila("DescArticulo")
                    FilaNew("Importe") = Fila("Importe")
                    FilaNew("Precio") = Fila("Importe")
                    FilaNew("ImpIva") = Fila("ImpIva")
                    FilaNew("QInterna") = 1
                    FilaNew("QTiempo") = 1
                    FilaNew("Dto1") = 0
                    FilaNew("Agrupacion") = Fila("Agrupacion")
                    ' Same column mapping as the insurance lines above, but amounts come from the
                    ' returned table.
                    FilaNew("ImporteLineas") = xRound(CDbl(Fila("Importe")), CInt(NDecimalesImp))
                    FilaNew("ImporteLineasIVA") = Nz(Fila("ImpIva"), 0)
                    ' Importetotal adds the returned table's own ImporteLineas and
                    ' ImporteLineasIVA columns, not the values just set on FilaNew, and counts a
                    ' null in either as 0.
                    FilaNew("Importetotal") = Nz(Fila("ImporteLineas"), 0) + Nz(Fila("ImporteLineasIVA"), 0)
                    FilaNew("RazonSocialCli") = Fila("RazonSocial")
                    FilaNew("DireccionSocial") = Fila("DireccionSocial")
                    FilaNew("CodPostalSocial") = Fila("CodPostalSocial")
                    FilaNew("poblacionSocial") = Fila("poblacionSocial")
                    FilaNew("ProvinciaSocial") = Fila("ProvinciaSocial")
                    FilaNew("CifCliente") = Fila("CifCliente")
                    FilaNew("RazonSocial") = Fila("RazonSocialFacturacion")
                    FilaNew("Direccion") = Fila("Direccion")
                    FilaNew("CodPOstal") = Fila("CodPOstal")
                    FilaNew("Poblacion") = Fila("Poblacion")
                    FilaNew("Provincia") = Fila("Provincia")
                    FilaNew("IDCliente") = Fila("IDCliente")
                    FilaNew("FechaFactura") = Fila("FechaFactura")
                    FilaNew("DescTrabajo") = Fila("DescTrabajo")
                    FilaNew("DescEmpresa") = Fila("DescEmpresa")
                    FilaNew("DescCondicionPago") = Fila("DescCondicionPago")
                    FilaNew("DescFormaPago") = Fila("DescFormaPago")
                    FilaNew("IDObra") = Fila("IDObra")
                    FilaNew("DescObra") = Fila("DescObra")
                    FilaNew("TipoFactAlquiler") = Fila("TipoFactAlquiler")
                    FilaNew("IDTipoIVA") = Fila("IDTipoIVA")
                    DTFacturasAuxTasas.Rows.Add(FilaNew)
                Next
            End If

            ' Totals are calculated over the invoice rows plus both sets of extra lines, rounded
            ' with the same decimals value.
            DatosCalcTotalesINF = New DatosCalcTotalesINF(DTFacturasAuxTasas, CInt(NDecimalesImp))
            Return ProcessServer.ExecuteTask(Of DatosCalcTotalesINF, DataTable)(AddressOf CalcularTotalesINF, DatosCalcTotalesINF, services)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Builds the empty schema for the insurance accumulator and ignores its data argument. A few
    ''' names differ only in case from those used when filling rows, such as IDvencimiento against
    ''' IDVencimiento. DataTable column lookup falls back to a case-insensitive match, so those
    ''' writes still find their column.
    ''' </summary>
    <Task()> Public Shared Function CrearDTSeguroTasas(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim DTSeguroTasas As New DataTable

        DTSeguroTasas.Columns.Add("Articulo", GetType(String))
        DTSeguroTasas.Columns.Add("DescArticulo", GetType(String))
        DTSeguroTasas.Columns.Add("Importe", GetType(Double))
        DTSeguroTasas.Columns.Add("Agrupacion", GetType(String))
        ' ImpIva and Regalo are String columns while Importe and Factor are Double, so numeric
        ' values assigned to the first two are stored as text.
        DTSeguroTasas.Columns.Add("ImpIva", GetType(String))
        DTSeguroTasas.Columns.Add("Factor", GetType(Double))
        DTSeguroTasas.Columns.Add("IDvencimiento", GetType(Integer))
        DTSeguroTasas.Columns.Add("AgrupFacturaObra", GetType(Integer))
        DTSeguroTasas.Columns.Add("RazonSocial", GetType(String))
        DTSeguroTasas.Columns.Add("DireccionSocial", GetType(String))
        DTSeguroTasas.Columns.Add("CodPostalSocial", GetType(String))
        DTSeguroTasas.Columns.Add("poblacionSocial", GetType(String))
        DTSeguroTasas.Columns.Add("ProvinciaSocial", GetType(String))
        DTSeguroTasas.Columns.Add("CifCliente", GetType(String))
        DTSeguroTasas.Columns.Add("RazonSocialFacturacion", GetType(String))
        DTSeguroTasas.Columns.Add("Direccion", GetType(String))
        DTSeguroTasas.Columns.Add("CodPOstal", GetType(String))
        DTSeguroTasas.Columns.Add("Poblacion", GetType(String))
        DTSeguroTasas.Columns.Add("Provincia", GetType(String))
        DTSeguroTasas.Columns.Add("IDcliente", GetType(String))
        DTSeguroTasas.Columns.Add("FechaFactura", GetType(Date))
        DTSeguroTasas.Columns.Add("DescTrabajo", GetType(String))
        DTSeguroTasas.Columns.Add("DescCondicionPago", GetType(String))
        DTSeguroTasas.Columns.Add("DescFormaPago", GetType(String))
        DTSeguroTasas.Columns.Add("DescEmpresa", GetType(String))
        DTSeguroTasas.Columns.Add("IdBanco", GetType(String))
        DTSeguroTasas.Columns.Add("Sucursal", GetType(String))
        DTSeguroTasas.Columns.Add("DigitoControl", GetType(String))
        DTSeguroTasas.Columns.Add("Ncuenta", GetType(String))
        DTSeguroTasas.Columns.Add("Regalo", GetType(String))
        ' IDObra is an Integer column, so the IDObra copied from the invoice row must convert to
        ' an integer or be null.
        DTSeguroTasas.Columns.Add("IDObra", GetType(Integer))
        DTSeguroTasas.Columns.Add("TipoFactAlquiler", GetType(Integer))
        DTSeguroTasas.Columns.Add("IDTipoIVA", GetType(String))
        DTSeguroTasas.Columns.Add("DescObra", GetType(String))


        Return DTSeguroTasas
    End Function


#End Region

End Class
