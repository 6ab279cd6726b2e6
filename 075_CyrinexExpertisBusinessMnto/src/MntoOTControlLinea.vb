' Option Compare Text makes every string comparison in this file case-insensitive, including the
' column-name checks in the rule handlers. The class holds the business logic for OT control lines
' of four kinds: MOD, Contrata, Material and Gasto. Field-change rules keep a line's cost amount
' (ImporteA), sale price, sale amount and margin in step as the user edits it, routing every
' recalculation through RecalcularImportes and RecalcularPreciosVenta. Delete tasks block invoiced
' lines, reverse stock movements and recompute the OT start date. Update tasks normalise the
' times, assign the key and recompute the OT start date. ADDPartesRuta creates lines in bulk by
' feeding them through these same rules.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class MntoOTControlLinea
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

#Region "Constantes"

    ''' <summary>
    ''' Entity table name handed to the base helper, which binds this class to its table.
    ''' </summary>
    Private Const cnEntidad As String = "tbMntoOTControlLinea"

#End Region


#Region "Constructor"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#End Region


#Region "Borrado"

    ''' <summary>
    ''' Order matters here. ValidarFacturado runs first, so an invoiced line is checked before any
    ''' later task acts on the row. The stock correction and start-date recalculation run after the
    ''' shared Comunes delete tasks and receive the same row.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ValidarFacturado)
        deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.DeleteEntityRow)
        deleteProcess.AddTask(Of DataRow)(AddressOf Cyrinex.Expertis.Business.General.Comunes.MarcarComoEliminado)
        deleteProcess.AddTask(Of DataRow)(AddressOf CorregirMovimientoDelete)
        deleteProcess.AddTask(Of DataRow)(AddressOf CalcularFechaInicioDelete)
    End Sub

    ''' <summary>
    ''' A null Facturado counts as not invoiced. The line type only chooses the text that fills the
    ''' "|" placeholder of the message. A Tipo outside the four cases leaves that text empty, but
    ''' the error is still raised.
    ''' </summary>
    <Task()> Public Shared Sub ValidarFacturado(ByVal data As DataRow, ByVal services As ServiceProvider)

        If CBool(Nz(data("Facturado"), False)) Then
            Dim strTipoLinea As String = String.Empty
            Select Case CType(data("Tipo"), Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl)
                Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Contrata
                    strTipoLinea = "Contratas"
                Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Gasto
                    strTipoLinea = "Gastos"
                Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Material
                    strTipoLinea = "Materiales"
                Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.MOD
                    strTipoLinea = "M.O.D."
            End Select

            ApplicationService.GenerateError("No se puede borrar el registro de |, está facturado.", strTipoLinea)
        End If

    End Sub


    ''' <summary>
    ''' The stock reversal is delegated to ProcesoOT.CorregirMovimiento with Delete set to True.
    ''' </summary>
    <Task()> Public Shared Sub CorregirMovimientoDelete(ByVal data As DataRow, ByVal services As ServiceProvider)

        Dim bCorregir As Boolean = False

        ' The stock movement is undone only for lines in the with-movement state that also keep a
        ' movement id (a line with no stock state, as labour and expenses, has none).
        If Nz(data("EstadoStock"), 0) = Cyrinex.Expertis.Business.Negocio.EstadoStock.ConMovimiento AndAlso _
            Length(data("IDMovimiento")) > 0 Then bCorregir = True
        If bCorregir Then
            Dim dr As New ProcesoOT.DatosCorregirMovimiento
            dr.DrLinea = data
            dr.Delete = True

            Dim dataStocks As Cyrinex.Expertis.Business.Negocio.StockUpdateData = ProcessServer.ExecuteTask(Of ProcesoOT.DatosCorregirMovimiento, Cyrinex.Expertis.Business.Negocio.StockUpdateData)(AddressOf ProcesoOT.CorregirMovimiento, dr, services)


            ' A Nothing result, or any state other than Error, counts as success. When the stock
            ' process gives no Detalle, a fixed message takes its place so that the error is never
            ' blank.
            If Not dataStocks Is Nothing AndAlso dataStocks.Estado = Cyrinex.Expertis.Business.Negocio.EstadoStock.Error Then
                Dim mensaje As String
                If Length(dataStocks.Detalle) > 0 Then
                    mensaje = dataStocks.Detalle
                Else
                    mensaje = "No se ha realizado la Actualización Automática de Stocks. Pero no se ha indicado el detalle."
                End If
                ApplicationService.GenerateError(mensaje)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes the OT start date as if this line were gone (Delete = True). The returned Date is
    ''' not used here, because the task is run only for its effect on the OT.
    ''' </summary>
    <Task()> Public Shared Sub CalcularFechaInicioDelete(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dr As New ProcesoOT.DatosCalcFechaInicio
        dr.DrLinea = data
        dr.Delete = True
        ProcessServer.ExecuteTask(Of ProcesoOT.DatosCalcFechaInicio, Date)(AddressOf ProcesoOT.CalcularFechaInicio, dr, services)
    End Sub
#End Region

#Region "Validación implicita campos"

    ''' <summary>
    ''' Maps each column to the handler that runs when that column changes. Several columns share
    ''' one handler: IDCategoria and IDHora share one, the three date fields share one, the three
    ''' rates share one, and the discounts share one with UDValoracion. Each handler stores the new
    ''' value itself before recalculating.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules

        Dim br As New BusinessRules
        br.Add("NROT", AddressOf CambioNROT)
        br.Add("TiempoOperario", AddressOf CambioTiempoOperario)
        br.Add("IDOperario", AddressOf CambioOperario)
        br.Add("IDOficio", AddressOf CambioOficio)
        br.Add("IDCategoria", AddressOf CambioCategoriaHora)
        br.Add("IDHora", AddressOf CambioCategoriaHora)
        br.Add("IDContrata", AddressOf CambioContrata)
        br.Add("HoraInicio", AddressOf CambioHoraInicio)
        br.Add("HoraFin", AddressOf CambioHoraFin)
        br.Add("UDTiempo", AddressOf CambioFechas)
        br.Add("Fecha", AddressOf CambioFechas)
        br.Add("FechaFin", AddressOf CambioFechas)
        br.Add("TasaOtrosA", AddressOf CambioTasas)
        br.Add("PrecioMatA", AddressOf CambioTasas)
        br.Add("TasaModA", AddressOf CambioTasas)
        br.Add("IDArticulo", AddressOf CambioArticulo)
        br.Add("Lote", AddressOf CambioLote)
        br.Add("IDAlmacen", AddressOf CambioAlmacen)
        br.Add("Margen", AddressOf CambioMargenConsumida)
        br.Add("QConsumida", AddressOf CambioMargenConsumida)
        br.Add("PrecioVentaA", AddressOf CambioPrecioVenta)
        br.Add("IDGasto", AddressOf CambioGasto)
        br.Add("Dto1", AddressOf CambioDescuentos)
        br.Add("Dto2", AddressOf CambioDescuentos)
        br.Add("DTo3", AddressOf CambioDescuentos)
        br.Add("UDValoracion", AddressOf CambioDescuentos)


        Return br

    End Function

    ''' <summary>
    ''' Resolves a typed OT number to its IDOT by taking the first matching OT. An empty value is
    ''' ignored and leaves IDOT as it was. A number with no match raises an error. The amounts are
    ''' then recalculated, but not the sale prices.
    ''' </summary>
    <Task()> Public Shared Sub CambioNROT(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim dt As DataTable = New MntoOT().Filter(New FilterItem("NROT", FilterOperator.Equal, data.Value))
            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                data.Current("IDOT") = dt.Rows(0)("IDOT")
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
            Else
                ApplicationService.GenerateError("La OT no se ha encontrado.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty time is ignored: the value is not written, and nothing is recalculated.
    ''' </summary>
    <Task()> Public Shared Sub CambioTiempoOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current(data.ColumnName) = data.Value
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)
        End If
    End Sub

    <Task()> Public Shared Sub CambioOperario(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ' The second argument tells the operator lookup whether this is a Contrata line. The
        ' operator, trade and category are then refreshed in that order before the hourly rate is
        ' looked up.
        Dim dt As New Comunes.DataOperario(data.Current, data.Current("Tipo") = Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Contrata)
        ProcessServer.ExecuteTask(Of Comunes.DataOperario)(AddressOf Comunes.Operario, dt, services)

        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Oficio, data.Current, services)
        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Categoria, data.Current, services)


        Dim odr As BusinessData

        odr = data.Current

        ' ObtenerPrecioHoraCategoria works on TasaRealModA, so the current TasaModA is seeded into
        ' it first and read back afterwards. If the lookup leaves TasaRealModA untouched, TasaModA
        ' ends unchanged rather than cleared.
        odr("TasaRealModA") = data.Current("TasaModA")
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cyrinex.Expertis.Business.General.HoraCategoria.ObtenerPrecioHoraCategoria, odr, services)
        data.Current("TasaModA") = odr("TasaRealModA")

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)

    End Sub

    <Task()> Public Shared Sub CambioOficio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Oficio, data.Current, services)

    End Sub

    ''' <summary>
    ''' Handles both IDCategoria and IDHora. Only a category change refreshes the category data.
    ''' Both changes look up the hourly rate again and then recalculate the amounts and sale prices.
    ''' </summary>
    <Task()> Public Shared Sub CambioCategoriaHora(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        If data.ColumnName = "IDCategoria" Then
            ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Categoria, data.Current, services)
        End If

        Dim odr As BusinessData

        odr = data.Current

        odr("TasaRealModA") = data.Current("TasaModA")
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cyrinex.Expertis.Business.General.HoraCategoria.ObtenerPrecioHoraCategoria, odr, services)
        data.Current("TasaModA") = odr("TasaRealModA")

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)

    End Sub

    <Task()> Public Shared Sub CambioContrata(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ' The contrata data is filled first, and then the operator tied to that contrata. The
        ' amounts are not recalculated here.
        Dim dt As New Comunes.DataContrata(data.Current, Nothing)
        ProcessServer.ExecuteTask(Of Comunes.DataContrata)(AddressOf Comunes.Contrata, dt, services)

        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.ContrataOperario, data.Current, services)

    End Sub

    ''' <summary>
    ''' The typed value supplies only the hour and minute. They are laid onto the day of Fecha with
    ''' seconds set to zero, so the value typed at 08:30 becomes Fecha's day at 08:30:00.
    ''' </summary>
    <Task()> Public Shared Sub CambioHoraInicio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            Dim dtFecha As New DateTime(Year(data.Current("Fecha")), Month(data.Current("Fecha")), Day(data.Current("Fecha")), Hour(Nz(data.Value, Nothing)), Minute(Nz(data.Value, Nothing)), 0)

            data.Value = dtFecha
            data.Current("HoraInicio") = data.Value

            If Length(data.Current("HoraFin")) > 0 Then
                ' HoraFin is rebuilt on FechaFin's day in the same way, so the comparison below is
                ' made between two full timestamps rather than two bare times.
                Dim dtFechaFin As New DateTime(Year(data.Current("FechaFin")), Month(data.Current("FechaFin")), Day(data.Current("FechaFin")), Hour(Nz(data.Current("HoraFin"), Nothing)), Minute(Nz(data.Current("HoraFin"), Nothing)), 0)

                data.Current("HoraFin") = dtFechaFin

                ' The start must be strictly earlier than the end, so equal times raise the error.
                ' TiempoOperario is recalculated only when a HoraFin exists and the order is
                ' valid.
                If data.Value < data.Current("HoraFin") Then
                    Dim dt As New Comunes.DataCalcTiempo(data.Current("Fecha"), data.Current("FechaFin"), data.Value, data.Current("HoraFin"), data.Current("UDTiempo"))
                    data.Current("TiempoOperario") = ProcessServer.ExecuteTask(Of Comunes.DataCalcTiempo, Double)(AddressOf Cyrinex.Expertis.Business.Mnto.Comunes.CalcularTiempo, dt, services)
                Else
                    ApplicationService.GenerateError("La Hora de Inicio introducida es mayor que la Hora de Fin.")
                End If
            End If
        End If
        ' These recalculations sit outside the If, so they also run when the start time was
        ' cleared.
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)

    End Sub

    ''' <summary>
    ''' Mirrors CambioHoraInicio. The typed hour and minute go onto FechaFin's day, any existing
    ''' HoraInicio is rebuilt onto Fecha's day, and TiempoOperario is recalculated only when the
    ''' start is strictly earlier than the end.
    ''' </summary>
    <Task()> Public Shared Sub CambioHoraFin(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            Dim dtFechaFin As New DateTime(Year(data.Current("FechaFin")), Month(data.Current("FechaFin")), Day(data.Current("FechaFin")), Hour(Nz(data.Value, Nothing)), Minute(Nz(data.Value, Nothing)), 0)
            data.Value = dtFechaFin

            data.Current("HoraFin") = data.Value

            If Length(data.Current("HoraInicio")) > 0 Then
                Dim dtFecha As New DateTime(Year(data.Current("Fecha")), Month(data.Current("Fecha")), Day(data.Current("Fecha")), Hour(Nz(data.Current("HoraInicio"), Nothing)), Minute(Nz(data.Current("HoraInicio"), Nothing)), 0)
                data.Current("HoraInicio") = dtFecha

                If data.Current("HoraInicio") < data.Value Then
                    Dim dt As New Comunes.DataCalcTiempo(data.Current("Fecha"), data.Current("FechaFin"), data.Current("HoraInicio"), data.Value, data.Current("UDTiempo"))
                    data.Current("TiempoOperario") = ProcessServer.ExecuteTask(Of Comunes.DataCalcTiempo, Double)(AddressOf Cyrinex.Expertis.Business.Mnto.Comunes.CalcularTiempo, dt, services)
                Else
                    ApplicationService.GenerateError("La Hora de Fin introducida es menor que la hora de Inicio.")
                End If
            End If
        End If
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)

    End Sub

    <Task()> Public Shared Sub CambioFechas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ' The time is recalculated only when all five fields (unit, both dates and both hours) are
        ' filled. Otherwise the new value is just stored, and the rate and amounts are still
        ' refreshed below.
        If Length(data.Current("UDTiempo")) > 0 AndAlso Length(data.Current("Fecha")) > 0 AndAlso Length(data.Current("FechaFin")) > 0 AndAlso _
            Length(data.Current("HoraInicio")) > 0 AndAlso Length(data.Current("HoraFin")) > 0 Then

            If data.Current("Fecha") <= data.Current("FechaFin") AndAlso data.Current("FechaFin") >= data.Current("Fecha") Then
                Dim dt As New Comunes.DataCalcTiempo(data.Current("Fecha"), data.Current("FechaFin"), data.Current("HoraInicio"), data.Current("HoraFin"), data.Current("UDTiempo"))
                Dim datoTiempo As Double = ProcessServer.ExecuteTask(Of Comunes.DataCalcTiempo, Double)(AddressOf Cyrinex.Expertis.Business.Mnto.Comunes.CalcularTiempo, dt, services)
                ' A zero or negative computed time does not overwrite the TiempoOperario already
                ' on the line.
                If datoTiempo > 0 Then data.Current("TiempoOperario") = datoTiempo
            Else
                ApplicationService.GenerateError("Las Fechas introducidas no son correctas")
            End If
        End If

        ' The hourly rate is looked up again because the rate can depend on the new dates or unit,
        ' using the same TasaRealModA round trip as in CambioOperario.
        Dim odr As BusinessData
        odr = data.Current
        odr("TasaRealModA") = data.Current("TasaModA")
        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cyrinex.Expertis.Business.General.HoraCategoria.ObtenerPrecioHoraCategoria, odr, services)
        data.Current("TasaModA") = odr("TasaRealModA")

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)

    End Sub

    ''' <summary>
    ''' A non-numeric rate raises an error, and an empty one is ignored. The amounts and sale prices
    ''' are recalculated only when the rule context carries FechaSolicitud, which ADDPartesRuta
    ''' supplies. The margin is recalculated whenever the row has a Margen column.
    ''' </summary>
    <Task()> Public Shared Sub CambioTasas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("Campo no numérico.")
            Else
                data.Current(data.ColumnName) = data.Value

                If Not IsNothing(data.Context) AndAlso data.Context.ContainsKey("FechaSolicitud") Then

                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)
                End If
                ' This runs after RecalcularPreciosVenta, so the margin is derived from the sale
                ' price that was just recomputed.
                If data.Current.ContainsKey("Margen") Then ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularMargen, data, services)
            End If
        End If

    End Sub

    <Task()> Public Shared Sub CambioArticulo(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Articulo, data.Current, services)

        ' Only Material lines take a default warehouse and a stock price. The other types keep the
        ' article data filled by Comunes.Articulo.
        If data.Current("Tipo") = Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Material Then
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ArticuloAlmacen, data, services)
            ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf PrecioArticuloAlmacen, data, services)
        End If

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)
    End Sub

    <Task()> Public Shared Sub CambioLote(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' The serial number is checked only when the context flags it as mandatory. In that case
        ' the value must exist for the line's article, and the operator and asset state stored
        ' with that serial number are copied onto the line.
        If Length(data.Value) > 0 AndAlso CType(data.Context("NSerieObligatorio"), Boolean) Then

            Dim dt As DataTable
            Dim art As New Cyrinex.Expertis.Business.Negocio.ArticuloNSerie
            dt = art.SelOnPrimaryKey(data.Current("IDArticulo"), data.Value)

            If dt.Rows.Count > 0 Then
                data.Current("IDOperario") = dt.Rows(0)("IDOperario")
                data.Current("IDEstadoActivo") = dt.Rows(0)("IDEstadoActivo")
            Else
                ' Quoted wraps the article id before it fills the "|" placeholder in the message.
                ApplicationService.GenerateError("El número de serie no existe o no está asignado a el artículo |.", Quoted(data.Current("IDArticulo")))
            End If

        End If

    End Sub

    ''' <summary>
    ''' A new warehouse can change the stock price, so the price is fetched again before the amounts
    ''' and sale prices are recalculated.
    ''' </summary>
    <Task()> Public Shared Sub CambioAlmacen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf PrecioArticuloAlmacen, data, services)

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)

    End Sub

    ''' <summary>
    ''' Handles both Margen and QConsumida. Because RecalcularPreciosVenta rebuilds PrecioVentaA
    ''' from the cost and the margin, a new margin changes the sale price and a new quantity changes
    ''' the sale amount.
    ''' </summary>
    <Task()> Public Shared Sub CambioMargenConsumida(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("Campo no numérico.")
            Else
                data.Current(data.ColumnName) = data.Value

                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)

            End If
        End If

    End Sub

    ''' <summary>
    ''' This is the inverse of the margin rules. It stores the typed price, derives the margin from
    ''' it, and multiplies the price by the line quantity to get the sale amount. It does not call
    ''' RecalcularPreciosVenta, which would recompute the typed price from the margin.
    ''' </summary>
    <Task()> Public Shared Sub CambioPrecioVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim dQ As Double

        If Length(data.Value) > 0 Then
            If Not IsNumeric(data.Value) Then
                ApplicationService.GenerateError("Campo no numérico.")
            Else
                data.Current(data.ColumnName) = data.Value

                dQ = 0
                ' The quantity is the time for MOD, the consumed units for Material, and 1 for
                ' Contrata and Gasto. An unknown Tipo leaves the quantity at 0, so the sale amount
                ' becomes 0. For example, a price of 50 on a MOD line with TiempoOperario 4 gives
                ' ImporteVentaA 200.
                Select Case CType(data.Current("Tipo"), Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl)
                    Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.MOD
                        If data.Current.ContainsKey("TiempoOperario") Then
                            dQ = Nz(data.Current("TiempoOperario"), 0)
                        End If
                    Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Contrata
                        dQ = 1
                    Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Material
                        If data.Current.ContainsKey("QConsumida") Then
                            dQ = Nz(data.Current("QConsumida"), 0)
                        End If
                    Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Gasto
                        dQ = 1
                End Select

                If data.Current.ContainsKey("Margen") Then ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularMargen, data, services)

                data.Current("ImporteVentaA") = Nz(data.Value, 0) * dQ
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the expense data for the new IDGasto without recalculating the amounts.
    ''' </summary>
    <Task()> Public Shared Sub CambioGasto(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessData)(AddressOf Comunes.Gasto, data.Current, services)

    End Sub

    ''' <summary>
    ''' Each discount and the valuation unit feed the Material amount formula, so any change to them
    ''' triggers a full recalculation.
    ''' </summary>
    <Task()> Public Shared Sub CambioDescuentos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularImportes, data, services)
        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf RecalcularPreciosVenta, data, services)

    End Sub

    <Task()> Public Shared Sub ArticuloAlmacen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' The default warehouse is set only when the row has an IDAlmacen column and an article is
        ' chosen. The description is refreshed from the first matching warehouse, if the row has
        ' that column too.
        If data.Current.ContainsKey("IDAlmacen") AndAlso Length(data.Current("IDArticulo")) > 0 Then

            Dim DataArtAlm As New Cyrinex.Expertis.Business.Negocio.DataArtAlm(data.Current("IDArticulo"))

            data.Current("IDAlmacen") = ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.DataArtAlm, String)(AddressOf Cyrinex.Expertis.Business.Negocio.ArticuloAlmacen.AlmacenPredeterminadoArticulo, DataArtAlm, services)

            If data.Current.ContainsKey("DescAlmacen") Then
                Dim dt As DataTable
                dt = New Cyrinex.Expertis.Business.Negocio.Almacen().Filter(New FilterItem("IDAlmacen", FilterOperator.Equal, data.Current("IDAlmacen"), FilterType.String))
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                    data.Current("DescAlmacen") = dt.Rows(0)("DescAlmacen")
                End If
            End If
        End If

    End Sub

    <Task()> Public Shared Sub PrecioArticuloAlmacen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Current("IDArticulo")) > 0 AndAlso Length(data.Current("IDAlmacen")) > 0 Then

            ' The price is requested for one unit of an entry movement on the line's Fecha.
            ' PrecioMatA is taken from the "PrecioA" entry of the returned table.
            Dim dataPrecio As New Cyrinex.Expertis.Business.Negocio.ProcesoStocks.DataPrecioMovimiento(data.Current("IDArticulo"), data.Current("IDAlmacen"), data.Current("Fecha"), 1, Cyrinex.Expertis.Business.BusinessEnum.enumtpmTipoMovimiento.Entrada, 0)

            Dim htData As Hashtable = ProcessServer.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.ProcesoStocks.DataPrecioMovimiento, Hashtable)(AddressOf Cyrinex.Expertis.Business.Negocio.ProcesoStocks.PrecioMovimiento, dataPrecio, services)
            If Not IsNothing(htData) Then data.Current("PrecioMatA") = htData("PrecioA")
        Else
            ' With no article or no warehouse, the material price is reset to 0 rather than left
            ' stale.
            data.Current("PrecioMatA") = 0
        End If
    End Sub

    ''' <summary>
    ''' Margen is the sale price over the cost, minus one, expressed as a percentage. For a Material
    ''' line, PrecioVentaA 120 and PrecioMatA 100 give ((120/100)-1)*100 = 20. A zero price or zero
    ''' cost gives 0 and avoids dividing by zero.
    ''' </summary>
    <Task()> Public Shared Sub CalcularMargen(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim dPVenta As Double
        Dim dImporte As Double
        Dim dTiempo As Double

        If data.Current.ContainsKey("PrecioVentaA") Then dPVenta = Nz(data.Current("PrecioVentaA"), 0)
        Select Case CType(data.Current("Tipo"), Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.MOD
                If data.Current.ContainsKey("TasaModA") Then dImporte = data.Current("TasaModA")
            ' The Contrata cost adds up time times rate, plus material and other costs. With
            ' TiempoOperario 2, TasaModA 30, PrecioMatA 10 and TasaOtrosA 5 the cost is 75. MOD
            ' uses the bare rate as its cost, without the time.
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Contrata
                If data.Current.ContainsKey("TiempoOperario") Then dTiempo = Nz(data.Current("TiempoOperario"), 0)
                If data.Current.ContainsKey("TasaModA") Then dImporte = data.Current("TasaModA") * dTiempo
                If data.Current.ContainsKey("PrecioMatA") Then dImporte += Nz(data.Current("PrecioMatA"), 0)
                If data.Current.ContainsKey("TasaOtrosA") Then dImporte += Nz(data.Current("TasaOtrosA"), 0)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Material
                If data.Current.ContainsKey("PrecioMatA") Then dImporte = data.Current("PrecioMatA")
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Gasto
                If data.Current.ContainsKey("TasaOtrosA") Then dImporte = data.Current("TasaOtrosA")
        End Select

        If dPVenta = 0 OrElse dImporte = 0 Then
            data.Current("Margen") = 0
        Else
            data.Current("Margen") = ((dPVenta / dImporte) - 1) * 100
        End If
    End Sub

    <Task()> Public Shared Sub RecalcularPreciosVenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim dTmp As Double
        Dim dCosto As Double
        Dim dQ As Double

        ' For each line type this works out the unit cost (dCosto) and the quantity (dTmp).
        ' Contrata folds its time into the cost and so uses a quantity of 1. An unknown Tipo
        ' leaves both at 0.
        Select Case CType(data.Current("Tipo"), Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.MOD
                If data.Current.ContainsKey("TasaModA") Then dCosto = Nz(data.Current("TasaModA"), 0)
                If data.Current.ContainsKey("TiempoOperario") Then dTmp = Nz(data.Current("TiempoOperario"), 0)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Contrata
                If data.Current.ContainsKey("TiempoOperario") Then dQ = Nz(data.Current("TiempoOperario"), 0)
                If data.Current.ContainsKey("TasaModA") Then dCosto = Nz(data.Current("TasaModA"), 0) * dQ
                If data.Current.ContainsKey("PrecioMatA") Then dCosto += Nz(data.Current("PrecioMatA"), 0)
                If data.Current.ContainsKey("TasaOtrosA") Then dCosto += Nz(data.Current("TasaOtrosA"), 0)
                dTmp = 1
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Material
                If data.Current.ContainsKey("PrecioMatA") Then dCosto = Nz(data.Current("PrecioMatA"), 0)
                If data.Current.ContainsKey("QConsumida") Then dTmp = Nz(data.Current("QConsumida"), 0)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Gasto
                If data.Current.ContainsKey("TasaOtrosA") Then dCosto = Nz(data.Current("TasaOtrosA"), 0)
                dTmp = 1
        End Select

        If data.Current.ContainsKey("Margen") Then

            ' The rounding decimals come from the currency that MonedaA returns when no date is
            ' given.
            Dim iNDecimalesImporte As Integer = ProcessServer.ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo)(AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaA, Nothing, services).NDecimalesImporte

            ' A zero or null margin leaves the price equal to the cost. For example, PrecioMatA
            ' 100 with Margen 20 gives PrecioVentaA 120, rounded to the currency's decimals.
            If data.Current.ContainsKey("PrecioVentaA") Then data.Current("PrecioVentaA") = xRound(dCosto * IIf(Nz(data.Current("Margen"), 0) <> 0, (1 + (Nz(data.Current("Margen"), 0) / 100)), 1), iNDecimalesImporte)
        End If

        ' The sale amount is the price times the quantity, so a Material price of 120 with
        ' QConsumida 3 gives ImporteVentaA 360. The row must have both columns for this to run.
        If data.Current.ContainsKey("PrecioVentaA") AndAlso data.Current.ContainsKey("ImporteVentaA") Then data.Current("ImporteVentaA") = Nz(data.Current("PrecioVentaA"), 0) * dTmp

    End Sub

    ''' <summary>
    ''' Dispatches to the cost formula for the line's Tipo. A Tipo outside the four cases leaves
    ''' ImporteA untouched.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularImportes(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Select Case CType(data.Current("Tipo"), Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.MOD
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteMOD, data, services)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Contrata
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteContratas, data, services)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Gasto
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteGastos, data, services)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Material
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf CalcularImporteMateriales, data, services)
        End Select
    End Sub

    <Task()> Public Shared Sub CalcularImporteMateriales(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' Null discounts count as 0 and a null valuation unit counts as 1, so a bare quantity and
        ' price still produce an amount.
        Dim dt As New Comunes.DataCalcImpMat(Nz(data.Current("QConsumida"), 0), Nz(data.Current("PrecioMatA"), 0), Nz(data.Current("Dto1"), 0), Nz(data.Current("Dto2"), 0), Nz(data.Current("Dto3"), 0), Nz(data.Current("UDValoracion"), 1))
        data.Current("ImporteA") = ProcessServer.ExecuteTask(Of Comunes.DataCalcImpMat, Double)(AddressOf Cyrinex.Expertis.Business.Mnto.Comunes.CalcularImporteMateriales, dt, services)

    End Sub

    <Task()> Public Shared Sub CalcularImporteMOD(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim iQPedido As Integer = 1
        Dim iTiempoPedido As Cyrinex.Expertis.Business.BusinessEnum.enumorTiempo = Cyrinex.Expertis.Business.BusinessEnum.enumorTiempo.Horas

        ' The ordered quantity defaults to 1 and is replaced only by a non-empty, non-zero
        ' QConsumida. The time unit defaults to hours and is replaced only by a different
        ' non-empty UDTiempo.
        If data.Current.ContainsKey("QConsumida") AndAlso Length(data.Current("QConsumida")) > 0 AndAlso data.Current("QConsumida") <> 0 Then iQPedido = data.Current("QConsumida")
        If data.Current.ContainsKey("UDTiempo") AndAlso Length(data.Current("UDTiempo")) > 0 AndAlso data.Current("UDTiempo") <> Cyrinex.Expertis.Business.BusinessEnum.enumorTiempo.Horas Then iTiempoPedido = data.Current("UDTiempo")

        Dim dt As New Comunes.DataCalcImpMOD(Nz(data.Current("TiempoOperario"), 0), Nz(data.Current("TasaModA"), 0), iQPedido, iTiempoPedido)
        data.Current("ImporteA") = ProcessServer.ExecuteTask(Of Comunes.DataCalcImpMOD, Double)(AddressOf Cyrinex.Expertis.Business.Mnto.Comunes.CalcularImporteMOD, dt, services)

    End Sub

    <Task()> Public Shared Sub CalcularImporteContratas(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)


        ' Unlike the MOD calculation, a null UDTiempo is passed here as 0 instead of falling back
        ' to hours.
        Dim dt As New Comunes.DataCalcImpContratas(Nz(data.Current("TasaOtrosA"), 0), Nz(data.Current("TiempoOperario"), 0), Nz(data.Current("UDTiempo"), 0), Nz(data.Current("TasaModA"), 0), Nz(data.Current("PrecioMatA"), 0))
        data.Current("ImporteA") = ProcessServer.ExecuteTask(Of Comunes.DataCalcImpContratas, Double)(AddressOf Cyrinex.Expertis.Business.Mnto.Comunes.CalcularImporteContratas, dt, services)

    End Sub

    <Task()> Public Shared Sub CalcularImporteGastos(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' The expense amount is the other-cost rate itself. A null TasaOtrosA gives a null
        ' ImporteA.
        data.Current("ImporteA") = data.Current("TasaOtrosA")
    End Sub

#End Region

#Region "Actualización implícita campos"

    ''' <summary>
    ''' The times are normalised first, and the key is assigned before ComprobarFechas, so the
    ''' start-date recalculation sees a row that is already keyed and normalised.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarHoras)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf ComprobarFechas)
    End Sub

    ''' <summary>
    ''' Esta tarea sirve para asignar las horas a los campos dataTime, dado que éstos llevan fechas y al 
    ''' hacer la comparación se obtienen fechas menores. Lo veo pertinente cuando manejamos las horas
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub AsignarHoras(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only the short time text of the current culture is written back into the columns, so the
        ' date part carried by these fields is dropped before saving.
        If Length(data("HoraInicio")) > 0 Then data("HoraInicio") = CDate(data("HoraInicio")).ToShortTimeString
        If Length(data("HoraFin")) > 0 Then data("HoraFin") = CDate(data("HoraFin")).ToShortTimeString

    End Sub

    ''' <summary>
    ''' Asigna la Clave primaria de la Entidad principal
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only new rows with no IDMntoOTControl get a generated number. A key already set on the
        ' row is kept.
        If data.RowState = DataRowState.Added Then

            ' Se establece su clave primaria (Tabla nuevo)
            If Length(data("IDMntoOTControl")) = 0 Then
                data("IDMntoOTControl") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    ''' <summary>
    ''' Tarea que actualiza la fecha de inicio en la cabecera de la OT depenciendo de las máximas y mínimas fechas de la OT-Líneas de Control.
    ''' </summary>
    ''' <param name="data"></param>
    ''' <param name="services"></param>
    ''' <remarks></remarks>
    <Task()> Public Shared Sub ComprobarFechas(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Añadido
        If data.RowState = DataRowState.Added Then
            If Not data("IDOT") Is Nothing OrElse data("IDOT") <> 0 Then
                Dim drLin As New ProcesoOT.DatosCalcFechaInicio
                drLin.DrLinea = data
                drLin.Delete = False
                ProcessServer.ExecuteTask(Of ProcesoOT.DatosCalcFechaInicio)(AddressOf ProcesoOT.CalcularFechaInicio, drLin, services)
            End If
            ' Modificado
        ElseIf data.RowState = DataRowState.Modified Then
            ' A null Fecha on either version becomes Date.MinValue, so a Fecha that is set or
            ' cleared also counts as a change. An edit to other fields does not recompute the OT
            ' start date.
            Dim dtFecha As Date = Nz(data("Fecha"), Date.MinValue)
            Dim dtFechaOriginal As Date = Nz(data("Fecha", DataRowVersion.Original), Date.MinValue)

            If Length(dtFecha) > 0 AndAlso dtFecha <> dtFechaOriginal Then
                Dim drLin As New ProcesoOT.DatosCalcFechaInicio
                drLin.DrLinea = data
                drLin.Delete = False
                ProcessServer.ExecuteTask(Of ProcesoOT.DatosCalcFechaInicio)(AddressOf ProcesoOT.CalcularFechaInicio, drLin, services)
            End If
        End If

    End Sub

#End Region

#Region "Validación entidad"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatos)
    End Sub

    ''' <summary>
    ''' IDOT is required for every line. Each Tipo then requires its own reference: the trade for
    ''' MOD, the article for Material, the contrata for Contrata, and the expense for Gasto. A Tipo
    ''' outside these four needs nothing more.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatos(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDOT")) = 0 Then ApplicationService.GenerateError("La Orden de Trabajo es un dato obligatorio.")
        Select Case CType(data("Tipo"), Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl)
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.MOD
                If Length(data("IDOficio")) = 0 Then ApplicationService.GenerateError("El Oficio es un dato obligatorio.")
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Material
                If Length(data("IDArticulo")) = 0 Then ApplicationService.GenerateError("El Artículo es un dato obligatorio.")
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Contrata
                If Length(data("IDContrata")) = 0 Then ApplicationService.GenerateError("La Contrata es un dato obligatorio.")
            Case Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Gasto
                If Length(data("IDGasto")) = 0 Then ApplicationService.GenerateError("El Gasto es un dato obligatorio.")
        End Select

    End Sub
#End Region

#Region "Métodos Públicos"

    ''' <summary>
    ''' Builds one control line per row of dtLineasPartes and saves all of them in a single Update
    ''' at the end. Nothing happens when info is Nothing or there are no rows.
    ''' </summary>
    <Task()> Public Shared Sub ADDPartesRuta(ByVal info As AltaPartesInfo, ByVal services As ServiceProvider)

        If Not info Is Nothing AndAlso info.dtLineasPartes.Rows.Count > 0 Then

            Dim busines As New MntoOTControlLinea
            Dim dtControl As DataTable = busines.AddNew
            Dim drLin As DataRow

            For Each drLin In info.dtLineasPartes.Select()
                Dim dr As DataRow = dtControl.NewRow

                dr("IDOT") = drLin("IDOT")
                ' Coeficiente is a percentage share of the total time, so a Tiempo of 8 with
                ' Coeficiente 25 gives 8*25/100 = 2.
                dr("TiempoOperario") = (info.Tiempo * drLin("Coeficiente") / 100)
                dr("Fecha") = info.FechaParte
                dr("FechaFin") = info.FechaParte
                dr("IDHora") = info.IDHora
                dr("TasaModA") = info.ImporteTasa
                ' An external worker produces a Contrata line charged to the supplier. Otherwise
                ' the line is MOD.
                If info.Externo Then
                    dr("Tipo") = Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.Contrata
                    dr("IDContrata") = info.IDProveedor
                Else
                    dr("Tipo") = Cyrinex.Expertis.Business.BusinessEnum.enumOTTipoLineasControl.MOD
                End If
                dr("IDOperario") = info.IDOperario
                If Length(info.IDOficio) > 0 Then dr("IDOficio") = info.IDOficio
                If Length(info.IDCategoria) > 0 Then dr("IDCategoria") = info.IDCategoria
                dr("UDTiempo") = Cyrinex.Expertis.Business.BusinessEnum.enumorTiempo.Horas

                ' FechaSolicitud in the context is what makes CambioTasas recalculate the amounts
                ' and sale prices. The rule is applied before the row is added to the table, so
                ' each row goes in with its values already computed.
                Dim b As New Cyrinex.Expertis.Engine.BusinessData
                b.Add("FechaSolicitud", info.FechaParte)
                busines.ApplyBusinessRule("TasaModA", dr("TasaModA"), dr, b)
                dtControl.Rows.Add(dr)

            Next

            busines.Update(dtControl)

        End If
    End Sub

#End Region

End Class
