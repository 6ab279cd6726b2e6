''' <summary>
''' The rules of the fixed-asset screens (037) on the depreciable elements: the first instalment of
''' a depreciation plan, the depreciation proposal up to a date (by months or by days), the
''' depreciation table of an element, undoing a posted depreciation, and the elements made from
''' purchase invoice lines.
''' </summary>
''' <remarks>
''' A plan depreciates the depreciable value (revalued value less residual value) by the yearly
''' percentages of its depreciation type (TipoAmortizacionCabecera.PorcentajeAño), counted in years
''' of the element's life from its start of depreciation (FechaInicioContabilizacion, else its
''' purchase date). By months each month of a year of life takes a twelfth of that year's charge;
''' by days each day takes a 365th. What is still to depreciate is its net book value.
''' </remarks>
Partial Public Class ElementoAmortizable

#Region " Plan de amortización "

    ''' <summary>The yearly percentages of the depreciation types read once per call.</summary>
    Private Class PlanesAmortizacion
        Private ReadOnly mPorcentajes As New Dictionary(Of String, Double)
        Public Function Porcentaje(ByVal IDTipoAmortizacion As String, ByVal NAño As Integer) As Double
            Dim clave As String = IDTipoAmortizacion & "|" & NAño
            If Not mPorcentajes.ContainsKey(clave) Then
                mPorcentajes(clave) = TipoAmortizacionCabecera.PorcentajeAño(IDTipoAmortizacion, NAño)
            End If
            Return mPorcentajes(clave)
        End Function
    End Class

    ''' <summary>
    ''' The charge of a plan between two dates (both included) for an element whose depreciation
    ''' starts on Inicio: by months every month from Desde's to Hasta's is charged whole; by days
    ''' every day is.
    ''' </summary>
    Private Shared Function CuotaPeriodo(ByVal planes As PlanesAmortizacion, ByVal IDTipoAmortizacion As String, ByVal Base As Double, _
                                         ByVal Inicio As Date, ByVal Desde As Date, ByVal Hasta As Date, ByVal PorMeses As Boolean) As Double
        Dim cuota As Double
        If Base = 0 OrElse Length(IDTipoAmortizacion) = 0 Then Return 0
        If Desde < Inicio Then Desde = Inicio
        If Hasta < Desde Then Return 0
        If PorMeses Then
            Dim mesInicio As Integer = Inicio.Year * 12 + Inicio.Month - 1
            Dim mesDesde As Integer = Desde.Year * 12 + Desde.Month - 1
            Dim mesHasta As Integer = Hasta.Year * 12 + Hasta.Month - 1
            For m As Integer = mesDesde To mesHasta
                cuota += Base * planes.Porcentaje(IDTipoAmortizacion, (m - mesInicio) \ 12 + 1) / 100 / 12
            Next
        Else
            Dim n As Integer = 1
            Do
                Dim desdeAño As Date = Inicio.AddYears(n - 1)
                If desdeAño > Hasta Then Exit Do
                Dim hastaAño As Date = Inicio.AddYears(n).AddDays(-1)
                Dim d1 As Date = IIf(Desde > desdeAño, Desde, desdeAño)
                Dim d2 As Date = IIf(Hasta < hastaAño, Hasta, hastaAño)
                If d2 >= d1 Then cuota += Base * planes.Porcentaje(IDTipoAmortizacion, n) / 100 * ((d2 - d1).Days + 1) / 365
                n += 1
            Loop
        End If
        Return cuota
    End Function

    Private Shared Function InicioAmortizacion(ByVal dr As DataRow, ByVal campoAlta As String) As Date
        If Not dr.IsNull("FechaInicioContabilizacion") Then Return CDate(dr("FechaInicioContabilizacion"))
        Return CDate(dr(campoAlta))
    End Function

    Private Shared Function DecimalesA(ByVal services As ServiceProvider) As Integer
        Return services.GetService(Of MonedaCache)().MonedaA.NDecimalesImporte
    End Function

    ''' <summary>The last day of the month of the date (the posting date of a run by months).</summary>
    <Task()> Public Shared Function FechaFinMesTask(ByVal Fecha As Date, ByVal services As ServiceProvider) As Date
        Return New Date(Fecha.Year, Fecha.Month, 1).AddMonths(1).AddDays(-1)
    End Function

