' Builds billing rows for a rented-machine delivery-note line that is billed by meter readings.
' CalcularContadores sets a default billing period and loads each counter on the line. For each
' counter it calls ObtenerMedidas, which reads the counter history, sets the opening and closing
' readings, and may replace the period dates and return-note fields in data.infoCalculo. The
' difference between the two readings is billed as QTiempo. When excess billing is on and the
' daily average passes the counter's limit, the part above limit × days goes on a separate row
' with its own price. Rows come from NuevoVencimiento and are appended to data.dtVencimientos, and
' CalcularContadoresConArticulo runs after every counter.
Option Compare Text
Option Strict Off
Option Explicit On


Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports System.Resources
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Financiero
Partial Public Class CalculoFacturacion

#Region " Cálculo Albaranes Alquiler de Maquinaria "

#Region " Cálculo de Albaranes con tipo de facturación por Contadores "
    ''' <summary>
    ''' Works entirely through data. infoAlbaran supplies the line, price and discounts, and
    ''' infoCalculo is rebuilt here and then shared by all counters of the line. Because it is
    ''' shared, fields that ObtenerMedidas sets only conditionally, such as the return note, can
    ''' carry over from one counter to the next.
    ''' </summary>
    <Task()> Public Shared Sub CalcularContadores(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)
        Dim oDT As DataTable
        Dim oDTContador As DataTable
        Dim Filtro As Filter
        Dim oNewRowAux As DataRow
        Dim oDrContador As DataRow
        Dim TotalQAlquilada As Double

        Dim DiasTotales As Double
        Dim QDiaria As Double
        Dim bFacturarExceso As Boolean
        Dim bContadorDemasiadoGrande As Boolean
        Dim dblQExcesoContadores As Double
        Dim dblPrecioContadores As Double

        Dim strSeguimiento As String
        Dim strUdMedida As String
        Dim strDescArticulo As String
        Dim dtTarifaRegla As DataTable
        ' Replacing infoCalculo resets the trace text and all calculated quantities and dates for
        ' this call.
        data.infoCalculo = New dataCalculoFacturacion
        strSeguimiento = String.Empty
        strUdMedida = String.Empty
        strDescArticulo = String.Empty

        data.infoCalculo.Seguimiento = AdminData.GetMessageText("Tipo de facturación por Contadores.") & vbNewLine

        ' Excess is billed only when the line asks for it and the override flag does not turn it
        ' off.
        bFacturarExceso = data.infoAlbaran.FacturarPlusPorContadores And Not data.infoAlbaran.NoFacturarPlusContadores
        If bFacturarExceso Then
            data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText("Se factura exceso de contadores: Si.") & vbNewLine
        Else
            data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText("Se factura exceso de contadores: No.") & vbNewLine
        End If

        ' CDate(Nothing) is the default DateTime, so a line with no earlier invoice starts at the
        ' rental date. Otherwise it starts the day after the last invoice, for example 31 March
        ' gives 1 April. ObtenerMedidas may later overwrite this start date.
        If data.infoAlbaran.FechaUltimaFactura <> CDate(Nothing) Then
            data.infoCalculo.FechaDesdeFacturar = DateAdd("d", 1, data.infoAlbaran.FechaUltimaFactura)
        Else
            data.infoCalculo.FechaDesdeFacturar = data.infoAlbaran.FechaAlquiler
        End If

        ' The end date defaults to the calculation date. ObtenerMedidas moves it to the date of
        ' the last reading, or to the return date.
        data.infoCalculo.FechaHastaFacturar = data.ConstantesCalculo.FechaCalculo

        ' These trace lines record the default dates, before any counter's readings change them.
        data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText("Fecha de Inicio del Cálculo: ") & data.infoCalculo.FechaDesdeFacturar & vbNewLine
        data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText("Fecha de Fin del Cálculo: ") & data.infoCalculo.FechaHastaFacturar & vbNewLine

        Filtro = New Filter
        Filtro.Add(New NumberFilterItem("IDLineaAlbaran", data.infoAlbaran.IDLineaAlbaran))
        Filtro.Add(New BooleanFilterItem("NecesitaArtFacturacion", False))
        ' Limits the counters to the serial number stored in the line's Lote.
        Filtro.Add(New StringFilterItem("NSerie", data.infoAlbaran.Lote))

        oDT = (New DataEngine).Filter("vAlquilerContadoresLineasAlbaranConMedidas", Filtro)
        'Con esta funcion cargo los contadores. Carga todos menos los de Prev

        If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
            For Each oDrContador In oDT.Rows
                ' ObtenerMedidas reads IDContadorPrev from data, so it must be set before that
                ' call.
                data.IDContadorPrev = oDrContador("IDContadorPrev")

                ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf ObtenerMedidas, data, services)
                ' A counter with no readings leaves both values at 0, so nothing is billed for it.
                TotalQAlquilada = data.infoCalculo.QContadorFinal - data.infoCalculo.QContadorInicial

                If TotalQAlquilada > 0 Then
                    'Chequear y crear vencimientos por Tarifa_Regla
                    data.LimiteOcupacionDiaria = CDbl(Nz(oDrContador("LimiteOcupacionDiaria"), 0))
                    dblPrecioContadores = CDbl(Nz(oDrContador("PorcIncrementoPrecio"), 0))

                    data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText("Fecha primera medida analizada: ") & data.infoCalculo.FechaDesdeFacturar & vbNewLine
                    data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText("Fecha última medida analizada: ") & data.infoCalculo.FechaHastaFacturar & vbNewLine
                    ' Counts both ends of the period. For example, 1 to 10 April gives 10 days;
                    ' with 250 units that makes QDiaria 25.
                    DiasTotales = (DateDiff("d", data.infoCalculo.FechaDesdeFacturar, data.infoCalculo.FechaHastaFacturar) + 1)
                    QDiaria = 0
                    If DiasTotales > 0 Then
                        QDiaria = xRound(TotalQAlquilada / DiasTotales, 2)
                    End If


                    ' Only used for the unit and article descriptions in the trace. If no row is
                    ' found, the values from an earlier counter, or empty strings, are kept.
                    oDTContador = (New DataEngine).Filter("vAlquilerContador", New StringFilterItem("IDContadorPrev", oDrContador("IDContadorPrev")))

                    If Not oDTContador Is Nothing AndAlso oDTContador.Rows.Count > 0 Then
                        ' Appending String.Empty turns a DBNull description into an empty string.
                        strUdMedida = oDTContador.Rows(0)("DescUdMedida") & String.Empty
                        strDescArticulo = oDTContador.Rows(0)("DescArticulo")
                    End If

                    ' This row is added to dtVencimientos only in the excess branch below.
                    oNewRowAux = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataRow)(AddressOf NuevoVencimiento, data, services)


                    ' A non-empty asset description replaces the article description. The excess
                    ' branch later replaces it again.
                    If Length((data.infoAlbaran.DescActivo)) > 0 Then oNewRowAux("DescArticulo") = data.infoAlbaran.DescActivo
                    oNewRowAux("QInterna") = data.infoAlbaran.QServida
                    oNewRowAux("QTiempoIncidencias") = 0
                    oNewRowAux("Dto1") = data.infoAlbaran.Dto1

                    oNewRowAux("IDAlbaranRetorno") = data.infoCalculo.IDAlbaranRetorno
                    oNewRowAux("NAlbaranRetorno") = data.infoCalculo.NAlbaranRetorno
                    oNewRowAux("IdLineaAlbaranRetorno") = data.infoCalculo.IDLineaAlbaranRetorno
                    oNewRowAux("FechaHastaAlquiler") = data.infoCalculo.FechaHastaAlquiler

                    If bFacturarExceso Then
                        ' Example: a limit of 20 with a QDiaria of 25 counts as excess, while a
                        ' QDiaria of exactly 20 does not.
                        If data.LimiteOcupacionDiaria < QDiaria Then
                            strSeguimiento = AdminData.GetMessageText("Línea de Facturación del Exceso de Contadores.") & vbNewLine
                            strSeguimiento = strSeguimiento & AdminData.GetMessageText("Límite de Ocupación Diaria: ") & data.LimiteOcupacionDiaria & vbNewLine
                            strSeguimiento = strSeguimiento & AdminData.GetMessageText("Porcentaje de Incremento de Precio: ") & dblPrecioContadores & "%" & vbNewLine

                            ' Despite its name, this holds the quantity allowed at the normal
                            ' price: 10 days × 20 = 200.
                            dblQExcesoContadores = DiasTotales * data.LimiteOcupacionDiaria

                            strSeguimiento = strSeguimiento & AdminData.GetMessageText("Medida Inicial: ") & data.infoCalculo.QContadorInicial + dblQExcesoContadores & " " & strUdMedida & vbNewLine
                            strSeguimiento = strSeguimiento & AdminData.GetMessageText("Medida Final: ") & data.infoCalculo.QContadorFinal & " " & strUdMedida & vbNewLine

                            bContadorDemasiadoGrande = True
                            oNewRowAux("DescArticulo") = AdminData.GetMessageText("EXCESO CONTADORES: ") & strDescArticulo
                            ' The excess row starts its reading range after the allowed quantity.
                            ' In the example, an opening reading of 1000 and a closing reading of
                            ' 1250 give a range from 1200 to 1250.
                            oNewRowAux("QContadorInicial") = data.infoCalculo.QContadorInicial + dblQExcesoContadores
                            oNewRowAux("QContadorFinal") = data.infoCalculo.QContadorFinal

                            ' QTiempo is the excess only, 250 − 200 = 50 in the example.
                            oNewRowAux("QTiempo") = TotalQAlquilada - dblQExcesoContadores
                            oNewRowAux("QAFacturar") = oNewRowAux("Qinterna")
                            dtTarifaRegla = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataTable)(AddressOf ObtenerPrecioExcesoContadores, data, services)
                            If Not dtTarifaRegla Is Nothing AndAlso dtTarifaRegla.Rows.Count > 0 Then
                                ' With a fixed-amount rule, QTiempo of 1 makes the amount equal to
                                ' the rule's price, whatever the excess.
                                If dtTarifaRegla.Rows(0)("TipoImporteFijo") Then
                                    oNewRowAux("QTiempo") = 1
                                End If
                                oNewRowAux("Precio") = Nz(dtTarifaRegla.Rows(0)("Precio"), 0)
                                strSeguimiento = strSeguimiento & dtTarifaRegla.Rows(0)("Seguimiento") & String.Empty
                            Else
                                ' Without a rule, the line price is raised by the counter's
                                ' percentage. For example, 10 with 15% gives 11.5.
                                oNewRowAux("Precio") = data.infoAlbaran.Precio + (data.infoAlbaran.Precio * (dblPrecioContadores / 100))
                                strSeguimiento = strSeguimiento & AdminData.GetMessageText(" Precio definido en el contador de la máquina.")
                            End If


                            ' From here on TotalQAlquilada is the allowed quantity, so the normal
                            ' row below bills only the 200 units, not the full 250.
                            TotalQAlquilada = dblQExcesoContadores
                            ' QAlquilada = La cantidad de unidades que se alquilan es siempre 1, los que varia es QTiempo
                            Dim datosDto As New GeneralObras.datosAplicarDtos(Nz(oNewRowAux("Precio"), 0), Nz(oNewRowAux("QInterna"), 0), CDbl(Nz(oNewRowAux("QTiempo"), 0)), data.infoAlbaran.Dto1, data.infoAlbaran.Dto2, data.infoAlbaran.Dto3)
                            ' The amount comes from price, quantity, QTiempo and the line's three
                            ' discounts.
                            oNewRowAux("Importe") = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double)(AddressOf GeneralObras.AplicarDtos, datosDto, services)

                            ' Each row's trace is the shared calculation trace followed by the
                            ' trace for this row.
                            oNewRowAux("Seguimiento") = data.infoCalculo.Seguimiento & strSeguimiento
                            oNewRowAux("ExcesoContador") = True

                            data.dtVencimientos.Rows.Add(oNewRowAux)
                        End If

                    End If

                    ' TotalQAlquilada can be 0 here only after the excess branch, when the allowed
                    ' quantity is 0, so no normal row is needed. This is the only place where the
                    ' flag is cleared.
                    If TotalQAlquilada = 0 And bContadorDemasiadoGrande = True Then
                        bContadorDemasiadoGrande = False
                    Else

                        ' The normal row is built from a fresh NuevoVencimiento result.
                        oNewRowAux = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataRow)(AddressOf NuevoVencimiento, data, services)

                        If Length((data.infoAlbaran.DescActivo)) > 0 Then oNewRowAux("DescArticulo") = data.infoAlbaran.DescActivo
                        oNewRowAux("QInterna") = data.infoAlbaran.QServida
                        oNewRowAux("QTiempoIncidencias") = 0
                        oNewRowAux("Dto1") = data.infoAlbaran.Dto1

                        oNewRowAux("IDAlbaranRetorno") = data.infoCalculo.IDAlbaranRetorno
                        oNewRowAux("NAlbaranRetorno") = data.infoCalculo.NAlbaranRetorno
                        oNewRowAux("IdLineaAlbaranRetorno") = data.infoCalculo.IDLineaAlbaranRetorno
                        oNewRowAux("FechaHastaAlquiler") = data.infoCalculo.FechaHastaAlquiler

                        strSeguimiento = String.Empty

                        strSeguimiento = AdminData.GetMessageText("Medida Inicial: ") & data.infoCalculo.QContadorInicial & " " & strUdMedida & vbNewLine
                        ' The closing reading shown is opening + billed quantity. That is the real
                        ' closing reading only when no excess was split off.
                        strSeguimiento = strSeguimiento & AdminData.GetMessageText("Medida Final: ") & data.infoCalculo.QContadorInicial + TotalQAlquilada & " " & strUdMedida & vbNewLine
                        oNewRowAux("QContadorInicial") = data.infoCalculo.QContadorInicial
                        oNewRowAux("QContadorFinal") = data.infoCalculo.QContadorInicial + TotalQAlquilada
                        oNewRowAux("QTiempo") = TotalQAlquilada

                        ' The normal row always uses the unmodified line price.
                        oNewRowAux("Precio") = data.infoAlbaran.Precio


                        ' QAlquilada = La cantidad de unidades que se alquilan es siempre 1, los que varia es QTiempo
                        Dim datosDto As New GeneralObras.datosAplicarDtos(Nz(oNewRowAux("Precio"), 0), Nz(oNewRowAux("QInterna"), 0), CDbl(Nz(oNewRowAux("QTiempo"), 0)), data.infoAlbaran.Dto1, data.infoAlbaran.Dto2, data.infoAlbaran.Dto3)
                        oNewRowAux("Importe") = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double)(AddressOf GeneralObras.AplicarDtos, datosDto, services)

                        oNewRowAux("Seguimiento") = data.infoCalculo.Seguimiento & strSeguimiento

                        data.dtVencimientos.Rows.Add(oNewRowAux)
                    End If
                End If

                ' Runs for every counter, even one with nothing billed, while IDContadorPrev and
                ' infoCalculo still hold that counter's values.
                ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf CalcularContadoresConArticulo, data, services)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets QContadorInicial and QContadorFinal for the current line and counter in
    ''' data.IDContadorPrev. It also adjusts the period dates and return-note fields in infoCalculo,
    ''' which CalcularContadores reads right after.
    ''' </summary>
    <Task()> Public Shared Sub ObtenerMedidas(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)

        Dim Filtro As New Filter
        Dim oDT As DataTable
        Dim oDtRetorno As DataTable
        Dim oDTHists As DataTable

        Filtro.Add(New NumberFilterItem("IDLineaAlbaran", data.infoAlbaran.IDLineaAlbaran))
        Filtro.Add(New StringFilterItem("IDContadorPrev", data.IDContadorPrev))

        ' With no earlier invoice, all readings are sorted oldest first, so the first row is the
        ' earliest reading. With an earlier invoice, only readings up to the invoice date are kept
        ' and sorted newest first, so the first row is the last reading already invoiced.
        Dim sSelect2 As String = "Fecha ASC"
        If data.infoAlbaran.FechaUltimaFactura <> CDate(Nothing) Then
            Filtro.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.infoAlbaran.FechaUltimaFactura))
            sSelect2 = "Fecha DESC"
        End If

        ' Only Fecha and UltimaMedida are read from this query.
        oDTHists = (New DataEngine).Filter("tbPreventivoContadorHist", Filtro, "Fecha, UltimaMedida", sSelect2)

        ' Both readings are reset, so values left over from the previous counter never leak into
        ' this one.
        data.infoCalculo.QContadorInicial = 0
        data.infoCalculo.QContadorFinal = 0

        If Not oDTHists Is Nothing AndAlso oDTHists.Rows.Count > 0 Then

            data.infoCalculo.QContadorInicial = Nz(oDTHists.Rows(0)("UltimaMedida"), 0)

            If data.infoAlbaran.FechaUltimaFactura <> CDate(Nothing) Then
                ' This replaces the day-after date that CalcularContadores set, so the period
                ' starts on the invoice date itself.
                data.infoCalculo.FechaDesdeFacturar = data.infoAlbaran.FechaUltimaFactura
            Else
                data.infoCalculo.FechaDesdeFacturar = oDTHists.Rows(0)("Fecha")
            End If

        End If


        'Seleccionamos la Medida Actual del Contador
        Filtro.Clear()
        ' The same Filter object is reused after Clear, so every condition has to be added again.
        Filtro.Add(New NumberFilterItem("IDLineaAlbaran", data.infoAlbaran.IDLineaAlbaran))
        Filtro.Add(New StringFilterItem("IDContadorPrev", data.IDContadorPrev))
        Filtro.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.ConstantesCalculo.FechaCalculo))
        ' With no earlier invoice, this compares against the default DateTime, which leaves the
        ' start of the range effectively open.
        Filtro.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, data.infoAlbaran.FechaUltimaFactura))

        ' Sorting by date and then by history ID, both descending, picks the latest reading, even
        ' when several readings share the same date.
        oDT = AdminData.GetData("tbPreventivoContadorHist", Filtro, , "fecha desc, IDHistoricoContador desc")

        If Not oDT Is Nothing AndAlso oDT.Rows.Count > 0 Then
            ' A null reading falls back to Nothing, which becomes 0 for a numeric field.
            data.infoCalculo.QContadorFinal = Nz(oDT.Rows(0)("UltimaMedida"), Nothing)
            data.infoCalculo.FechaHastaFacturar = oDT.Rows(0)("Fecha")

            ' Identificamos si ha sido un retorno la ultima linea del contador y si es un retorno
            ' cogemos de la linea de retorno, la fecha como Fechafinalquiler.
            If Length(oDT.Rows(0)("IDLineaAlbaranRetorno")) > 0 Then

                ' The period end moves to the return only when the return note can also be found
                ' below; otherwise it stays at the reading date.
                data.infoCalculo.IDLineaAlbaranRetorno = oDT.Rows(0)("IDLineaAlbaranRetorno")

                ' Identificamos el albaran al que pertenece el retorno
                oDtRetorno = (New DataEngine).Filter("vAlbaranVentaLinea", New NumberFilterItem("IDLineaAlbaran", data.infoCalculo.IDLineaAlbaranRetorno))

                If Not oDtRetorno Is Nothing AndAlso oDtRetorno.Rows.Count > 0 Then
                    data.infoCalculo.IDAlbaranRetorno = oDtRetorno.Rows(0)("IDAlbaran")
                    data.infoCalculo.NAlbaranRetorno = oDtRetorno.Rows(0)("IDAlbaran")
                    ' The rental end date of the return line replaces the reading date as the end
                    ' of the period.
                    data.infoCalculo.FechaHastaFacturar = oDtRetorno.Rows(0)("FechaFinAlquiler")
                End If

            End If

        End If


    End Sub


#End Region

#End Region

End Class
