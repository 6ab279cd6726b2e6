' Builds billing entries for meter-type counters that are billed through their own article, then
' totals those entries per work site and per customer for credit-risk checks.
' CalcularContadoresConArticulo takes the delivery-note line in data.infoAlbaran and sets the
' billing interval. For each matching counter it runs ObtenerMedidas and then reads the start and
' end readings from data.infoCalculo. Each counter with positive usage adds a row from
' NuevoVencimiento to data.dtVencimientos. The two risk functions only read data.dtVencimientos,
' so it must be filled before they run.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports System.math
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


Partial Public Class CalculoFacturacion

#Region "Funciones de proceso"


    <Task()> Public Shared Sub CalcularContadoresConArticulo(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)
        ' Created on demand so the trace text and the interval dates below have somewhere to go.
        If data.infoCalculo Is Nothing Then data.infoCalculo = New dataCalculoFacturacion

        ' CDate(Nothing) is the default Date and means the line was never invoiced. If the last
        ' invoice is on or after FechaCalculo, the period is already billed and no row is
        ' produced.
        If data.infoAlbaran.FechaUltimaFactura <> CDate(Nothing) AndAlso data.infoAlbaran.FechaUltimaFactura >= data.ConstantesCalculo.FechaCalculo Then
            Exit Sub
        End If

        ' Assigned rather than appended, so the trace restarts with each call.
        data.infoCalculo.Seguimiento = AdminData.GetMessageText("Facturación de Contadores con Artículo de Facturación Aparte.") & vbCrLf

        'OBTENCION de las fechas de inicio y fin del intervalo de cálculo
        If data.infoAlbaran.FechaUltimaFactura <> CDate(Nothing) Then
            ' Billing starts the day after the last invoice, so that day is not billed twice. For
            ' example, a last invoice on 15 May gives a start of 16 May.
            data.infoCalculo.FechaDesdeFacturar = data.infoAlbaran.FechaUltimaFactura.AddDays(1)
        Else
            ' Never invoiced, so billing starts at the rental date.
            data.infoCalculo.FechaDesdeFacturar = data.infoAlbaran.FechaAlquiler
        End If
        data.infoCalculo.FechaHastaFacturar = data.ConstantesCalculo.FechaCalculo
        data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Fecha de Inicio del Cálculo: ") & data.infoCalculo.FechaDesdeFacturar & vbCrLf
        data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Fecha de Fin del Cálculo: ") & data.infoCalculo.FechaHastaFacturar & vbCrLf

        'CALCULO DE LOS Contadores de la Linea
        Dim f As New Filter
        ' Only this line's counters that need a separate billing article are taken. When the line
        ' has a lot, only the counter with that serial number is taken.
        f.Add("IDLineaAlbaran", FilterOperator.Equal, data.infoAlbaran.IDLineaAlbaran, FilterType.Numeric)
        f.Add("NecesitaArtFacturacion", FilterOperator.Equal, True, FilterType.Boolean)
        If Length(data.infoAlbaran.Lote) > 0 Then f.Add("NSerie", FilterOperator.Equal, data.infoAlbaran.Lote, FilterType.String)
        Dim dt As DataTable = New DataEngine().Filter("vAlquilerContadoresLineasAlbaranConMedidas", f)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In dt.Rows
                ' ObtenerMedidas receives the counter through the shared data object. The readings
                ' used below are read from data.infoCalculo after this call.
                data.IDContadorPrev = dr("IDContadorPrev")
                ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf ObtenerMedidas, data, services)

                ' The counter's billing article; only its first row is used.
                Dim dtArt As DataTable = New DataEngine().Filter("vAlquilerContadorArticulo", New StringFilterItem("IDContadorPrev", dr("IDContadorPrev")))
                If Not dtArt Is Nothing AndAlso dtArt.Rows.Count > 0 Then
                    data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Fecha primera medida analizada: ") & data.infoCalculo.FechaDesdeFacturar & vbCrLf
                    data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Fecha última medida analizada: ") & data.infoCalculo.FechaHastaFacturar & vbCrLf
                    data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Medida Inicial: ") & data.infoCalculo.QContadorInicial & " " & dtArt.Rows(0)("DescUdMedida") & vbCrLf
                    data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Medida Final: ") & data.infoCalculo.QContadorFinal & " " & dtArt.Rows(0)("DescUdMedida") & vbCrLf

                    ' Usage is end reading minus start reading. For example, 1350 − 1200 gives
                    ' 150. Zero or negative usage produces no entry.
                    Dim QTiempo As Double = data.infoCalculo.QContadorFinal - data.infoCalculo.QContadorInicial
                    If QTiempo > 0 Then
                        ' The new row is filled here but only joins dtVencimientos at the end of
                        ' this block.
                        Dim drPrim As DataRow = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataRow)(AddressOf NuevoVencimiento, data, services)

                        drPrim("IDArticulo") = dtArt.Rows(0)("IDArticuloFacturacion")
                        drPrim("DescArticulo") = dtArt.Rows(0)("DescArticulo")
                        ' The article's standard price and zero discounts are the defaults, kept
                        ' unless the tariff lookup returns something.
                        drPrim("Precio") = dtArt.Rows(0)("PrecioEstandarA")
                        drPrim("Dto1") = 0
                        drPrim("Dto2") = 0
                        drPrim("Dto3") = 0

                        ' The tariff is looked up for the site, article and customer, with usage
                        ' as the quantity and the interval start as the date.
                        Dim datosTarifa As New Negocio.CalculoTarifaAlquiler.DataCalculoTarifaAlquiler(data.infoAlbaran.IDObra, dtArt.Rows(0)("IDArticuloFacturacion"), data.infoAlbaran.IDCliente, QTiempo, data.infoCalculo.FechaDesdeFacturar)
                        ProcessServer.ExecuteTask(Of Negocio.CalculoTarifaAlquiler.DataCalculoTarifaAlquiler)(AddressOf Negocio.CalculoTarifaAlquiler.TarifaAlquiler, datosTarifa, services)
                        ' Any non-zero price or discount counts as a tariff result. If all four
                        ' are zero, the standard price stays.
                        If (datosTarifa.DatosTarifa.Precio <> 0 Or datosTarifa.DatosTarifa.Dto1 <> 0 Or datosTarifa.DatosTarifa.Dto2 <> 0) Or datosTarifa.DatosTarifa.Dto3 <> 0 Then
                            drPrim("Precio") = datosTarifa.DatosTarifa.Precio
                            drPrim("Dto1") = datosTarifa.DatosTarifa.Dto1
                            drPrim("Dto2") = datosTarifa.DatosTarifa.Dto2
                            drPrim("Dto3") = datosTarifa.DatosTarifa.Dto3
                            data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Obtención del Precio en el cálculo: ") & datosTarifa.DatosTarifa.SeguimientoTarifa & vbCrLf
                        Else
                            data.infoCalculo.Seguimiento &= AdminData.GetMessageText("Obtención del Precio en el cálculo: Precio Estándar del Artículo.") & vbCrLf
                        End If

                        drPrim("QContadorInicial") = data.infoCalculo.QContadorInicial
                        drPrim("QContadorFinal") = data.infoCalculo.QContadorFinal
                        drPrim("QInterna") = data.infoAlbaran.QServida
                        drPrim("QTiempo") = QTiempo
                        drPrim("QTiempoIncidencias") = 0
                        ' The quantity to bill equals the served quantity, and incidences are set
                        ' to zero.
                        drPrim("QAFacturar") = drPrim("QInterna")

                        ' Null article settings fall back to billing by real days and to serial
                        ' number not required.
                        drPrim("TipoFactAlquiler") = Nz(dtArt.Rows(0)("TipoFactAlquiler"), enumTipoFacturacionAlquiler.CantidadDiaReal)
                        drPrim("NSerieObligatorio") = Nz(dtArt.Rows(0)("NSerieObligatorio"), False)

                        ' The amount comes from price, served quantity, usage and the three
                        ' discounts, with nulls taken as 0.
                        Dim dataDto As New GeneralObras.datosAplicarDtos(Nz(drPrim("Precio"), 0), Nz(drPrim("QInterna"), 0), CDbl(Nz(drPrim("QTiempo"), 0)), Nz(drPrim("Dto1"), 0), Nz(drPrim("Dto2"), 0), Nz(drPrim("Dto3"), 0))
                        drPrim("Importe") = ProcessServer.ExecuteTask(Of GeneralObras.datosAplicarDtos, Double)(AddressOf GeneralObras.AplicarDtos, dataDto, services)

                        ' Seguimiento accumulates across this loop, so each row's trace also holds
                        ' the lines written for the counters before it.
                        drPrim("Seguimiento") = data.infoCalculo.Seguimiento

                        data.dtVencimientos.Rows.Add(drPrim)
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Returns one row per work site with the site's last invoice date and the sum of its Importe
    ''' values in dtVencimientos. An empty or missing table gives an empty result with the four
    ''' columns.
    ''' </summary>
    <Task()> Public Shared Function ProcesoCalculoRiesgoPorClienteObra(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As DataTable
        Dim dtObra As New DataTable
        dtObra.Columns.Add("IDCliente", GetType(String))
        dtObra.Columns.Add("FechaUltimaFactura", GetType(Date))
        dtObra.Columns.Add("NObra", GetType(String))
        dtObra.Columns.Add("Importe", GetType(Double))
        If Not data.dtVencimientos Is Nothing AndAlso data.dtVencimientos.Rows.Count > 0 Then
            Dim ImporteSuma As Double = 0
            Dim aux As DataRow
            Dim drObra As DataRow
            Dim dtObras As DataTable
            ' Rows are sorted by customer, then site, so entries of the same site sit together.
            ' For example, (C1,5,100), (C1,5,50), (C1,7,20) give site 5 = 150 and site 7 = 20.
            Dim drs() As DataRow = data.dtVencimientos.Select("", "IDCliente, IDObra")
            ' j holds the IDObra of the current group. Starting at 0 makes a first row with any
            ' other IDObra open a group.
            Dim j As Integer = 0
            For Each aux In drs
                If j <> aux("IDObra") Then
                    ' A null IDObra is grouped as −1.
                    j = Nz(aux("IDObra"), -1)
                    drObra = dtObra.NewRow
                    ' The last invoice date is left null when the view has no row for the site.
                    dtObras = New DataEngine().Filter("vNegAlquilerFechaUltimaFactura", New NumberFilterItem("IDObra", j))
                    If Not dtObras Is Nothing AndAlso dtObras.Rows.Count > 0 Then
                        drObra("FechaUltimaFactura") = dtObras.Rows(0)("FechaUltimaFacturaObra")
                    End If
                    drObra("IDCliente") = aux("IDCliente")
                    drObra("NObra") = aux("NObra")
                    ImporteSuma = 0
                    dtObra.Rows.Add(drObra)
                End If
                ImporteSuma += Nz(aux("Importe"), 0)
                ' The running sum is written on every row, so after the group's last row it holds
                ' the group total.
                drObra("Importe") = ImporteSuma
            Next

        End If
        Return dtObra
    End Function

    ''' <summary>
    ''' Returns a risk row for each selected customer: granted credit, pending orders, delivery
    ''' notes and invoices, live risk, and the rental amount still to bill from dtVencimientos. It
    ''' also gives the remaining margin and an exceeded flag.
    ''' </summary>
    <Task()> Public Shared Function ProcesoCalculoRiesgoPorCliente(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As DataTable
        ' The rows built below go into the table from AddNew.
        Dim dtCliente As DataTable = New Negocio.ClienteAnalisisRiesgo().AddNew()
        Dim dt As DataTable
        ' With a customer, the analysis covers that customer or its risk group. Without one, it
        ' covers every customer, reading only the IDCliente and DescCliente columns.
        If Len(data.IDCliente) > 0 Then
            Dim oCliente As New Negocio.Cliente
            dt = oCliente.SelOnPrimaryKey(data.IDCliente)
            ' Risk grouping is only checked when the customer table has the GrupoRiesgo column.
            If dt.Rows.Count > 0 AndAlso (dt.Columns.Contains("GrupoRiesgo") AndAlso Nz(dt.Rows(0)("GrupoRiesgo"), False)) Then
                If Length(dt.Rows(0)("IDGrupoCliente")) > 0 Then
                    Dim dt2 As DataTable = oCliente.Filter(New StringFilterItem("IDGrupoCliente", dt.Rows(0)("IDGrupoCliente")))
                    ' A group with a single member keeps only the original customer. Otherwise the
                    ' filter ORs the group ID as a customer ID with every member, for example G,
                    ' C1 and C2.
                    If dt2.Rows.Count > 1 Then
                        Dim flt As New Filter(FilterUnionOperator.Or)
                        flt.Add(New StringFilterItem("IDCliente", dt.Rows(0)("IDGrupoCliente")))
                        Dim drConsulta As DataRow
                        For Each drConsulta In dt2.Rows
                            flt.Add(New StringFilterItem("IDCliente", drConsulta("IDCliente")))
                        Next
                        dt = oCliente.Filter(flt)
                    End If
                End If
            End If
        Else
            dt = New Negocio.Cliente().Filter("IDCliente,DescCliente")
        End If
        Dim dr2, dr As DataRow
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim vencido, Importe As Double
            For Each dr2 In dt.Rows
                ' Importe is reset per customer, so each row holds only that customer's pending
                ' rental amount.
                Importe = 0
                'El filtro ya está hecho porque hay que estudiar si la ultima factura es mayor o igual a la de cálculo
                Dim fltCliente As New Filter
                fltCliente.Add(New StringFilterItem("IDCliente", dr2("IDCliente")))
                If Not data.dtVencimientos Is Nothing AndAlso data.dtVencimientos.Rows.Count > 0 Then
                    ' The same customer filter is turned into an ADO filter string to select that
                    ' customer's entries.
                    Dim drsIDCliente() As DataRow = data.dtVencimientos.Select(fltCliente.Compose(New AdoFilterComposer))
                    Dim drIDCliente As DataRow
                    For Each drIDCliente In drsIDCliente
                        vencido = drIDCliente("Importe")
                        Importe = Importe + vencido
                    Next
                End If
                Dim RiesgoConcedido As Double = 0
                Dim RiesgoVivo As Double = 0
                Dim PdteFacturas As Double = 0
                Dim PdteAlbaranes As Double = 0
                Dim PdtePedidos As Double = 0
                Dim Riesgo As Boolean = False

                ' The same filter selects the customer's risk figures.
                Dim dtRiesgos As DataTable = New DataEngine().Filter("vCIClientesRiesgoAnalisis", fltCliente)
                If Not dtRiesgos Is Nothing AndAlso dtRiesgos.Rows.Count > 0 Then
                    Riesgo = Nz(dtRiesgos.Rows(0)("Riesgo"), False)
                    ' Granted credit is only read when the customer has risk control, while the
                    ' pending figures are always read.
                    If Riesgo Then RiesgoConcedido = Nz(dtRiesgos.Rows(0)("RiesgoConcedido"), 0)
                    RiesgoVivo = Nz(dtRiesgos.Rows(0)("RiesgoVivo"), 0)
                    PdtePedidos = Nz(dtRiesgos.Rows(0)("PdtePedidos"), 0)
                    PdteAlbaranes = Nz(dtRiesgos.Rows(0)("PdteAlbaranes"), 0)
                    PdteFacturas = Nz(dtRiesgos.Rows(0)("PdteFacturas"), 0)
                End If
                dr = dtCliente.NewRow
                dr("IDCliente") = dr2("IDCliente")
                dr("DescCliente") = dr2("DescCliente")
                dr("RiesgoConcedido") = RiesgoConcedido
                dr("PdtePedidos") = PdtePedidos
                dr("PdteAlbaranes") = PdteAlbaranes
                dr("PdteFacturas") = PdteFacturas
                dr("PdteFacturarMatAlquilado") = Importe
                dr("RiesgoVivo") = RiesgoVivo
                If Riesgo Then
                    ' For example, 10000 granted minus (2000 + 1500 + 3000 + 1200 + 2500) gives
                    ' −200.
                    dr("PorAplicar") = Nz(RiesgoConcedido, 0) - (Nz(PdtePedidos, 0) + Nz(PdteAlbaranes, 0) + Nz(PdteFacturas, 0) + Nz(Importe, 0) + Nz(RiesgoVivo, 0))
                Else
                    dr("PorAplicar") = 0
                End If
                ' PorAplicar is 0 without risk control, so only risk-controlled customers can be
                ' marked as exceeded.
                If Nz(dr("PorAplicar"), 0) < 0 Then
                    ' CInt(True) is −1 in Visual Basic, so an exceeded customer gets Excedido =
                    ' −1.
                    dr("Excedido") = CInt(Riesgo)
                Else
                    dr("Excedido") = 0
                End If
                dtCliente.Rows.Add(dr)
            Next
        End If
        Return dtCliente
    End Function

#End Region

End Class