#End Region

#Region " Primera cuota "

    <Serializable()> Public Class DataCalcPrimeraCuota
        Public IDTipoAmortizacion As String
        Public ValorTotal As Double
        Public ValorResidual As Double
        Public Sub New(ByVal IDTipoAmortizacion As String, ByVal ValorTotal As Double, ByVal ValorResidual As Double)
            Me.IDTipoAmortizacion = IDTipoAmortizacion
            Me.ValorTotal = ValorTotal
            Me.ValorResidual = ValorResidual
        End Sub
    End Class

    <Serializable()> Public Class DatosCuotaAmortizacion
        Public DotacionElementoA As Double
        Public VidaUtil As Integer
        Public PorcentajeAnual As Double
    End Class

    ''' <summary>
    ''' The first yearly instalment of a plan: the first year's percentage of the type applied to
    ''' the depreciable value (total less residual), with the type's useful life. A plan without a
    ''' type gives no instalment.
    ''' </summary>
    <Task()> Public Shared Function CalcularPrimeraCuota(ByVal data As DataCalcPrimeraCuota, ByVal services As ServiceProvider) As DatosCuotaAmortizacion
        Dim datos As New DatosCuotaAmortizacion
        If Length(data.IDTipoAmortizacion) > 0 Then
            datos.PorcentajeAnual = TipoAmortizacionCabecera.PorcentajeAño(data.IDTipoAmortizacion, 1)
            datos.VidaUtil = TipoAmortizacionCabecera.VidaUtilTipo(data.IDTipoAmortizacion)
            datos.DotacionElementoA = xRound((data.ValorTotal - data.ValorResidual) * datos.PorcentajeAnual / 100, DecimalesA(services))
        End If
        Return datos
    End Function

#End Region

#Region " Propuesta de amortización "

    <Serializable()> Public Class DataPropuestasAmort
        ''' <summary>One row per element: IDElemento, PorMeses, FechaUltimaContabilizacion,
        ''' FechaAltaElemento, FechaInicioContabilizacion, ValorRealAmortizadoA, ValorResidualA,
        ''' ValorTotalRevalElementoA, ValorTotalPlusvaliaA, ValorNetoContableElementoA,
        ''' ValorNetoContablePlusvaliaA (and the B values).</summary>
        Public Datos As DataTable
        Public FechaPropuesta As Date
        Public PorMeses As Boolean
        Public CalcularAjustes As Boolean
        Public Sub New(ByVal Datos As DataTable, ByVal FechaPropuesta As Date, ByVal PorMeses As Boolean, ByVal CalcularAjustes As Boolean)
            Me.Datos = Datos
            Me.FechaPropuesta = FechaPropuesta
            Me.PorMeses = PorMeses
            Me.CalcularAjustes = CalcularAjustes
        End Sub
    End Class

    ''' <summary>The proposal of every element by months (PorMeses) or by days, whatever the element's own setting.</summary>
    <Task()> Public Shared Function PropuestaAmortizacion(ByVal data As DataPropuestasAmort, ByVal services As ServiceProvider) As DataTable
        Return Propuesta(data, False, services)
    End Function

    ''' <summary>The proposal of every element by its own setting (its PorMeses column).</summary>
    <Task()> Public Shared Function PropuestaAmortizacionSegunElemento(ByVal data As DataPropuestasAmort, ByVal services As ServiceProvider) As DataTable
        Return Propuesta(data, True, services)
    End Function

    ''' <summary>
    ''' For each element, what its accounting plan charges from the day after its last posting (or
    ''' from its start) up to the proposed date (by months, to the end of that month), at most its
    ''' net book value (AmortizacionPdteA); the same on its revaluation gain (AmortizacionPlusPdteA);
    ''' and, when asked, what the plan should have charged before that period and was not
    ''' (AjusteRevalorizacionA, e.g. after a revaluation raised the value).
    ''' </summary>
    Private Shared Function Propuesta(ByVal data As DataPropuestasAmort, ByVal segunElemento As Boolean, ByVal services As ServiceProvider) As DataTable
        Dim resultado As New DataTable
        resultado.Columns.Add("IDElemento", GetType(String))
        resultado.Columns.Add("AmortizacionPdteA", GetType(Double))
        resultado.Columns.Add("AjusteRevalorizacionA", GetType(Double))
        resultado.Columns.Add("AmortizacionPlusPdteA", GetType(Double))
        If data.Datos Is Nothing Then Return resultado

        Dim planes As New PlanesAmortizacion
        Dim decimales As Integer = DecimalesA(services)
        Dim elementos As New ElementoAmortizable
        For Each dr As DataRow In data.Datos.Rows
            If dr.RowState = DataRowState.Deleted Then Continue For
            Dim elemento As DataTable = elementos.SelOnPrimaryKey(dr("IDElemento"))
            If elemento.Rows.Count = 0 Then Continue For
            Dim tipo As String = Nz(elemento.Rows(0)("IDCodigoAmortizacionContable"), String.Empty)
            Dim porMeses As Boolean = IIf(segunElemento, CBool(Nz(dr("PorMeses"), True)), data.PorMeses)

            Dim inicio As Date = InicioAmortizacion(dr, "FechaAltaElemento")
            Dim desde As Date = IIf(dr.IsNull("FechaUltimaContabilizacion"), inicio, CDate(Nz(dr("FechaUltimaContabilizacion"), inicio)).AddDays(1))
            Dim hasta As Date = IIf(porMeses, FechaFinMesTask(data.FechaPropuesta, services), data.FechaPropuesta)

            Dim baseA As Double = Nz(dr("ValorTotalRevalElementoA"), 0) - Nz(dr("ValorResidualA"), 0)
            Dim netoA As Double = Nz(dr("ValorNetoContableElementoA"), 0)
            Dim cuota As Double = xRound(CuotaPeriodo(planes, tipo, baseA, inicio, desde, hasta, porMeses), decimales)
            If cuota > netoA Then cuota = Math.Max(netoA, 0)

            Dim ajuste As Double
            If data.CalcularAjustes AndAlso desde > inicio Then
                Dim teorico As Double = xRound(CuotaPeriodo(planes, tipo, baseA, inicio, inicio, desde.AddDays(-1), porMeses), decimales)
                ajuste = teorico - Nz(dr("ValorRealAmortizadoA"), 0)
                If ajuste < 0 Then ajuste = 0
                If cuota + ajuste > netoA Then ajuste = Math.Max(netoA - cuota, 0)
            End If

            Dim plus As Double = xRound(CuotaPeriodo(planes, tipo, Nz(dr("ValorTotalPlusvaliaA"), 0), inicio, desde, hasta, porMeses), decimales)
            Dim netoPlus As Double = Nz(dr("ValorNetoContablePlusvaliaA"), 0)
            If plus > netoPlus Then plus = Math.Max(netoPlus, 0)

            Dim nueva As DataRow = resultado.NewRow
            nueva("IDElemento") = dr("IDElemento")
            nueva("AmortizacionPdteA") = cuota
            nueva("AjusteRevalorizacionA") = ajuste
            nueva("AmortizacionPlusPdteA") = plus
            resultado.Rows.Add(nueva)
        Next
        Return resultado
    End Function

