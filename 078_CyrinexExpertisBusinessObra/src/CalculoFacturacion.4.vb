' Works out the billable periods that returns close for one rental delivery line, and writes one
' due row per return into data.dtVencimientos. CalcularRetornos drives the flow. It resets
' data.infoCalculo, has RellenarInformacionSalida set the first billable day and the tracking
' text, then reads the return lines that fall after the last invoice and up to the calculation
' date. For each return it settles the last billable day, hands day counting, row creation and
' counters to other tasks, prices the row, and for consumed material adds a second sales row. Both
' methods share state through data.infoCalculo, so RellenarInformacionSalida must run first.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Enumerations

Partial Public Class CalculoFacturacion


    ''' <summary>
    ''' Every task called here gets the same data object and reads or writes data.infoCalculo, so
    ''' the order of calls matters. CalcularRestosYSinRetorno runs at the end even when no return
    ''' line is found.
    ''' </summary>
    <Task()> Public Shared Sub CalcularRetornos(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)
        Dim dr As DataRow
        Dim bExisteDatos As Boolean
        Dim drv As DataRow
        Dim sSeg As String
        Dim bFacturarDiasMin As Boolean
        Dim oParametrosFecha As GeneralAlquiler.dataFechaRetornoDiasMinimos
        Dim dFechaMin As DateTime
        Dim oDatos As GeneralObras.datosAplicarDtos
        Dim drvConsumo As DataRow
        Dim oDatosConsumo As GeneralObras.datosAplicarDtos
        ' A fresh dataCalculoFacturacion keeps values from an earlier calculation out of this one;
        ' RellenarInformacionSalida fills it next.
        data.infoCalculo = New dataCalculoFacturacion


        ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf RellenarInformacionSalida, data, services)

        Dim dt As DataTable
        Dim f As New Filter
        ' Return lines point back to this delivery line through IDLineaAlbaranDeposito. The two
        ' date items keep only returns after the last invoice and up to the calculation date: last
        ' invoice on the 31st and calculation on the 15th gives returns from the 1st to the 15th.
        ' Sorting by albarán and line handles rows in document order.
        f.Add(New NumberFilterItem("IDLineaAlbaranDeposito", data.infoAlbaran.IDLineaAlbaran))
        f.Add(New DateFilterItem("FechaAlquiler", FilterOperator.SmallerThanOrEqual, data.ConstantesCalculo.FechaCalculo))
        f.Add(New DateFilterItem("FechaAlquiler", FilterOperator.GreaterThan, data.infoAlbaran.FechaUltimaFactura))
        dt = New DataEngine().Filter("vAlbaranVentaLinea", f, , "IDAlbaran, IDLineaAlbaran")
        bExisteDatos = (Not dt Is Nothing AndAlso dt.Rows.Count > 0)


        Dim bFacturarAlquiler As Boolean
        If bExisteDatos Then
            For Each dr In dt.Rows
                ' Starts again from the common heading on each pass, so each due row carries that
                ' heading plus only its own return details.
                sSeg = data.infoCalculo.Seguimiento

                ' Running total over all returns of this line, kept in infoCalculo where the tasks
                ' called below can read it.
                data.infoCalculo.QRetornada += dr.Item("QServida")
                sSeg = sSeg & AdminData.GetMessageText(" Retornado el ") & dr.Item("FechaAlquiler") & vbNewLine

                ' Formatting keeps only the time of day, and a missing hour becomes 00:00:00,
                ' which counts as an early return. Example: a return on the 10th at 08:00 with a
                ' 09:00 limit bills up to the 9th; at 10:00 it bills up to the 10th.
                If CDate(Format(Nz(dr.Item("HoraAlquiler"), DateTime.MinValue), "HH:mm:ss")) < data.ConstantesCalculo.LimiteHoraRetorno Then
                    sSeg = sSeg & AdminData.GetMessageText(" antes de las ") & data.ConstantesCalculo.LimiteHoraRetorno & AdminData.GetMessageText(" día de retorno no facturable).") & vbNewLine
                    data.infoCalculo.FechaHastaFacturar = DateAdd(DateInterval.Day, -1, dr.Item("FechaAlquiler"))
                    sSeg = sSeg & AdminData.GetMessageText(" Ultimo día a facturar ") & data.infoCalculo.FechaHastaFacturar & vbNewLine
                Else
                    data.infoCalculo.FechaHastaFacturar = dr.Item("FechaAlquiler")
                    sSeg = sSeg & AdminData.GetMessageText(" después de las ") & data.ConstantesCalculo.LimiteHoraRetorno & AdminData.GetMessageText(" día de retorno facturable).") & vbNewLine
                End If
                ' The rental end is always the return date itself, whatever the billing end is.
                data.infoCalculo.FechaHastaAlquiler = dr.Item("FechaAlquiler")
                ' When this row has no hour, HoraRetorno keeps the value from an earlier row or
                ' its default.
                If Length(dr.Item("HoraAlquiler")) > 0 Then data.infoCalculo.HoraRetorno = dr.Item("HoraAlquiler")

                bFacturarDiasMin = False
                If data.infoAlbaran.FacturarDiasMinimos = True Then
                    ' 2 - 2 is zero, so under Option Strict Off this tests NoFacturarDiasMinimos
                    ' against False. When it is False the minimum-days rule applies; otherwise the
                    ' flag takes its negation. With FacturarDiasMinimos off the rule is not
                    ' applied.
                    If data.infoAlbaran.NoFacturarDiasMinimos = (2 - 2) Then
                        bFacturarDiasMin = data.infoAlbaran.FacturarDiasMinimos
                    Else
                        bFacturarDiasMin = Not data.infoAlbaran.NoFacturarDiasMinimos
                    End If
                Else
                    bFacturarDiasMin = data.infoAlbaran.FacturarDiasMinimos
                End If
                data.infoCalculo.FacturarDiasMinimos = bFacturarDiasMin
                If bFacturarDiasMin Then
                    oParametrosFecha = New GeneralAlquiler.dataFechaRetornoDiasMinimos( _
                        data.infoAlbaran.FechaAlquiler, data.infoAlbaran.TipoFactAlquiler, _
                        data.infoAlbaran.IDArticulo, data.infoAlbaran.IDObra, _
                        data.infoAlbaran.HoraAlquiler, data.ConstantesCalculo.LimiteHora)
                    dFechaMin = ProcessServer.ExecuteTask(Of GeneralAlquiler.dataFechaRetornoDiasMinimos, DateTime) _
                            (AddressOf GeneralAlquiler.ObtenerFechaRetornoDiasMinimos, oParametrosFecha, services)
                    ' The minimum-days date can only push the billing end later, never earlier.
                    If dFechaMin > data.infoCalculo.FechaHastaFacturar Then
                        data.infoCalculo.FechaHastaFacturar = dFechaMin
                        sSeg = sSeg & AdminData.GetMessageText(" Marcada la opción de facturar días mínimos por tanto la fecha fin será el.") & dFechaMin & vbNewLine
                    End If
                End If
                ' CalcularDiasAlquiler and NuevoVencimiento run after the dates above are set; the
                ' text returned here is added to this row's tracking.
                sSeg = sSeg + ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, String) _
                        (AddressOf CalcularDiasAlquiler, data, services)
                drv = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataRow) _
                        (AddressOf NuevoVencimiento, data, services)

                If Length(data.infoAlbaran.DescActivo) > 0 Then drv("DescArticulo") = data.infoAlbaran.DescActivo


                drv("QInterna") = dr.Item("QServida")
                drv("QAFacturar") = dr.Item("QServida")
                ' QTiempo and QTiempoIncidencias are read from infoCalculo after the two tasks
                ' above have run.
                drv("QTiempo") = data.infoCalculo.QTiempo
                drv("QTiempoIncidencias") = data.infoCalculo.QTiempoIncidencias

                drv("Precio") = data.infoAlbaran.Precio
                drv("Dto1") = data.infoAlbaran.Dto1
                drv("Dto2") = data.infoAlbaran.Dto2
                drv("Dto3") = data.infoAlbaran.Dto3

                ' With no billable time the amount is zero and AplicarDtos is not called.
                ' Otherwise the amount comes from the price, the returned quantity, the time and
                ' the delivery line's three discounts.
                If data.infoCalculo.QTiempo > 0 Then
                    oDatos = New GeneralObras.datosAplicarDtos(Nz(drv.Item("Precio"), 0), Nz(dr.Item("QServida"), 0), _
                                                               CDbl(Nz(drv.Item("QTiempo"), 0)), data.infoAlbaran.Dto1, _
                                                               data.infoAlbaran.Dto2, data.infoAlbaran.Dto3)
                    drv.Item("Importe") = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double) _
                            (AddressOf GeneralObras.AplicarDtos, oDatos, services)
                Else
                    drv.Item("Importe") = 0
                End If
                ' Links the due row back to the return document and its line.
                drv.Item("IDAlbaranRetorno") = dr.Item("IDAlbaran")
                drv.Item("NAlbaranRetorno") = dr.Item("NAlbaran")
                drv.Item("IDLineaAlbaranRetorno") = dr.Item("IDLineaAlbaran")

                drv.Item("Seguimiento") = sSeg

                data.dtVencimientos.Rows.Add(drv)
                ' Counter excess is worked out only when the line has a lot and its billing type
                ' is DiarioFijo, DiarioVariable, DiarioNatural or VariableFijo. And and Or
                ' evaluate every operand here.
                If Length(data.infoAlbaran.Lote) > 0 And (data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.DiarioFijo _
                Or data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.DiarioVariable Or data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.DiarioNatural Or _
                data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.VariableFijo) Then ProcessServer.ExecuteTask _
                        (Of dataConfigCalculoFacturacion)(AddressOf CalcularExcesoContadores, data, services)

                ' Runs for each return row, whatever the lot or billing type.
                Call ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf CalcularContadoresConArticulo, data, services)


                'Si la línea retornada es de consumo del alquiler, se genera un albarán de consumo
                bFacturarAlquiler = dr.Item("ConsumoAlquiler")
                ' A consumed return gives a second row: a copy of the rental row with billing type
                ' NoFacturarAlquiler and time fixed at 1. Its price and discounts come from the
                ' return line, not from the delivery line.
                If bFacturarAlquiler = True Then
                    drvConsumo = data.dtVencimientos.NewRow
                    ' Copying by column name works because drv was added to data.dtVencimientos
                    ' and so has the same columns as drvConsumo.
                    For Each dc As DataColumn In drv.Table.Columns
                        drvConsumo.Item(dc.ColumnName) = drv.Item(dc.ColumnName)
                    Next
                    drvConsumo.Item("TipoFactAlquiler") = enumTipoFacturacionAlquiler.NoFacturarAlquiler
                    drvConsumo.Item("QInterna") = dr.Item("QServida")
                    drvConsumo.Item("QAFacturar") = dr.Item("QServida")
                    drvConsumo.Item("QTiempo") = 1
                    drvConsumo.Item("ConsumoAlquiler") = bFacturarAlquiler
                    drvConsumo.Item("Precio") = dr.Item("Precio")
                    drvConsumo.Item("Dto1") = dr.Item("Dto1")
                    drvConsumo.Item("Dto2") = dr.Item("Dto2")
                    drvConsumo.Item("Dto3") = dr.Item("Dto3")
                    oDatosConsumo = New GeneralObras.datosAplicarDtos(Nz(dr.Item("Precio"), 0), Nz(dr.Item("QServida"), 0), _
                                                               1.0, dr.Item("Dto1"), _
                                                               dr.Item("Dto2"), dr.Item("Dto3"))

                    drvConsumo.Item("Importe") = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double) _
                            (AddressOf GeneralObras.AplicarDtos, oDatosConsumo, services)

                    drvConsumo.Item("Seguimiento") = AdminData.GetMessageText("Facturación Venta de Material: Albarán de Consumo. ")

                    ' Rows.Add with ItemArray adds a new row holding these values; drvConsumo
                    ' itself stays detached from the table.
                    data.dtVencimientos.Rows.Add(drvConsumo.ItemArray)
                    'Una vez facturado el consumo ya se puede poner a falso para que no se repita más
                    bFacturarAlquiler = False
                End If

            Next
        End If

        'Comprobar si puede haber algún resto.
        ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf CalcularRestosYSinRetorno, data, services)
    End Sub

    ''' <summary>
    ''' Sets the first billable day and hour, the rental start and the opening tracking text in
    ''' data.infoCalculo, from data.infoAlbaran and LimiteHora.
    ''' </summary>
    <Task()> Public Shared Sub RellenarInformacionSalida(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)

        data.infoCalculo.Seguimiento = AdminData.GetMessageText("Facturación por materiales con gestión de alquiler. ") & vbNewLine
        data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText(" Alquilado el día ") & data.infoAlbaran.FechaAlquiler


        'Por sí se han saltado días
        If data.infoAlbaran.FechaAlquiler > data.infoAlbaran.FechaUltimaFactura Then

            ' Applies only to a line not yet invoiced. A rental after LimiteHora starts billing
            ' the next day with hour zero; otherwise billing starts on the rental day at the
            ' rental hour. A missing hour reads as midnight, so it is not after the limit.
            ' Example: rented on the 5th at 15:00 with a 12:00 limit, billing starts on the 6th.
            If CDate(Format(Nz(data.infoAlbaran.HoraAlquiler, DateTime.MinValue), "HH:mm:ss")) > data.ConstantesCalculo.LimiteHora Then
                data.infoCalculo.FechaDesdeFacturar = data.infoAlbaran.FechaAlquiler.AddDays(1)
                data.infoCalculo.HoraDesdeFacturar = New DateTime
                data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText(" después de las ") & data.ConstantesCalculo.LimiteHora & AdminData.GetMessageText(" (día de alquiler no facturable).") & vbNewLine
                data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText("Primer día a facturar ") & data.infoCalculo.FechaDesdeFacturar & vbNewLine
            Else
                data.infoCalculo.FechaDesdeFacturar = data.infoAlbaran.FechaAlquiler
                If Length(data.infoAlbaran.HoraAlquiler) > 0 Then data.infoCalculo.HoraDesdeFacturar = data.infoAlbaran.HoraAlquiler
                data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText(" antes de las ") & data.ConstantesCalculo.LimiteHora & AdminData.GetMessageText(" (día de alquiler facturable).") & vbNewLine
            End If
            ' Stored as DateTime.MinValue when there is no hour. Only this branch sets it.
            data.infoCalculo.HoraAlquiler = Nz(data.infoAlbaran.HoraAlquiler, DateTime.MinValue)

            data.infoCalculo.FechaDesdeAlquiler = data.infoAlbaran.FechaAlquiler
        Else
            ' Already invoiced up to FechaUltimaFactura, so billing resumes the next day with no
            ' hour: invoiced to the 31st gives a start on the 1st. The rental start is taken as
            ' the last invoiced day.
            data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText(" Ultimo día facturado ") & data.infoAlbaran.FechaUltimaFactura & vbNewLine
            data.infoCalculo.FechaDesdeFacturar = data.infoAlbaran.FechaUltimaFactura.AddDays(1)
            data.infoCalculo.Seguimiento = data.infoCalculo.Seguimiento & AdminData.GetMessageText(" Primer día a facturar ") & data.infoCalculo.FechaDesdeFacturar & vbNewLine
            data.infoCalculo.FechaDesdeAlquiler = data.infoAlbaran.FechaUltimaFactura
            data.infoCalculo.HoraDesdeFacturar = New DateTime
        End If

        ' Copies the material line and work IDs into infoCalculo next to the dates set above.
        data.infoCalculo.IDLineaMaterial = data.infoAlbaran.IDLineaMaterial
        data.infoCalculo.IDObra = data.infoAlbaran.IDObra

    End Sub
    
End Class
