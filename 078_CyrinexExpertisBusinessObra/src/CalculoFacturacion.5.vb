Option Compare Text

Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DAL.AdminData

Partial Public Class CalculoFacturacion

#Region "Cálculo Exceso Contadores"

    <Task()> Public Shared Sub CalcularExcesoContadores(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)

        Dim QServidaExceso As Double
        Dim VencimientoPendiente As Boolean
        Dim drVencimiento As DataRow
        Dim MedidaExceso As Double

        Dim MedidaAFacturar As Double
        Dim LimiteOcupDiariaPactada As Double
        Dim MedidasXLimiteOcupacion As Double
        Dim PorcIncremento As Double
        Dim dtExceso As DataTable
        Dim rwExceso As DataRow
        Dim fExceso As Filter
        Dim DtoExceso As GeneralObras.datosAplicarDtos
        Dim dtMaquinaExceso As DataTable
        Dim SeguimientoExceso As String
        Dim PrecioExceso As DataTable
        Dim TipoFactExceso As Boolean
        Dim MaquinaExceso As String = String.Empty
        Dim DescMaquinaExceso As String = String.Empty

        ' This assignment replaces whatever trace text data already held, and everything below
        ' appends to it. When called from CalcularRestosYSinRetorno, the billing line there has
        ' already copied the previous trace, so it is not lost.
        data.infoCalculo.Seguimiento = AdminData.GetMessageText("Tipo de facturación por Contadores.") & ControlChars.CrLf
        ' ¿Se factura el exceso de contadores? El cálculo del exceso de contadores
        ' no depende de si la máquina tiene retorno o no
        If data.infoAlbaran.FacturarPlusPorContadores = True And data.infoAlbaran.NoFacturarPlusContadores = False Then
            data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Se factura exceso de contadores: Si.") & ControlChars.CrLf
        Else
            data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Se factura exceso de contadores: No.") & ControlChars.CrLf
            ' Leaves without adding any line. The trace keeps only the header and the "No"
            ' message.
            Exit Sub
        End If

        data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Fecha de Inicio del Cálculo: ") & data.infoCalculo.FechaDesdeFacturar & ControlChars.CrLf
        data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Fecha de Fin del Cálculo: ") & data.infoCalculo.FechaHastaFacturar & ControlChars.CrLf

        ' Medidas del Exceso de Contadores
        fExceso = New Filter
        fExceso.Add(New NumberFilterItem("IDLineaAlbaran", data.infoAlbaran.IDLineaAlbaran))
        ' Returns one row per counter linked to this delivery-note line. If the result is Nothing
        ' or empty, no excess is billed.
        dtExceso = New BE.DataEngine().Filter("vCIAlquilerExcesoContadores", fExceso)
        If Not dtExceso Is Nothing AndAlso dtExceso.Rows.Count > 0 Then
            For Each rwExceso In dtExceso.Rows
                ' ObtenerMedidas receives only data, so the counter id has to be stored in data
                ' before the call.
                data.IDContadorPrev = rwExceso("IDContadorPrev")
                ' Buscar el contador del Exceso 
                ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf ObtenerMedidas, data, services)
                ' Only readings that went up are considered. A zero or negative difference skips
                ' this counter.
                QServidaExceso = data.infoCalculo.QContadorFinal - data.infoCalculo.QContadorInicial
                If QServidaExceso > 0 Then
                    ' existe medida de Exceso de Contadores
                    data.LimiteOcupacionDiaria = Nz(rwExceso("LimiteOcupacionDiaria"), 0)
                    PorcIncremento = Nz(rwExceso("PorcIncrementoPrecio"), 0)
                    ' Se crea el vencimiento del exceso de contadores
                    ' La fecha desde Facturar se utiliza al recogerla en la propiedad MedidaContadorInicio y se va corriendo
                    data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Fecha primera medida analizada: ") & data.infoCalculo.FechaDesdeFacturar & ControlChars.CrLf
                    data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Fecha última medida analizada: ") & data.infoCalculo.FechaHastaFacturar & ControlChars.CrLf
                    ' Para calcular las medidas máximas con un limite de ocupación diaria hay que calcular el % que la medida supera
                    ' al limite y multiplicar ese % por el precio del exceso
                    LimiteOcupDiariaPactada = data.infoCalculo.QTiempo
                    MedidaExceso = 0
                    If LimiteOcupDiariaPactada <> 0 Then
                        ' Average use per day, rounded to 2 decimals. For example, 45 hours over 5
                        ' days gives 9.00. If the day count is 0, this stays 0 and no excess is
                        ' found unless the limit is negative.
                        MedidaExceso = xRound(QServidaExceso / LimiteOcupDiariaPactada, 2)
                    End If
                    ' Strict comparison, so use exactly at the agreed limit is not billed.
                    If data.LimiteOcupacionDiaria < MedidaExceso Then
                        ' existe exceso de contadores 
                        ' La QInterna se referencia al vencimiento tipo de la máquina para que obtenga un precio
                        dtMaquinaExceso = New BE.DataEngine().Filter("vAlquilerContador", New StringFilterItem("IDContadorPrev", rwExceso("IDContadorPrev")))
                        If Not dtMaquinaExceso Is Nothing AndAlso dtMaquinaExceso.Rows.Count > 0 Then
                            ' Appending String.Empty turns a DBNull unit into an empty string for
                            ' the trace text.
                            MaquinaExceso = dtMaquinaExceso.Rows(0)("DescUdMedida") & String.Empty
                            DescMaquinaExceso = dtMaquinaExceso.Rows(0)("DescArticulo")
                        End If
                        drVencimiento = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataRow) _
                        (AddressOf NuevoVencimiento, data, services)
                        ' Si se definió una descripción del artículo de Alquiler, asignársela al vencimiento.
                        If Length(data.infoAlbaran.DescActivo) > 0 Then
                            drVencimiento("DescArticulo") = data.infoAlbaran.DescActivo
                        End If
                        ' Se crea un vencimiento para el Exceso de Contadores
                        drVencimiento("QInterna") = data.infoAlbaran.QServida
                        drVencimiento("QTiempoIncidencias") = 0
                        drVencimiento("Dto1") = data.infoAlbaran.Dto1
                        drVencimiento("IDAlbaranRetorno") = data.infoCalculo.IDAlbaranRetorno
                        drVencimiento("NAlbaranRetorno") = data.infoCalculo.NAlbaranRetorno
                        drVencimiento("IdLineaAlbaranRetorno") = data.infoCalculo.IDLineaAlbaranRetorno
                        drVencimiento("FechaHastaAlquiler") = data.infoCalculo.FechaHastaAlquiler
                        SeguimientoExceso = AdminData.GetMessageText("Línea de Facturación del Exceso de Contadores.") & ControlChars.CrLf
                        SeguimientoExceso &= AdminData.GetMessageText("Límite de Ocupación Diaria: ") & data.LimiteOcupacionDiaria & ControlChars.CrLf
                        SeguimientoExceso &= AdminData.GetMessageText("Porcentaje de Incremento de Precio: ") & PorcIncremento & "%" & ControlChars.CrLf
                        ' Cálculo de medidas/horas
                        MedidasXLimiteOcupacion = LimiteOcupDiariaPactada * data.LimiteOcupacionDiaria
                        ' Inicial = Medida anterior del albarán + Medidas Máximas disponibles con Límite de Ocupación Diaria Pactado
                        SeguimientoExceso &= AdminData.GetMessageText("Medida Inicial: ") & data.infoCalculo.QContadorInicial + MedidasXLimiteOcupacion & " " &
                            MaquinaExceso & ControlChars.CrLf
                        ' Final = Medida actual
                        SeguimientoExceso &= AdminData.GetMessageText("Medida Final: ") & data.infoCalculo.QContadorFinal & " " & MaquinaExceso &
                            ControlChars.CrLf

                        VencimientoPendiente = True
                        drVencimiento("DescArticulo") = AdminData.GetMessageText("EXCESO CONTADORES: ") & DescMaquinaExceso
                        ' The billed range starts after the allowance. For example, with readings
                        ' of 100 and 145 it runs from 140 to 145.
                        drVencimiento("QContadorInicial") = data.infoCalculo.QContadorInicial + MedidasXLimiteOcupacion
                        drVencimiento("QContadorFinal") = data.infoCalculo.QContadorFinal
                        ' Only the units above the allowance: 45 - 40 = 5.
                        drVencimiento("QTiempo") = QServidaExceso - MedidasXLimiteOcupacion
                        ' Must follow the QInterna assignment above, since it copies that value.
                        drVencimiento("QAFacturar") = drVencimiento("QInterna")
                        ' El precio del Exceso de contadores se calcula definiendo una prelinea
                        PrecioExceso = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataTable) _
                        (AddressOf ObtenerPrecioExcesoContadores, data, services)
                        If PrecioExceso IsNot Nothing AndAlso PrecioExceso.Rows.Count > 0 Then
                            TipoFactExceso = PrecioExceso.Rows(0)("TipoImporteFijo")

                            If TipoFactExceso Then
                                ' A fixed-amount price ignores the number of excess units. This
                                ' override must happen before Importe is calculated below.
                                drVencimiento("QTiempo") = 1
                            End If

                            drVencimiento("Precio") = Nz(PrecioExceso.Rows(0)("Precio"), 0)
                            SeguimientoExceso &= (PrecioExceso.Rows(0)("Seguimiento") & String.Empty)
                        Else
                            ' No se ha podido calcular el exceso de contadores mendiante la prelegislación, se obtiene el precio
                            ' dividiendo el precio del alquiler entre el Límite de Ocupación Diaria
                            If data.LimiteOcupacionDiaria <> 0 Then
                                ' Fallback price per unit: rental price / daily limit, raised by
                                ' the percentage. For example, 80 / 8 * 1.25 = 12.5. A zero limit
                                ' skips the division.
                                drVencimiento("Precio") = data.infoAlbaran.Precio / data.LimiteOcupacionDiaria * (1 + PorcIncremento / 100)
                            Else
                                drVencimiento("Precio") = data.infoAlbaran.Precio * (1 + PorcIncremento / 100)
                            End If
                            SeguimientoExceso &= AdminData.GetMessageText(" Precio definido en el contador de la máquina.")
                        End If
                        MedidaAFacturar = MedidasXLimiteOcupacion
                        ' Reads Precio, QInterna and QTiempo from the row, so all of them must be
                        ' final at this point.
                        DtoExceso = New GeneralObras.datosAplicarDtos(Nz(drVencimiento("Precio"), 0), Nz(drVencimiento("QInterna"), 0), CDbl(Nz(drVencimiento("QTiempo"), 0)), data.infoAlbaran.Dto1, data.infoAlbaran.Dto2, data.infoAlbaran.Dto3)
                        drVencimiento("Importe") = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double)(AddressOf GeneralObras.AplicarDtos, DtoExceso, services)

                        drVencimiento("Seguimiento") = data.infoCalculo.Seguimiento & SeguimientoExceso
                        drVencimiento("ExcesoContador") = True

                        ' A row is added only when use exceeds the limit, so each counter produces
                        ' at most one line.
                        data.dtVencimientos.Rows.Add(drVencimiento)
                    End If
                End If
            Next
        End If

    End Sub