#End Region

#Region " Tabla de amortización "

    ''' <summary>
    ''' The depreciation table of an element (037 frmTablaAmortiz): one row per calendar year of
    ''' its life with what each plan charges (AmortContable, AmortTecnica, AmortFiscal, by months)
    ''' and what was posted (AmortRealizada), and for each the month by month amounts as
    ''' "Mes1=1;Amortizacion1=..;Mes2=2;..." (AmortContableMensual, ...).
    ''' </summary>
    <Task()> Public Shared Function GetAmortizacionElementoSimulacion(ByVal IDElemento As String, ByVal services As ServiceProvider) As DataTable
        Dim tabla As New DataTable
        tabla.Columns.Add("Año", GetType(Integer))
        For Each plan As String In New String() {"AmortContable", "AmortTecnica", "AmortFiscal", "AmortRealizada"}
            tabla.Columns.Add(plan, GetType(Double))
            tabla.Columns.Add(plan & "Mensual", GetType(String))
        Next
        Dim elemento As DataTable = New ElementoAmortizable().SelOnPrimaryKey(IDElemento)
        If elemento.Rows.Count = 0 Then Return tabla
        Dim dr As DataRow = elemento.Rows(0)
        Dim decimales As Integer = DecimalesA(services)
        Dim planes As New PlanesAmortizacion
        Dim inicio As Date = InicioAmortizacion(dr, "FechaCompra")
        Dim baseA As Double = Nz(dr("ValorTotalRevalElementoA"), 0) - Nz(dr("ValorResidualA"), 0)
        Dim tipos() As String = {Nz(dr("IDCodigoAmortizacionContable"), String.Empty), Nz(dr("IDCodigoAmortizacionTecnica"), String.Empty), Nz(dr("IDCodigoAmortizacionFiscal"), String.Empty)}

        Dim registros As DataTable = New AmortizacionRegistro().Filter(New StringFilterItem("IDElemento", IDElemento))
        Dim vida As Integer
        For Each t As String In tipos
            vida = Math.Max(vida, TipoAmortizacionCabecera.VidaUtilTipo(t))
        Next
        Dim ultimoAño As Integer = inicio.Year + vida
        For Each r As DataRow In registros.Rows
            ultimoAño = Math.Max(ultimoAño, CInt(r("AñoContabilizacion")))
        Next

        Dim acumulado(2) As Double
        For año As Integer = inicio.Year To ultimoAño
            Dim fila As DataRow = tabla.NewRow
            fila("Año") = año
            For p As Integer = 0 To 3
                Dim total As Double
                Dim meses As New System.Text.StringBuilder
                For mes As Integer = 1 To 12
                    Dim importe As Double
                    If p < 3 Then
                        Dim d1 As New Date(año, mes, 1)
                        importe = xRound(CuotaPeriodo(planes, tipos(p), baseA, inicio, d1, d1.AddMonths(1).AddDays(-1), True), decimales)
                        If acumulado(p) + importe > baseA Then importe = Math.Max(baseA - acumulado(p), 0)
                        acumulado(p) += importe
                    Else
                        importe = 0
                        For Each r As DataRow In registros.Select("[AñoContabilizacion] = " & año & " AND [MesContabilizacion] = " & mes)
                            importe += Nz(r("ValorAmortizadoA"), 0)
                        Next
                    End If
                    total += importe
                    If meses.Length > 0 Then meses.Append(";")
                    meses.AppendFormat("Mes{0}={0};Amortizacion{0}={1}", mes, importe)
                Next
                Dim nombre As String = New String() {"AmortContable", "AmortTecnica", "AmortFiscal", "AmortRealizada"}(p)
                fila(nombre) = xRound(total, decimales)
                fila(nombre & "Mensual") = meses.ToString
                total = 0
            Next
            tabla.Rows.Add(fila)
        Next
        Return tabla
    End Function

