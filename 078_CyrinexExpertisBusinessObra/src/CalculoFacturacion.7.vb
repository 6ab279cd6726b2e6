' Builds billing due-date rows for delivery-note lines of materials billed without rental
' management, and turns calculated due dates into a report table. CalcularVentas reads the
' unbilled lines from a view. For each line it loads data.infoAlbaran and data.infoCalculo, then
' calls NuevoVencimiento, which fills a new row from those two objects. CalcularVentas then adds
' quantities, price, discounts and amount, and appends the row to the shared data.dtVencimientos.
' InformeVtosAlquiler pairs each due date with a matching pre-invoice line and writes one report
' row per pair into the schema from GetEstructuraInforme. It then runs the insurance, waste-tax
' and totals tasks over that table.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

Partial Public Class CalculoFacturacion

#Region " CalcularVentas "

    ''' <summary>
    ''' Appends one due date to data.dtVencimientos for each unbilled delivery-note line that passes
    ''' the filter. It returns nothing, so callers read the results from data.dtVencimientos, which
    ''' must already exist with the columns written below.
    ''' </summary>
    <Task()> Public Shared Sub CalcularVentas(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)

        ' Para llamadas desde configuraciones de Cliente
        Dim f As New Filter

        ' An optional caller filter, for example from a customer configuration, is combined with
        ' the fixed conditions that follow rather than replacing them.
        If Not data.f Is Nothing Then
            f.Add(data.f)
        End If
        'Solo trabajamos con alquiles de materiales y/o Venta.
        f.Add(New NumberFilterItem("TipoFactAlquiler", 0))
        ' Together with the TipoFactAlquiler = 0 condition, this keeps only lines that still have
        ' a positive quantity left to bill. A fully billed line, with QSinFacturar 0, never
        ' produces a due date.
        f.Add(New NumberFilterItem("QSinFacturar", FilterOperator.GraterThan, 0))

        ' When TenerEnCuenta is off, every customer qualifies regardless of billing day. When it
        ' is on, only customers whose DiaFacturacion equals data.Dia are kept.
        If data.TenerEnCuenta Then
            'Solo los clientes marcados.
            f.Add(New NumberFilterItem("DiaFacturacion", data.Dia))
        End If

        Dim dt As DataTable

        ' The rows come back ordered by IDAlbaran, so due dates are appended to dtVencimientos in
        ' delivery-note order.
        dt = New DataEngine().Filter("vAlquilerFacturacionAlbaranes", f, Nothing, "IDAlbaran", False, False)

        ' If no line matches, the method ends without touching dtVencimientos.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dr As DataRow, drNew As DataRow

            ' data.infoAlbaran and data.infoCalculo are replaced on every pass before
            ' NuevoVencimiento runs, because that method reads both and would otherwise copy the
            ' previous line's data.
            For Each dr In dt.Rows

                ' Cargamos los datos del albarán
                data.infoAlbaran = New dataAlbaran(dr)
                ' Creamos una nueva de datos informativos de cálculo
                data.infoCalculo = New dataCalculoFacturacion
                ' Establecemos los datos del cálculo

                data.infoCalculo.FechaDesdeAlquiler = CDate(dr("FechaAlbaran"))
                ' The billing period runs from the delivery-note date to the calculation date. The
                ' time fields of infoCalculo stay unset, so NuevoVencimiento leaves the time
                ' columns empty.
                data.infoCalculo.FechaDesdeFacturar = CDate(dr("FechaAlbaran"))
                data.infoCalculo.FechaHastaAlquiler = data.ConstantesCalculo.FechaCalculo
                data.infoCalculo.FechaHastaFacturar = data.ConstantesCalculo.FechaCalculo

                ' Creamos el vencimiento
                drNew = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataRow)(AddressOf NuevoVencimiento, data, services)

                ' This overwrites the IDArticulo that NuevoVencimiento copied from infoAlbaran
                ' with the view row's value.
                drNew("IDArticulo") = dr("IDArticulo")
                ' QInterna and QAFacturar are both taken from the unbilled quantity.
                drNew("QInterna") = dr("QSinFacturar")
                drNew("QAFacturar") = dr("QSinFacturar")
                ' One time unit and no incidents, consistent with the 1 passed as the third
                ' argument when the amount is computed below. For example, Precio 10 and
                ' QSinFacturar 5 are passed with that 1 and the three discounts.
                drNew("QTiempo") = 1
                drNew("QTiempoIncidencias") = 0
                drNew("Precio") = dr("Precio")
                drNew("Dto1") = dr("Dto1")
                drNew("Dto2") = dr("Dto2")
                drNew("Dto3") = dr("Dto3")

                ' Determinamos el importe
                Dim o As New GeneralObras.datosAplicarDtos(CDbl(dr("Precio")), CDbl(dr("QSinFacturar")), 1, CDbl(dr("Dto1")), CDbl(dr("Dto2")), CDbl(dr("Dto3")))
                ' The amount is computed from price, unbilled quantity and the three discounts
                ' by GeneralObras.AplicarDtos.
                drNew("Importe") = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double)(AddressOf GeneralObras.AplicarDtos, o, services)

                ' The tracking text is localised through AdminData and ends with a line break, so
                ' later text can be appended on its own line.
                drNew("Seguimiento") = AdminData.GetMessageText("Facturación por materiales sin gestión de alquiler.") & vbNewLine
                ' The row only becomes part of the table here. NuevoVencimiento creates it with
                ' NewRow but does not add it.
                data.dtVencimientos.Rows.Add(drNew)
            Next
        End If

    End Sub

#End Region

#Region " Tareas Génericas "

    ''' <summary>
    ''' Returns a detached row with the dtVencimientos schema, filled from data.infoAlbaran,
    ''' data.infoCalculo and data.ConstantesCalculo. All three must be set before the call, and the
    ''' caller is responsible for adding the row to the table.
    ''' </summary>
    <Task()> Public Shared Function NuevoVencimiento(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As DataRow
        Dim dr As DataRow = data.dtVencimientos.NewRow

        dr("IDObra") = data.infoAlbaran.IDObra
        dr("NObra") = data.infoAlbaran.NObra
        dr("IDTrabajo") = data.infoAlbaran.IDTrabajo
        dr("CodTrabajo") = data.infoAlbaran.CodTrabajo
        dr("PedidoCliente") = data.infoAlbaran.PedidoCliente

        ' Ordinary due dates copy the delivery-note line, material line and structure identifiers.
        ' Job material billing (data.Trabajo) copies only the billing type from infoCalculo, using
        ' 0 when it is null.
        If Not data.Trabajo Then
            dr("IDLineaMaterial") = data.infoAlbaran.IDLineaMaterial
            dr("TipoFactAlquiler") = data.infoAlbaran.TipoFactAlquiler
            dr("ConsumoAlquiler") = data.infoAlbaran.ConsumoAlquiler

            dr("IDAlbaran") = data.infoAlbaran.IDAlbaran
            dr("NAlbaran") = data.infoAlbaran.NAlbaran
            dr("IDLineaAlbaran") = data.infoAlbaran.IDLineaAlbaran

            dr("Lote") = data.infoAlbaran.Lote
            dr("Regalo") = data.infoAlbaran.Regalo

            'Para ESTRUCTURA
            dr("IDLineaMaterialEstruAlq") = data.infoAlbaran.IDLineaMaterialEstruAlq
            dr("IDMaterialEstruAlq") = data.infoAlbaran.IDMaterialEstruAlq
        Else
            'Para FACTURACIÓN TRABAJO MATERIAL
            dr("TipoFactAlquiler") = Nz(data.infoCalculo.TipoFactAlquiler, 0)
        End If

        dr("IDCliente") = data.infoAlbaran.IDCliente

        ' The customer description comes from the EntityInfoCache service, so that cache must be
        ' registered in services for this task to work.
        Dim serviceCache As EntityInfoCache(Of ClienteInfo) = services.GetService(Of EntityInfoCache(Of ClienteInfo))
        Dim infoCliente As ClienteInfo = serviceCache.GetEntity(data.infoAlbaran.IDCliente)
        dr("DescCliente") = infoCliente.DescCliente
        dr("ClienteGenerico") = data.infoAlbaran.ClienteGenerico

        'Campos siempre a 0 porque solo se carga un vencimiento por factura: Sin especial ,DiasMinimosArticulo,IDServicioMaterial y Sin Fact Dias Minimos.
        dr("Especial") = 0
        ' Dates are always copied. Each time column below is written only when its time value
        ' differs from the default Date.
        dr("FechaDesdeFacturar") = data.infoCalculo.FechaDesdeFacturar

        ' CDate(Nothing) is the default Date value, so an unset time leaves the column untouched.
        ' A set time is stored as 24-hour text, for example 14:05 becomes "14:05:00".
        If data.infoCalculo.HoraDesdeFacturar <> CDate(Nothing) Then dr("HoraDesdeFacturar") = Format(data.infoCalculo.HoraDesdeFacturar, "HH:mm:ss")

        dr("FechaDesdeAlquiler") = data.infoCalculo.FechaDesdeAlquiler

        If data.infoCalculo.HoraAlquiler <> CDate(Nothing) Then dr("HoraDesdeAlquiler") = Format(data.infoCalculo.HoraAlquiler, "HH:mm:ss")

        dr("FechaHastaFacturar") = data.infoCalculo.FechaHastaFacturar
        If data.infoCalculo.HoraHastaFacturar <> CDate(Nothing) Then dr("HoraHastaFacturar") = Format(data.infoCalculo.HoraHastaFacturar, "HH:mm:ss")

        dr("FechaHastaAlquiler") = data.infoCalculo.FechaHastaAlquiler

        If data.infoCalculo.HoraRetorno <> CDate(Nothing) Then dr("HoraHastaAlquiler") = Format(data.infoCalculo.HoraRetorno, "HH:mm:ss")

        ' The due date is always the calculation date, whatever the billing period.
        dr("FechaVencimiento") = data.ConstantesCalculo.FechaCalculo

        ' Introducimos los datos del artículo y el tratamiento logístico
        dr("IDArticulo") = data.infoAlbaran.IDArticulo
        ' The description from the delivery note is used only when the new row does not already
        ' carry one.
        If Length(dr("DescArticulo")) = 0 Then dr("DescArticulo") = data.infoAlbaran.DescArticulo

        dr("IdCentroGestion") = data.infoAlbaran.IDCentroGestion

        ' Información de la cabecera del albarán
        dr("IDFormaPago") = data.infoAlbaran.IDFormaPago
        ' Payment conditions, VAT type, currency and exchange rates are taken from the
        ' delivery-note header so that the future invoice inherits them.
        dr("IDCondicionPago") = data.infoAlbaran.IDCondicionPago
        dr("IDDiaPago") = data.infoAlbaran.IDDiaPago
        dr("IDTipoIVA") = data.infoAlbaran.IDTipoIVA
        dr("IDMoneda") = data.infoAlbaran.IDMoneda
        dr("CambioA") = data.infoAlbaran.CambioA
        dr("CambioB") = data.infoAlbaran.CambioB

        ' Facturación Mínima entre albaranes
        dr("FactDiasMinimosObra") = data.infoCalculo.FacturarDiasMinimos
        ' Inicializamos el exceso de contador al valor 0
        dr("ExcesoContador") = 0

        ' ExcesoContador is set to 0 before return, so later steps start counter excess from zero.
        Return dr

    End Function

#End Region

#Region " Informes de Alquiler "

    ''' <summary>
    ''' Builds the report rows from data.dtVencimientos and returns data.dtInforme. When there are
    ''' no due dates, dtInforme is not rebuilt and whatever it already held is returned. When no
    ''' pre-invoices match data.f, it is returned with the schema but no rows.
    ''' </summary>
    <Task()> Public Shared Function InformeVtosAlquiler(ByVal data As dataInformeVtosAlquiler, ByVal services As ServiceProvider) As DataTable

        If Not data.dtVencimientos Is Nothing AndAlso data.dtVencimientos.Rows.Count > 0 Then

            Dim nVto As Integer
            ' Obtenemos la estructura del dataset de Informes
            data.dtInforme = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CalculoFacturacion.GetEstructuraInforme, Nothing, services)

            ' Pre-invoice lines are read with the caller's filter data.f. They act as the source
            ' of descriptive, address and bank data for each report row.
            Dim dtPre As DataTable = New DataEngine().Filter("vNegPrefacturaObra", data.f, Nothing, Nothing, False, False)
            'Recogemos las preFacturas anteriores obra-Trabajo-alb-lin

            If Not dtPre Is Nothing AndAlso dtPre.Rows.Count > 0 Then
                Dim drW As DataRow
                Dim drVto As DataRow
                Dim drBusquedaPre As DataRow()
                Dim flt As Filter
                Dim infoTipoIva As TipoIvaInfo
                Dim fctorIVA As Double

                ' Due dates are visited sorted by obra, job code and delivery note, so the
                ' IDVencimiento numbering follows that order.
                For Each drVto In data.dtVencimientos.Select("", "IDObra, CodTrabajo, IDAlbaran")
                    flt = New Filter
                    flt.Add(New NumberFilterItem("IDTrabajo", drVto("IDTrabajo")))

                    ' When the due date has a delivery-note line, the match must share both job
                    ' and line. Otherwise it is matched by job alone.
                    If Length(drVto("IDLineaAlbaran")) > 0 Then flt.Add(New NumberFilterItem("IDLineaAlbaran", drVto("IDLineaAlbaran")))

                    ' The filter is composed into an ADO expression so it can be used with
                    ' DataTable.Select on the pre-invoices already loaded in memory.
                    drBusquedaPre = dtPre.Select(flt.Compose(New AdoFilterComposer))
                    ' Due dates without a matching pre-invoice produce no report row and do not
                    ' consume a number. When several pre-invoice lines match, only the first is
                    ' used.
                    If drBusquedaPre.Length > 0 Then
                        ' Si se cumplen las condiciones, actualizamos los datos del vencimiento y de la prefactura
                        data.infoVencimiento = New dataVencimiento(drVto)
                        ' Datos de la linea de Prefactura (HeredamosTodos los datos).
                        data.infoPrefactura = New dataPrefactura(drBusquedaPre(0))

                        ' nVto starts at 0 and increases only for matched due dates, so numbers
                        ' run 1, 2, 3 with no gaps.
                        nVto = nVto + 1

                        ' Creamos un nuevo registro para el informe
                        drW = data.dtInforme.NewRow

                        ' Datos de la cabecera del trabajo
                        drW("IDObra") = data.infoVencimiento.IDObra
                        drW("NObra") = data.infoVencimiento.NObra
                        drW("DescObra") = data.infoPrefactura.DescObra
                        drW("CodTrabajo") = data.infoVencimiento.CodTrabajo
                        drW("IDAlbaran") = data.infoVencimiento.IDAlbaran
                        drW("Agrupacion") = data.infoPrefactura.AgrupacionDelCliente
                        drW("IDArticulo") = data.infoVencimiento.IDArticulo

                        ' Datos del vencimiento a facturar
                        drW("IDVencimiento") = nVto
                        drW("DescVencimiento") = data.infoVencimiento.DescArticulo
                        drW("DescArticulo") = data.infoVencimiento.DescArticulo

                        drW("AgrupFacturaObra") = data.infoPrefactura.AgrupFacturaObra

                        drW("RazonSocialCli") = data.infoPrefactura.RazonSocialCli
                        drW("DireccionSocial") = data.infoPrefactura.DireccionSocial
                        drW("CodPostalSocial") = data.infoPrefactura.CodPostalSocial
                        drW("PoblacionSocial") = data.infoPrefactura.PoblacionSocial
                        drW("ProvinciaSocial") = data.infoPrefactura.ProvinciaSocial

                        drW("CifCliente") = data.infoPrefactura.CifCliente

                        drW("RazonSocial") = data.infoPrefactura.RazonSocialFacturacionAux
                        drW("Direccion") = data.infoPrefactura.DireccionAux
                        drW("CodPostal") = data.infoPrefactura.CodPOstalAux
                        drW("Poblacion") = data.infoPrefactura.PoblacionAux
                        drW("Provincia") = data.infoPrefactura.ProvinciaAux

                        'Para saber cual es el cliente en la facturación de Cliente
                        drW("IDCliente") = data.infoVencimiento.IDCliente
                        drW("FechaFactura") = data.infoVencimiento.FechaVencimiento


                        ' Datos de la linea de Facturas Agrupadas
                        drW("DescTrabajo") = data.infoPrefactura.DescTrabajo
                        If data.infoVencimiento.IDLineaAlbaran > 0 Then
                            ' The job description is replaced by the customer order number of the
                            ' delivery-note line when that line is found. Otherwise the
                            ' pre-invoice job description stays.
                            Dim dttrab As DataTable = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDLineaAlbaran", data.infoVencimiento.IDLineaAlbaran), Nothing, "PedidoCliente")
                            If Not dttrab Is Nothing AndAlso dttrab.Rows.Count > 0 Then
                                drW("DescTrabajo") = dttrab.Rows(0)("PedidoCliente")
                            End If
                        End If

                        ' Y además datos propios
                        drW("DescEmpresa") = data.infoPrefactura.DescEmpresa
                        ' Información de pago
                        drW("DescCondicionPago") = data.infoPrefactura.DescCondicionPago
                        drW("IDBanco") = data.infoPrefactura.IDBanco
                        drW("Sucursal") = data.infoPrefactura.Sucursal
                        drW("DigitoControl") = data.infoPrefactura.DigitoControl
                        drW("Ncuenta") = data.infoPrefactura.NCuenta
                        drW("DescFormaPago") = data.infoPrefactura.DescFormaPago

                        drW("Qinterna") = data.infoVencimiento.Qinterna
                        drW("QTiempo") = data.infoVencimiento.QTiempo
                        drW("Regalo") = data.infoVencimiento.Regalo


                        ' The start date is written only when it has a value, so the typed Date
                        ' column is otherwise left null.
                        If Length(data.infoVencimiento.FechaDesdeAlquiler) > 0 Then
                            drW("FechaDesdeAlquiler") = data.infoVencimiento.FechaDesdeAlquiler
                        End If

                        ' With minimum-days billing, the earlier rental end is shown. For example,
                        ' rental ending on the 10th and billing on the 15th shows the 10th. In
                        ' every other case the billing end date is shown.
                        If data.infoVencimiento.FactDiasMinimosObra AndAlso data.infoVencimiento.FechaHastaAlquiler < data.infoVencimiento.FechaHastaFacturar Then
                            drW("FechaHastaAlquiler") = data.infoVencimiento.FechaHastaAlquiler
                        Else
                            drW("FechaHastaAlquiler") = data.infoVencimiento.FechaHastaFacturar
                        End If


                        drW("Precio") = data.infoVencimiento.Precio
                        drW("Dto1") = data.infoVencimiento.Dto1
                        drW("TipoFactAlquiler") = data.infoVencimiento.TipoFactAlquiler

                        ' A zero exchange rate A forces the displayed amount to 0. Otherwise the
                        ' amount is rounded to RedondeoImp decimals.
                        If data.infoVencimiento.CambioA <> 0 Then
                            drW("Importe") = xRound(data.infoVencimiento.Importe, CInt(data.RedondeoImp))
                        Else
                            drW("Importe") = 0
                        End If

                        'Para sacar los importes con IVA en el caso de que haya un IVA diferente al de la fact.
                        drW("IDTipoIva") = data.infoVencimiento.IDTipoIva
                        ' The factor is reset for each row so that a row without a VAT type does
                        ' not reuse the previous row's rate.
                        fctorIVA = 0
                        If Length(drW("IDTipoIVA")) > 0 Then
                            Dim serviceCache As EntityInfoCache(Of TipoIvaInfo) = services.GetService(Of EntityInfoCache(Of TipoIvaInfo))
                            infoTipoIva = serviceCache.GetEntity(drW("IDTipoIVA"))
                            fctorIVA = infoTipoIva.Factor
                        End If
                        ' Calculamos el importe de Iva
                        drW("ImpIva") = (drW("Importe") * fctorIVA) / 100

                        ' ImporteLineas is rounded from the due-date amount without the
                        ' exchange-rate check. With CambioA 0, the total is therefore the rounded
                        ' line amount plus zero VAT, while Importe shows 0.
                        drW("ImporteLineas") = xRound(data.infoVencimiento.Importe, CInt(data.RedondeoImp))
                        drW("ImporteLineasIva") = drW("ImpIva")
                        drW("Importetotal") = drW("ImporteLineas") + drW("ImpIva")

                        drW("IDLineaMaterial") = data.infoVencimiento.IDLineaMaterial
                        drW("IdLineaAlbaranRetorno") = data.infoVencimiento.IDLineaAlbaranRetorno
                        drW("Lote") = data.infoVencimiento.Lote

                        ' Aplicamos la nueva fila
                        data.dtInforme.Rows.Add(drW)

                        ' Aplicamos los seguros para el informe
                        ProcessServer.ExecuteTask(Of dataInformeVtosAlquiler)(AddressOf IncluirSegurosEnVtos, data, services)

                    End If

                Next

                ' Calculamos las tasas de Residuos
                ProcessServer.ExecuteTask(Of dataInformeVtosAlquiler)(AddressOf CalcularTasasResiduos, data, services)
                ' Totals run after the waste taxes, so that any rows or amounts those taxes add to
                ' dtInforme are included.
                ProcessServer.ExecuteTask(Of dataInformeVtosAlquiler)(AddressOf CalcularTotales, data, services)

            End If
        End If

        ' Callers receive the same table that is stored in data.dtInforme.
        Return data.dtInforme

    End Function

#End Region

    ''' <summary>
    ''' Returns a new, empty report table each time and ignores its data argument. Some column names
    ''' differ only in letter case from the names written in InformeVtosAlquiler, such as IdAlbaran
    ''' and IDAlbaran. Those writes still work because DataTable name lookup falls back to a
    ''' case-insensitive match.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraInforme(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("IDObra", GetType(Integer))
        dt.Columns.Add("NObra", GetType(String))
        dt.Columns.Add("DescObra", GetType(String))
        dt.Columns.Add("CodTrabajo", GetType(String))
        dt.Columns.Add("IdAlbaran", GetType(Integer))
        dt.Columns.Add("IdArticulo", GetType(String))
        dt.Columns.Add("DescVencimiento", GetType(String))
        dt.Columns.Add("DescArticulo", GetType(String))
        dt.Columns.Add("Dto1", GetType(Double))
        dt.Columns.Add("Precio", GetType(Double))
        dt.Columns.Add("Importe", GetType(Double))
        dt.Columns.Add("TipoFactAlquiler", GetType(Integer))
        dt.Columns.Add("Agrupacion", GetType(String))
        dt.Columns.Add("ImpIVA", GetType(Double))
        dt.Columns.Add("IDVencimiento", GetType(Integer))
        dt.Columns.Add("AgrupFacturaObra", GetType(Integer))
        dt.Columns.Add("RazonSocialCli", GetType(String))
        dt.Columns.Add("DireccionSocial", GetType(String))
        dt.Columns.Add("CodPostalSocial", GetType(String))
        dt.Columns.Add("poblacionSocial", GetType(String))
        dt.Columns.Add("ProvinciaSocial", GetType(String))
        dt.Columns.Add("CifCliente", GetType(String))
        dt.Columns.Add("RazonSocial", GetType(String))
        dt.Columns.Add("Direccion", GetType(String))
        dt.Columns.Add("CodPostal", GetType(String))
        dt.Columns.Add("Poblacion", GetType(String))
        dt.Columns.Add("Provincia", GetType(String))
        dt.Columns.Add("IDCliente", GetType(String))
        dt.Columns.Add("QInterna", GetType(Double))
        dt.Columns.Add("QTiempo", GetType(Double))
        ' Date columns are typed, so the report can only hold real dates or nulls in them.
        dt.Columns.Add("FechaHastaAlquiler", GetType(Date))
        dt.Columns.Add("FechaDesdeAlquiler", GetType(Date))
        dt.Columns.Add("FechaFactura", GetType(Date))
        dt.Columns.Add("DescTrabajo", GetType(String))
        dt.Columns.Add("DescCondicionPago", GetType(String))
        dt.Columns.Add("DescFormaPago", GetType(String))
        dt.Columns.Add("DescEmpresa", GetType(String))
        dt.Columns.Add("IdBanco", GetType(String))
        dt.Columns.Add("Sucursal", GetType(String))
        dt.Columns.Add("DigitoControl", GetType(String))
        dt.Columns.Add("Ncuenta", GetType(String))
        dt.Columns.Add("ImporteLineas", GetType(Double))
        dt.Columns.Add("ImporteLineasIva", GetType(Double))
        dt.Columns.Add("ImporteTotal", GetType(Double))
        dt.Columns.Add("IdTipoIVa", GetType(String))
        dt.Columns.Add("Regalo", GetType(Boolean))
        dt.Columns.Add("IdLineaMaterial", GetType(Integer))
        dt.Columns.Add("IdLineaAlbaranRetorno", GetType(Integer))
        dt.Columns.Add("Lote", GetType(String))
        ' ExcesoContador is declared here as Boolean but InformeVtosAlquiler does not write it, so
        ' it remains null unless a later task sets it.
        dt.Columns.Add("ExcesoContador", GetType(Boolean))
        Return dt
    End Function

End Class
