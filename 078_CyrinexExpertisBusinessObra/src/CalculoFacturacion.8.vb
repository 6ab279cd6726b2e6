' These partial-class tasks post-process the rental maturity report held in data.dtInforme: they
' add an insurance line for a maturity, add one waste-tax line per grouping, and then turn
' per-line amounts into grouping totals. IncluirSegurosEnVtos builds a one-row input with
' GetEstructuraSeguros and passes it to CalculoSegurosTasas.AnalisisSeguros. CalcularTasasResiduos
' hands a copy of the report to AnalisisTasas instead. Both insertions write each line's own
' ImporteLineas, ImporteLineasIva and ImporteTotal, and CalcularTotales replaces these with
' grouping sums, so inserted rows count in the totals only if it runs after them. Option Compare
' Text makes the string comparisons here, such as the Agrupacion checks, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.ProcesoComercial
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio.CalculoSegurosTasas
Imports Cyrinex.Expertis.Engine

Partial Public Class CalculoFacturacion

    ''' <summary>
    ''' Does nothing on an empty report or when the maturity's Precio or Importe is not positive.
    ''' Otherwise the first row returned by the insurance analysis supplies the article and price.
    ''' These either become a new report row or are added to the existing row with the same article
    ''' and customer grouping.
    ''' </summary>
    <Task()> Public Shared Sub IncluirSegurosEnVtos(ByVal data As dataInformeVtosAlquiler, ByVal services As ServiceProvider)

        If data.dtInforme.Rows.Count > 0 Then
            Dim precioSeguro As Double = 0
            Dim IDSeguro As String = String.Empty
            Dim seguroIncluido As Boolean = False
            If data.infoVencimiento.Precio > 0 And data.infoVencimiento.Importe > 0 Then

                'hay que poner 1 linea con el seguro:
                Dim dtVtoSeguro As DataTable = ProcessServer.ExecuteTask(Of dataVencimiento, DataTable)(AddressOf GetEstructuraSeguros, data.infoVencimiento, services)
                ' Only the first returned row is used, even if the analysis returns several
                ' insurance lines.
                Dim dtLineasSeguro As DataTable = ProcessServer.ExecuteTask(Of DataTable, DataTable)(AddressOf CalculoSegurosTasas.AnalisisSeguros, dtVtoSeguro, services)

                If dtLineasSeguro IsNot Nothing AndAlso dtLineasSeguro.Rows.Count > 0 Then
                    ' Concatenating String.Empty turns a DBNull article into an empty string
                    ' instead of failing.
                    IDSeguro = dtLineasSeguro.Rows(0)("IDArticulo") & String.Empty
                    precioSeguro = Nz(dtLineasSeguro.Rows(0)("Precio"), 0)
                    seguroIncluido = True
                End If
            End If

            If seguroIncluido Then
                'hay que miraer el iva,pero consideramos unico para todas las lineas:
                Dim DataIvaArticulo As New DataIvaArticuloCliente(data.infoVencimiento.IDCliente, IDSeguro, 0)
                Dim IDIva As String = ProcessServer.ExecuteTask(Of DataIvaArticuloCliente, String)(AddressOf GetIva, DataIvaArticulo, services)
                Dim FactorIva As Double
                ' When no VAT type is found, FactorIva stays 0, so the insurance line carries no
                ' VAT.
                If Length(IDIva) > 0 Then FactorIva = ProcessServer.ExecuteTask(Of String, Double)(AddressOf TipoIva.GetFactorIva, IDIva, services)
                'seleccionamos la primera linea
                Dim articulo As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))().GetEntity(IDSeguro)
                Dim DescSeguro As String = articulo.DescArticulo
                Dim tipoFactura As Integer = articulo.TipoFactAlquiler

                Dim filter As New Filter
                filter.Add(New StringFilterItem("IDArticulo", IDSeguro))
                filter.Add(New StringFilterItem("Agrupacion", data.infoPrefactura.AgrupacionDelCliente))
                ' A match means an earlier maturity in the same grouping already produced an
                ' insurance line. The price is then merged into that line instead of adding a
                ' second one.
                Dim dr() As DataRow = data.dtInforme.Select(filter.Compose(New AdoFilterComposer))
                If dr.Length = 0 Then
                    Dim linea As DataRow = data.dtInforme.NewRow
                    linea("IDObra") = data.infoVencimiento.IDObra
                    linea("NObra") = data.infoVencimiento.NObra
                    linea("DescObra") = data.infoVencimiento.DescObra
                    linea("IDAlbaran") = data.infoVencimiento.IDAlbaran
                    ' A fixed IDVencimiento separates the insurance row from real maturities. Tax
                    ' rows added by CalcularTasasResiduos use 100000000.
                    linea("IDVencimiento") = 99999999
                    linea("IDTipoIva") = IDIva
                    linea("IDArticulo") = IDSeguro
                    linea("DescVencimiento") = DescSeguro
                    linea("DescArticulo") = DescSeguro
                    linea("QTiempo") = 1
                    linea("Qinterna") = 1
                    linea("TipoFactAlquiler") = tipoFactura

                    linea("Precio") = precioSeguro
                    linea("Dto1") = 0
                    linea("Importe") = xRound(precioSeguro, data.RedondeoImp)
                    ' FactorIva is a percentage. For example, Importe 100 with FactorIva 21 gives
                    ' ImpIva 21.
                    linea("ImpIva") = xRound(linea("Importe") * FactorIva / 100, data.RedondeoImp)
                    linea("Agrupacion") = data.infoPrefactura.AgrupacionDelCliente

                    ' These carry the insurance line's own figures. CalcularTotales later
                    ' overwrites them with the grouping totals.
                    linea("ImporteLineas") = linea("Importe")
                    linea("ImporteLineasIva") = linea("ImpIva")
                    linea("Importetotal") = linea("Importe") + linea("ImpIva")
                    linea("RazonSocial") = data.infoPrefactura.RazonSocialCli
                    linea("DireccionSocial") = data.infoPrefactura.DireccionSocial
                    linea("CodPostalSocial") = data.infoPrefactura.CodPostalSocial
                    linea("poblacionSocial") = data.infoPrefactura.PoblacionSocial
                    linea("ProvinciaSocial") = data.infoPrefactura.ProvinciaSocial
                    linea("CifCliente") = data.infoPrefactura.CifCliente
                    linea("RazonSocialCli") = data.infoPrefactura.RazonSocialFacturacionAux
                    linea("Direccion") = data.infoPrefactura.DireccionAux
                    linea("CodPostal") = data.infoPrefactura.CodPOstalAux
                    linea("Poblacion") = data.infoPrefactura.PoblacionAux
                    linea("Provincia") = data.infoPrefactura.ProvinciaAux
                    linea("IDCliente") = data.infoPrefactura.IDCliente
                    linea("FechaFactura") = data.infoVencimiento.FechaVencimiento
                    linea("DescTrabajo") = data.infoPrefactura.DescTrabajo
                    linea("DescEmpresa") = data.infoPrefactura.DescEmpresa
                    linea("DescCondicionPago") = data.infoPrefactura.DescCondicionPago
                    linea("DescFormaPago") = data.infoPrefactura.DescFormaPago
                    linea("IDBanco") = data.infoPrefactura.IDBanco
                    linea("Sucursal") = data.infoPrefactura.Sucursal
                    linea("DigitoControl") = data.infoPrefactura.DigitoControl
                    linea("Ncuenta") = data.infoPrefactura.NCuenta

                    data.dtInforme.Rows.Add(linea)
                Else
                    ' Merging example: existing Importe 10 plus precioSeguro 5 gives 15. Precio is
                    ' set to 15 as well, so the single-unit line still reads price equals amount.
                    dr(0)("Importe") = dr(0)("Importe") + precioSeguro
                    dr(0)("Precio") = dr(0)("Importe")
                    ' VAT is recomputed from the accumulated amount rather than added per
                    ' maturity, so rounding is applied once. With FactorIva 21, 15 gives 3.15.
                    dr(0)("ImpIva") = xRound(dr(0)("Importe") * Nz(FactorIva, 0) / 100, data.RedondeoImp)
                    dr(0)("ImporteLineas") = dr(0)("Importe")
                    dr(0)("ImporteLineasIva") = dr(0)("ImpIva")
                    ' The per-line figures are refreshed here, but CalcularTotales later replaces
                    ' them with grouping totals.
                    dr(0)("Importetotal") = xRound(Nz(dr(0)("Importe"), 0) + Nz(dr(0)("ImpIva"), 0), data.RedondeoImp)

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the single-row table in the column layout that AnalisisSeguros reads, filled from one
    ''' maturity. Invoice ids are zero because no invoice exists yet.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraSeguros(ByVal infoVencimiento As dataVencimiento, ByVal services As ServiceProvider) As DataTable

        Dim mdtInforme As New DataTable
        'Creamos el datatable que utilizaremos a lo largo de las líneas.
        mdtInforme.Columns.Add("IDFactura", GetType(Integer))
        mdtInforme.Columns.Add("IDLineafactura", GetType(Integer))
        mdtInforme.Columns.Add("IDArticulo", GetType(String))
        mdtInforme.Columns.Add("IDTipo", GetType(String))
        mdtInforme.Columns.Add("IDFamilia", GetType(String))
        mdtInforme.Columns.Add("IDObra", GetType(Integer))
        mdtInforme.Columns.Add("Cantidad", GetType(Double))
        mdtInforme.Columns.Add("QTiempo", GetType(Double))
        mdtInforme.Columns.Add("Precio", GetType(Double))
        mdtInforme.Columns.Add("Importe", GetType(Double))
        mdtInforme.Columns.Add("TipoFactAlquiler", GetType(Integer))
        mdtInforme.Columns.Add("Lote", GetType(String))
        mdtInforme.Columns.Add("IDLineaAlbaranRetorno", GetType(Integer))
        mdtInforme.Columns.Add("IDLineaMaterial", GetType(Integer))
        mdtInforme.Columns.Add("ExcesoContador", GetType(Boolean))
        Dim dr As DataRow
        dr = mdtInforme.NewRow

        dr("IdFactura") = 0
        dr("IdLineaFactura") = 0

        dr("IDArticulo") = infoVencimiento.IDArticulo

        ' Type and family are looked up only when the maturity has an article. Otherwise they stay
        ' DBNull.
        If Length(infoVencimiento.IDArticulo) > 0 Then

            Dim articulo As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))() _
                                                   .GetEntity(infoVencimiento.IDArticulo)

            If Length(articulo.IDTipo) > 0 Then dr("IDTipo") = articulo.IDTipo
            If Length(articulo.IDFamilia) > 0 Then dr("IDFamilia") = articulo.IDFamilia
        End If

        dr("IDObra") = infoVencimiento.IDObra
        dr("Cantidad") = infoVencimiento.Qinterna
        dr("QTiempo") = infoVencimiento.QTiempo
        dr("Precio") = infoVencimiento.Precio
        dr("Importe") = infoVencimiento.Importe
        dr("TipoFactAlquiler") = infoVencimiento.TipoFactAlquiler
        dr("Lote") = infoVencimiento.Lote
        dr("ExcesoContador") = infoVencimiento.ExcesoContador
        ' Non-positive line ids are left as DBNull instead of being stored as 0.
        If infoVencimiento.IDLineaAlbaranRetorno > 0 Then dr("IdLineaAlbaranRetorno") = infoVencimiento.IDLineaAlbaranRetorno
        If infoVencimiento.IDLineaMaterial > 0 Then dr("IDLineaMaterial") = infoVencimiento.IDLineaMaterial

        mdtInforme.Rows.Add(dr)

        Return mdtInforme

    End Function

    ''' <summary>
    ''' Adds at most one tax line per distinct Agrupacion, placed after the existing rows. The
    ''' customer and billing columns come from the first row of that grouping in sort order.
    ''' </summary>
    <Task()> Public Shared Sub CalcularTasasResiduos(ByVal data As dataInformeVtosAlquiler, ByVal services As ServiceProvider)
        If Not data.dtInforme Is Nothing AndAlso data.dtInforme.Rows.Count > 0 Then
            Dim LastAgrupacion As String = String.Empty
            ' Select returns a sorted snapshot array, so the tax rows added inside the loop are
            ' not visited again.
            For Each linea As DataRow In data.dtInforme.Select("", "Agrupacion")
                ' LastAgrupacion starts empty, so a grouping whose value is an empty string never
                ' triggers a tax line.
                If linea("Agrupacion") <> LastAgrupacion Then
                    Dim ImporteTasa As Double = 0
                    LastAgrupacion = linea("Agrupacion") & String.Empty

                    ' The analysis receives a copy of the whole report, not only this grouping's
                    ' rows, and the live table is never exposed to it. The result comes back
                    ' through ImporteTasa and ArticuloTasa on the same object.
                    Dim dataAnalisisTasas As CalculoSegurosTasas.dataAnalisisTasas = New CalculoSegurosTasas.dataAnalisisTasas(data.dtInforme.Copy)
                    ProcessServer.ExecuteTask(Of CalculoSegurosTasas.dataAnalisisTasas)(AddressOf CalculoSegurosTasas.AnalisisTasas, dataAnalisisTasas, services)
                    ImporteTasa = dataAnalisisTasas.ImporteTasa

                    ' A tax line is added only when there is a positive amount and a tax article
                    ' to bill it under.
                    If ImporteTasa > 0 And Len(dataAnalisisTasas.ArticuloTasa) > 0 Then
                        Dim articulo As ArticuloInfo = services.GetService(Of EntityInfoCache(Of ArticuloInfo))() _
                                                   .GetEntity(dataAnalisisTasas.ArticuloTasa)
                        'buscamos el IVA
                        Dim DataIvaArticulo As New DataIvaArticuloCliente(linea("IDCliente"), dataAnalisisTasas.ArticuloTasa, 0)
                        Dim IDIva As String = ProcessServer.ExecuteTask(Of DataIvaArticuloCliente, String)(AddressOf GetIva, DataIvaArticulo, services)
                        Dim FactorIva As Double = 0
                        If Length(IDIva) > 0 Then
                            Dim TipoIva As TipoIvaInfo = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))() _
                                                   .GetEntity(IDIva)
                            FactorIva = TipoIva.Factor
                        End If

                        Dim DrNew As DataRow = data.dtInforme.NewRow
                        DrNew("IDArticulo") = dataAnalisisTasas.ArticuloTasa
                        DrNew("DescVencimiento") = articulo.DescArticulo
                        DrNew("DescArticulo") = articulo.DescArticulo
                        DrNew("QTiempo") = 1
                        DrNew("QInterna") = 1
                        DrNew("Precio") = ImporteTasa
                        DrNew("Dto1") = 0
                        DrNew("Importe") = xRound(ImporteTasa, data.RedondeoImp)
                        DrNew("ImpIva") = 0
                        DrNew("Agrupacion") = LastAgrupacion
                        DrNew("ImporteLineas") = DrNew("Importe")
                        DrNew("ImporteLineasIVA") = 0
                        ' Both VAT columns are 0 on the tax line, so ImporteTotal equals the
                        ' rounded Importe.
                        DrNew("ImporteTotal") = Nz(DrNew("ImporteLineas"), 0) + Nz(DrNew("ImporteLineasIVA"), 0)
                        DrNew("IDTipoIVA") = IDIva
                        DrNew("IDVencimiento") = 100000000
                        ' Address, bank and work fields are copied from the grouping's first row
                        ' so the new line prints with the same header data.
                        DrNew("RazonSocialCli") = linea("RazonSocialCli")
                        DrNew("DireccionSocial") = linea("DireccionSocial")
                        DrNew("CodPostalSocial") = linea("CodPostalSocial")
                        DrNew("PoblacionSocial") = linea("PoblacionSocial")
                        DrNew("ProvinciaSocial") = linea("ProvinciaSocial")
                        DrNew("CifCliente") = linea("CifCliente")
                        DrNew("RazonSocial") = linea("RazonSocial")
                        DrNew("Direccion") = linea("Direccion")
                        DrNew("CodPostal") = linea("CodPostal")
                        DrNew("Poblacion") = linea("Poblacion")
                        DrNew("Provincia") = linea("Provincia")
                        DrNew("IDCliente") = linea("IDCliente")
                        DrNew("FechaFactura") = linea("FechaFactura")
                        DrNew("DescTrabajo") = linea("DescTrabajo")
                        DrNew("DescEmpresa") = linea("DescEmpresa")
                        DrNew("DescCondicionPago") = linea("DescCondicionPago")
                        DrNew("IDBanco") = linea("IDBanco")
                        DrNew("Sucursal") = linea("Sucursal")
                        DrNew("DigitoControl") = linea("DigitoControl")
                        DrNew("NCuenta") = linea("NCuenta")
                        DrNew("DescFormaPago") = linea("DescFormaPago")
                        DrNew("Regalo") = linea("Regalo")
                        DrNew("IDObra") = linea("IDObra")
                        DrNew("NObra") = linea("NObra")
                        DrNew("DescObra") = linea("DescObra")
                        DrNew("IDAlbaran") = linea("IDAlbaran")
                        DrNew("TipoFactAlquiler") = 0
                        ' The row is added from its value array. Columns not assigned above stay
                        ' DBNull.
                        data.dtInforme.Rows.Add(DrNew.ItemArray)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sorts by IDObra, Agrupacion and IDTipoIva, then writes the same grouping totals into every
    ''' row of a group. The sums come from a copy taken before any row is overwritten. Reading from
    ''' the live table would re-add totals already written into earlier rows.
    ''' </summary>
    <Task()> Public Shared Sub CalcularTotales(ByVal data As dataInformeVtosAlquiler, ByVal services As ServiceProvider)
        If Not data.dtInforme Is Nothing AndAlso data.dtInforme.Rows.Count > 0 Then
            Dim dtLineaFactura As DataTable = data.dtInforme.Copy()
            Dim LastAgrupacion As String = String.Empty
            Dim LastObra As Integer
            Dim ImporteLineas As Double
            Dim ImporteLineasIva As Double
            For Each linea As DataRow In data.dtInforme.Select("", "IDObra, Agrupacion, IDTipoIva")

                ' LastObra starts at 0. Resetting LastAgrupacion on a new work forces the sum to
                ' be recalculated even when two works share a grouping value.
                If LastObra <> linea("IDObra") Then
                    LastObra = linea("IDObra")
                    LastAgrupacion = String.Empty
                End If
                If linea("Agrupacion") <> LastAgrupacion Then
                    ImporteLineas = 0
                    ImporteLineasIva = 0

                    Dim filter As New Filter
                    filter.Add(New StringFilterItem("Agrupacion", linea("Agrupacion")))
                    ' The filter uses only Agrupacion, so the sum includes rows of every work with
                    ' that grouping, not just the current IDObra.
                    Dim DrDatos() As DataRow = dtLineaFactura.Select(filter.Compose(New AdoFilterComposer))

                    For Each LineTotales As DataRow In DrDatos
                        ' Each value is rounded before it is added. For example, rows with
                        ' ImporteLineas 100 and 50 and VAT 21 and 10.5 give 150 and 31.5 for every
                        ' row of the group.
                        ImporteLineas += xRound(LineTotales("ImporteLineas"), data.RedondeoImp)
                        ImporteLineasIva += xRound(LineTotales("ImporteLineasIva"), data.RedondeoImp)
                    Next
                End If

                linea("ImporteLineas") = ImporteLineas
                linea("ImporteLineasIVA") = ImporteLineasIva
                ' ImpIVA is overwritten with the grouping's VAT, so each row's own VAT amount is
                ' lost after this task.
                linea("ImpIVA") = ImporteLineasIva
                ' Using the example above, each row of the group gets ImporteTotal 181.5.
                linea("ImporteTotal") = Nz(linea("ImporteLineas"), 0) + Nz(linea("ImporteLineasIVA"), 0)

                ' Updated on every row, so consecutive rows of one grouping reuse the sums
                ' computed on its first row.
                LastAgrupacion = linea("Agrupacion")

            Next
        End If
    End Sub

End Class