#End Region

#Region " Deshacer amortización "

    ''' <summary>
    ''' Undoes the postings of the rows given (IDElemento, IDEjercicio, NAsiento): deletes their
    ''' journal entries and the element's runs of those entries, gives back to the element what they
    ''' had depreciated, and makes its previous run (if any) its last posting again.
    ''' </summary>
    <Task()> Public Shared Sub DeshacerAmortizacion(ByVal dt As DataTable, ByVal services As ServiceProvider)
        If dt Is Nothing Then Exit Sub
        Dim elementos As New ElementoAmortizable
        Dim registro As New AmortizacionRegistro
        Dim asientos As New List(Of String)
        Dim diario As BusinessHelper = BusinessHelper.CreateBusinessObject("DiarioContable")
        For Each dr As DataRow In dt.Rows
            If dr.RowState = DataRowState.Deleted OrElse Length(dr("NAsiento")) = 0 Then Continue For
            Dim f As New Filter
            f.Add(New StringFilterItem("IDElemento", dr("IDElemento")))
            f.Add(New StringFilterItem("IDEjercicio", dr("IDEjercicio")))
            f.Add(New NumberFilterItem("NAsiento", dr("NAsiento")))
            Dim deshechos As DataTable = registro.Filter(f)
            Dim elemento As DataTable = elementos.SelOnPrimaryKey(dr("IDElemento"))
            If elemento.Rows.Count > 0 AndAlso deshechos.Rows.Count > 0 Then
                Dim el As DataRow = elemento.Rows(0)
                For Each r As DataRow In deshechos.Rows
                    el("ValorAmortizadoElementoA") = Nz(el("ValorAmortizadoElementoA"), 0) - Nz(r("ValorAmortizadoA"), 0)
                    el("ValorNetoContableElementoA") = Nz(el("ValorNetoContableElementoA"), 0) + Nz(r("ValorAmortizadoA"), 0)
                    el("ValorAmortizadoElementoB") = Nz(el("ValorAmortizadoElementoB"), 0) - Nz(r("ValorAmortizadoB"), 0)
                    el("ValorNetoContableElementoB") = Nz(el("ValorNetoContableElementoB"), 0) + Nz(r("ValorAmortizadoB"), 0)
                    el("ValorAmortizadoPlusvaliaA") = Nz(el("ValorAmortizadoPlusvaliaA"), 0) - Nz(r("ValorAmortizadoPlusvaliaA"), 0)
                    el("ValorNetoContablePlusvaliaA") = Nz(el("ValorNetoContablePlusvaliaA"), 0) + Nz(r("ValorAmortizadoPlusvaliaA"), 0)
                    el("ValorAmortizadoPlusvaliaB") = Nz(el("ValorAmortizadoPlusvaliaB"), 0) - Nz(r("ValorAmortizadoPlusvaliaB"), 0)
                    el("ValorNetoContablePlusvaliaB") = Nz(el("ValorNetoContablePlusvaliaB"), 0) + Nz(r("ValorAmortizadoPlusvaliaB"), 0)
                Next
                registro.Delete(deshechos)

                Dim anteriores As DataTable = registro.Filter(New StringFilterItem("IDElemento", dr("IDElemento")), "FechaContabilizacion DESC")
                If anteriores.Rows.Count > 0 Then
                    Dim ultimo As DataRow = anteriores.Rows(0)
                    el("FechaUltimaContabilizacion") = ultimo("FechaContabilizacion")
                    el("MesUltimoContabilizado") = ultimo("MesContabilizacion")
                    el("AñoUltimoContabilizado") = ultimo("AñoContabilizacion")
                    el("ValorUltimoContabilizadoA") = ultimo("ValorAmortizadoA")
                    el("ValorUltimoContabilizadoB") = ultimo("ValorAmortizadoB")
                    el("IDEjercicio") = ultimo("IDEjercicio")
                    el("NAsiento") = ultimo("NAsiento")
                Else
                    For Each campo As String In New String() {"FechaUltimaContabilizacion", "MesUltimoContabilizado", "AñoUltimoContabilizado", "ValorUltimoContabilizadoA", "ValorUltimoContabilizadoB", "IDEjercicio", "NAsiento"}
                        el(campo) = DBNull.Value
                    Next
                End If
                elementos.Update(elemento)
            End If

            Dim clave As String = dr("IDEjercicio") & "|" & dr("NAsiento")
            If Not asientos.Contains(clave) Then
                asientos.Add(clave)
                Dim fa As New Filter
                fa.Add(New StringFilterItem("IDEjercicio", dr("IDEjercicio")))
                fa.Add(New NumberFilterItem("NAsiento", dr("NAsiento")))
                Dim apuntes As DataTable = diario.Filter(fa)
                If apuntes.Rows.Count > 0 Then diario.Delete(apuntes)
            End If
        Next
    End Sub

#End Region

#Region " Elementos desde facturas de compra "

    ''' <summary>
    ''' Adds to each element the invoice lines just linked to it (rows with IDElemento and
    ''' ImporteA, ImporteB): its purchase value, revalued value and net book value grow by them.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarElemento(ByVal dt As DataTable, ByVal services As ServiceProvider)
        Dim elementos As New ElementoAmortizable
        For Each id As String In (From r As DataRow In dt.Rows Where r.RowState <> DataRowState.Deleted Select CStr(r("IDElemento"))).Distinct().ToList()
            Dim elemento As DataTable = elementos.SelOnPrimaryKey(id)
            If elemento.Rows.Count = 0 Then Continue For
            Dim el As DataRow = elemento.Rows(0)
            For Each r As DataRow In dt.Select("IDElemento = '" & id.Replace("'", "''") & "'")
                Dim a As Double = Nz(r("ImporteA"), 0)
                Dim b As Double = IIf(dt.Columns.Contains("ImporteB"), Nz(r("ImporteB"), 0), 0)
                el("ValorTotalElementoA") = Nz(el("ValorTotalElementoA"), 0) + a
                el("ValorTotalRevalElementoA") = Nz(el("ValorTotalRevalElementoA"), 0) + a
                el("ValorNetoContableElementoA") = Nz(el("ValorNetoContableElementoA"), 0) + a
                el("ValorTotalElementoB") = Nz(el("ValorTotalElementoB"), 0) + b
                el("ValorTotalRevalElementoB") = Nz(el("ValorTotalRevalElementoB"), 0) + b
                el("ValorNetoContableElementoB") = Nz(el("ValorNetoContableElementoB"), 0) + b
            Next
            elementos.Update(elemento)
        Next
    End Sub

    <Serializable()> Public Class DataMostrarElemFact
        Public DtContador As DataTable
        Public IDProcess As Guid
        ''' <summary>0 one element per line, 1 per management centre, 2 per supplier and centre (037 frmElementos.Seleccion).</summary>
        Public AgruparPor As Integer
        Public Sub New(ByVal DtContador As DataTable, ByVal IDProcess As Guid, ByVal AgruparPor As Integer)
            Me.DtContador = DtContador
            Me.IDProcess = IDProcess
            Me.AgruparPor = AgruparPor
        End Sub
    End Class

    ''' <summary>
    ''' The elements proposed from the purchase invoice lines marked on the server under the
    ''' process (vNegInversionFacturaCompra joined to xNumericCheck): one per line, or the lines of
    ''' one management centre (of one supplier) together, their amounts added. Each proposal keeps
    ''' its lines (IDLineasFactura, comma separated), the counter its code will be drawn from, its
    ''' purchase date (the latest invoice) and the depreciable values.
    ''' </summary>
    <Task()> Public Shared Function MostrarElementosFacturas(ByVal data As DataMostrarElemFact, ByVal services As ServiceProvider) As DataTable
        Dim lineas As DataTable = New DataEngine().Filter("vNegInversionFacturaCompraCheck", New GuidFilterItem("IDProcess", data.IDProcess), Nothing, "IDLineaFactura")
        Dim propuesta As DataTable = New ElementoAmortizable().AddNew()
        For Each c As String In New String() {"IDContador", "IDLineasFactura", "IDCContableFactura", "IDEjercicioBaja"}
            If Not propuesta.Columns.Contains(c) Then propuesta.Columns.Add(c, GetType(String))
        Next
        Dim idContador As String = Nothing
        If Not data.DtContador Is Nothing AndAlso data.DtContador.Rows.Count > 0 Then idContador = CStr(data.DtContador.Rows(0)("IDContador"))

        Dim grupos As New Dictionary(Of String, DataRow)
        For Each l As DataRow In lineas.Rows
            Dim clave As String
            Select Case data.AgruparPor
                Case 1 : clave = Nz(l("IDCentroGestion"), String.Empty)
                Case 2 : clave = Nz(l("IDProveedor"), String.Empty) & "|" & Nz(l("IDCentroGestion"), String.Empty)
                Case Else : clave = CStr(l("IDLineaFactura"))
            End Select
            Dim p As DataRow = Nothing
            If Not grupos.TryGetValue(clave, p) Then
                p = propuesta.NewRow
                p("IDElemento") = CStr(l("IDLineaFactura"))
                p("IDContador") = idContador
                p("DescElemento") = l("DescArticulo")
                p("IdCentroGestion") = l("IDCentroGestion")
                p("FechaCompra") = l("FechaFactura")
                p("FechaInicioContabilizacion") = l("FechaFactura")
                p("IDCContableFactura") = l("IDCContable")
                p("NFactura") = l("NFactura")
                p("ValorResidualA") = 0 : p("ValorResidualB") = 0
                p("ValorTotalElementoA") = 0 : p("ValorTotalElementoB") = 0
                p("IDLineasFactura") = String.Empty
                grupos(clave) = p
                propuesta.Rows.Add(p)
            End If
            p("ValorTotalElementoA") = p("ValorTotalElementoA") + Nz(l("ImporteA"), 0)
            p("ValorTotalElementoB") = p("ValorTotalElementoB") + Nz(l("ImporteB"), 0)
            p("ValorTotalRevalElementoA") = p("ValorTotalElementoA")
            p("ValorTotalRevalElementoB") = p("ValorTotalElementoB")
            p("ValorNetoContableElementoA") = p("ValorTotalElementoA")
            p("ValorNetoContableElementoB") = p("ValorTotalElementoB")
            If CDate(l("FechaFactura")) > CDate(p("FechaCompra")) Then p("FechaCompra") = l("FechaFactura") : p("FechaInicioContabilizacion") = l("FechaFactura")
            p("IDLineasFactura") = p("IDLineasFactura") & IIf(Length(p("IDLineasFactura")) > 0, ",", String.Empty) & CStr(l("IDLineaFactura"))
        Next
        Return propuesta
    End Function

    ''' <summary>
    ''' Saves the elements proposed from invoice lines (their codes already drawn): each gets its
    ''' first instalment and useful life from its accounting plan, starts depreciating on its
    ''' purchase date, and its invoice lines are linked to it (ElementoAmortizableFCL) and marked as
    ''' invested.
    ''' </summary>
    <Task()> Public Shared Function InsertDtAutomatico(ByVal dt As DataTable, ByVal services As ServiceProvider) As DataTable
        Dim elementos As New ElementoAmortizable
        Dim nuevos As DataTable = elementos.AddNew()
        Dim enlaces As New DataTable
        enlaces.Columns.Add("IDElemento", GetType(String))
        enlaces.Columns.Add("IDLineaFactura", GetType(Integer))
        For Each r As DataRow In dt.Rows
            If r.RowState = DataRowState.Deleted Then Continue For
            Dim n As DataRow = nuevos.NewRow
            For Each c As DataColumn In nuevos.Columns
                If dt.Columns.Contains(c.ColumnName) AndAlso Not r.IsNull(c.ColumnName) Then n(c.ColumnName) = r(c.ColumnName)
            Next
            If n.IsNull("PorMeses") Then n("PorMeses") = True
            If n.IsNull("Baja") Then n("Baja") = False
            n("AmortizacionAutomatica") = True
            n("ValorNetoContableElementoA") = Nz(n("ValorTotalRevalElementoA"), 0) - Nz(n("ValorResidualA"), 0)
            n("ValorNetoContableElementoB") = Nz(n("ValorTotalRevalElementoB"), 0) - Nz(n("ValorResidualB"), 0)
            Dim cuota As DatosCuotaAmortizacion = CalcularPrimeraCuota(New DataCalcPrimeraCuota(Nz(n("IDCodigoAmortizacionContable"), String.Empty), Nz(n("ValorTotalRevalElementoA"), 0), Nz(n("ValorResidualA"), 0)), services)
            n("DotacionContableElementoA") = cuota.DotacionElementoA
            n("VidaContableElemento") = cuota.VidaUtil
            n("PorcentajeAnualContable") = cuota.PorcentajeAnual
            nuevos.Rows.Add(n)
            If dt.Columns.Contains("IDLineasFactura") Then
                For Each idLinea As String In CStr(Nz(r("IDLineasFactura"), String.Empty)).Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries)
                    enlaces.Rows.Add(n("IDElemento"), CInt(idLinea))
                Next
            End If
        Next
        elementos.Update(nuevos)
        If enlaces.Rows.Count > 0 Then ElementoAmortizableFCL.AddFactura(enlaces, services)
        Return dt
    End Function

    ''' <summary>
    ''' As InsertDtAutomatico, for elements that replace others (IDElementoOrigen): the replaced
    ''' element is written off on the date and fiscal year given.
    ''' </summary>
    <Task()> Public Shared Function InsertElementoMaterial(ByVal dt As DataTable, ByVal services As ServiceProvider) As DataTable
        InsertDtAutomatico(dt, services)
        Dim elementos As New ElementoAmortizable
        For Each r As DataRow In dt.Rows
            If r.RowState = DataRowState.Deleted OrElse Length(r("IDElementoOrigen")) = 0 Then Continue For
            Dim origen As DataTable = elementos.SelOnPrimaryKey(r("IDElementoOrigen"))
            If origen.Rows.Count = 0 Then Continue For
            origen.Rows(0)("Baja") = True
            origen.Rows(0)("FechaBaja") = r("FechaBaja")
            origen.Rows(0)("IdEjercicioBaja") = r("IDEjercicioBaja")
            elementos.Update(origen)
        Next
        Return dt
    End Function

#End Region

End Class