#End Region

#Region "Servicios de Renting para máquinas sin Retorno"

    <Task()> Public Shared Sub CalcularRestosYSinRetorno(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)

        ' Facturación cuando la máquina no se contempla con retorno
        If data.infoAlbaran.FechaUltimaFactura <> Date.MinValue AndAlso data.infoAlbaran.FechaUltimaFactura >= data.ConstantesCalculo.FechaCalculo Then
            ' Existe una factura para una fecha posterior a la del cálculo realizado
        Else
            ' Quantity still out. For example, 10 pending at start minus 4 returned leaves 6 to
            ' bill.
            If data.infoAlbaran.QPendienteDevolverAInicio - data.infoCalculo.QRetornada > 0 Then
                ' Si la cantidad pendiente de retornar es mayor que 0, la facturación llega hasta la fecha del Cálculo
                data.infoCalculo.FechaHastaFacturar = data.ConstantesCalculo.FechaCalculo
                ' Only the date marks the end of the period, so any time of day is cleared.
                data.infoCalculo.HoraHastaFacturar = Nothing

                data.infoCalculo.FechaHastaAlquiler = data.ConstantesCalculo.FechaCalculo
                data.infoCalculo.HoraRetorno = Nothing

                Dim strSeguimiento As String
                ' Runs after the end dates are set, because it receives only data.
                strSeguimiento = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, String) _
                (AddressOf CalcularDiasAlquiler, data, services)

                ' Se crea un vencimiento para las cantidades pendientes de Retornar o el Resto
                Dim drVencimiento As DataRow
                drVencimiento = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataRow) _
                (AddressOf NuevoVencimiento, data, services)
                ' Si se definió una descripción del artículo de Alquiler, asignársela al vencimiento.
                If Length(data.infoAlbaran.DescActivo) > 0 Then
                    drVencimiento("DescArticulo") = data.infoAlbaran.DescActivo
                End If

                ' The trace copied here is taken before CalcularExcesoContadores resets
                ' data.infoCalculo.Seguimiento.
                drVencimiento("Seguimiento") = data.infoCalculo.Seguimiento & strSeguimiento & AdminData.GetMessageText(" Alquiler sin retorno por tanto la fecha fin será la del cálculo ") & data.ConstantesCalculo.FechaCalculo & ControlChars.CrLf
                drVencimiento("QServida") = data.infoAlbaran.QPendienteDevolverAInicio - data.infoCalculo.QRetornada
                drVencimiento("QInterna") = drVencimiento("QServida")
                drVencimiento("QAFacturar") = drVencimiento("QServida")
                drVencimiento("QTiempo") = data.infoCalculo.QTiempo
                drVencimiento("QTiempoIncidencias") = data.infoCalculo.QTiempoIncidencias
                drVencimiento("Precio") = data.infoAlbaran.Precio
                drVencimiento("Dto1") = data.infoAlbaran.Dto1
                drVencimiento("Dto2") = data.infoAlbaran.Dto2
                drVencimiento("Dto3") = data.infoAlbaran.Dto3

                ' With no rental days, the amount is 0 and discounts are not applied.
                If data.infoCalculo.QTiempo > 0 Then
                    Dim objDtos As New GeneralObras.datosAplicarDtos(Nz(drVencimiento("Precio"), 0), Nz(drVencimiento("QInterna"), 0), CDbl(Nz(drVencimiento("QTiempo"), 0)), data.infoAlbaran.Dto1, data.infoAlbaran.Dto2, data.infoAlbaran.Dto3)
                    drVencimiento("Importe") = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double)(AddressOf GeneralObras.AplicarDtos, objDtos, services)
                Else
                    drVencimiento("Importe") = 0
                End If

                data.dtVencimientos.Rows.Add(drVencimiento)

                ' Cálculo de Exceso de Contadores
                If Length(data.infoAlbaran.Lote) > 0 And data.infoAlbaran.TipoFactAlquiler <> TiposFacturacion.QRenta And data.infoAlbaran.TipoFactAlquiler <> TiposFacturacion.PorLote Then
                    ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion) _
                    (AddressOf CalcularExcesoContadores, data, services)
                End If
            End If
        End If

    End Sub

#End Region

End Class
