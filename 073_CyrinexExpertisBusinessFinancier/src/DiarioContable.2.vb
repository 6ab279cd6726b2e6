' Business-rule tasks for journal entry lines: most receive the row being edited, write the
' incoming column value into it first, and then validate it or fill the fields that depend on it.
' A change of account resolves the exercise, loads the account's plan data, and fills the
' description, currency, analytic flag and account prefixes. Debit/credit changes derive the
' signed entry amounts and the amounts in the second currency. Account, date and (unless
' suppressed) currency-A amount changes finish by running AplicarCambioDivisa. Option Compare Text
' makes string comparisons such as DH = "D" case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

Partial Public Class DiarioContable
    Inherits BusinessHelper

#Region " Tareas de negocio "

    ''' <summary>
    ''' Origin values win only when both keys exist, IDMonedaOrigen is non-empty and ImpMonedaOrigen
    ''' is not DBNull; otherwise ImpMoneda is derived from ImpApunteA using the rate of IDMoneda at
    ''' FechaApunte.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporteDivisa(ByVal Current As IPropertyAccessor, ByVal services As ServiceProvider)
        If Current.ContainsKey("IDMonedaOrigen") AndAlso Current.ContainsKey("ImpMonedaOrigen") AndAlso Length(Current("IDMonedaOrigen")) > 0 AndAlso Not IsDBNull(Current("ImpMonedaOrigen")) Then
            Current("IDMoneda") = Current("IDMonedaOrigen")
            Current("ImpMoneda") = Current("ImpMonedaOrigen")
        Else
            ' A null FechaApunte becomes Date.MinValue through Nz, so a missing date falls into
            ' the branch that zeroes ImpMoneda.
            If Length(Current("IDMoneda")) > 0 AndAlso Nz(Current("FechaApunte"), Date.MinValue) <> Date.MinValue Then
                Dim dataMon As New Moneda.DatosObtenerMoneda
                dataMon.IDMoneda = CStr(Current("IDMoneda"))
                dataMon.Fecha = CType(Current("FechaApunte"), Date)
                Dim infoMon As MonedaInfo = ProcessServer.ExecuteTask(Of Moneda.DatosObtenerMoneda, MonedaInfo)(AddressOf Moneda.ObtenerMoneda, dataMon, services)
                Dim cambio As Double = infoMon.CambioA
                If cambio <> 0 Then
                    ' Example: ImpApunteA 120, CambioA 1.2 and 2 decimals give ImpMoneda 100.00; a
                    ' null ImpApunteA yields 0.
                    Current("ImpMoneda") = xRound(Nz(Current("ImpApunteA"), 0) / cambio, infoMon.NDecimalesImporte)
                Else
                    ' No puede haber cambio cero
                    Current("ImpMoneda") = 0
                End If
            Else
                ' En multi-moneda, la moneda de origen tiene que corresponder con la del apunte. Si están vacías no hay importe que recuperar; 
                ' y no tiene sentido usar la moneda de la cuenta, porque puede llegar a no coincidir con IDMonedaOrigen
                Current("ImpMoneda") = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' The exercise comes from the context's EjercicioActual when present, otherwise from the
    ''' default exercise for today's date. If that exercise is closed, only the assigned value
    ''' remains and nothing else is filled.
    ''' </summary>
    <Task()> Public Shared Sub CambioCContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value
        Dim tmpEjercicio As String
        If Not data.Context Is Nothing AndAlso data.Context.ContainsKey("EjercicioActual") AndAlso Length(data.Context("EjercicioActual")) > 0 Then
            tmpEjercicio = CType(data.Context("EjercicioActual"), String)
        Else
            ' Tomamos la fecha del sistema
            tmpEjercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Date.Today, services)
        End If

        Dim tmpCContable As String
        tmpCContable = data.Current("IDCContable") & String.Empty
        ' An empty account stops here with an error before any exercise or plan lookup.
        If Len(tmpCContable) = 0 Then
            ApplicationService.GenerateError("Introduzca la Cuenta.")
        Else
            Dim serviceEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))
            Dim tmpInfoEjercicio As EjercicioContableInfo = serviceEjercicio.GetEntity(tmpEjercicio)
            If Not tmpInfoEjercicio.EjercicioCerrado Then
                ' Buscar la descripcion de la cuenta
                Dim serviceCContable As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))
                Dim namInfo As PlanContableInfo = serviceCContable.GetEntity(tmpEjercicio, tmpCContable)

                ' The account counts as found only when the cached plan entry has both exercise
                ' and account; only then are the closed-month check and counter repopulation
                ' applied.
                If Length(namInfo.IDEjercicio) > 0 AndAlso Length(namInfo.IDCContable) > 0 Then
                    If Length(data.Current("MesCierre")) > 0 Then
                        ApplicationService.GenerateError("El apunte pertenece a un mes cerrado. No se puede modificar.")
                    End If

                    ' Por compatibilidad con integraciones externas, podría darse el caso de que hubiera algún DC con numerador AutoNumérico
                    ' propagado con IDCContador y al modificar alguna línea se vacía el NContador y propaga el IDContador.
                    ' Para evitarlo, si tenemos IDContador lo utilizaremos para obligar a repoblar NContador.
                    ' ¡atención!! solo podría darse el caso si el tercero modificara el SP de CambioCContable para meter IDContador
                    If Length(data.Current("NContador")) = 0 AndAlso Length(namInfo.IDContador) > 0 Then
                        ' NContador is filled from the account's counter only when it is still
                        ' empty, so an existing number is never replaced.
                        data.Current("NContador") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, namInfo.IDContador, services)
                    End If
                End If

                Dim itemEjer As New DataEjercicioPlan(tmpEjercicio, tmpCContable, Date.MinValue)

                ' Everything below depends on the account passing the auxiliary check; otherwise
                ' an error names the quoted account.
                If ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf PlanContable.ValidaCuentaAuxiliar, itemEjer, services) Then

                    Dim dRCta As New DataRecuperarDatosCuenta(tmpEjercicio, tmpCContable, data.Current)
                    ' RecuperarDatosCuenta writes DescCContable, IDMoneda and Divisa into the same
                    ' row, which the following lines then set again from namInfo.
                    ProcessServer.ExecuteTask(Of DataRecuperarDatosCuenta)(AddressOf RecuperarDatosCuenta, dRCta, services)

                    ' Si la cuenta es de elementos analiticos
                    data.Current("CuentaAnalitica") = namInfo.Analitica

                    ' Rellena divisa y los importes correspondientes
                    data.Current("IDMoneda") = namInfo.IDDivisa
                    ' IDMoneda must already hold the account's currency before AplicarCambioDivisa
                    ' runs, because it reads the current row.
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarCambioDivisa, data, services)

                    data.Current("Divisa") = (Length(namInfo.IDDivisa) > 0)

                    ' Prefixes of the account code: for "4300001", Mayor1 is "4", Mayor3 "430" and
                    ' Mayor6 "430000"; a code shorter than a level repeats the whole code, so "43"
                    ' gives "43" for Mayor2 through Mayor6.
                    data.Current("Mayor1") = Left(tmpCContable, 1)
                    data.Current("Mayor2") = Left(tmpCContable, 2)
                    data.Current("Mayor3") = Left(tmpCContable, 3)
                    data.Current("Mayor4") = Left(tmpCContable, 4)
                    data.Current("Mayor5") = Left(tmpCContable, 5)
                    data.Current("Mayor6") = Left(tmpCContable, 6)
                Else
                    ApplicationService.GenerateError("La cuenta {0} no está marcada como auxiliar, ni tiene la longitud esperada.", Quoted(tmpCContable))
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Does nothing for an empty account. An existing description is kept when the plan has none,
    ''' but IDMoneda is always overwritten, even with an empty currency, and Divisa follows it.
    ''' </summary>
    <Task()> Public Shared Sub RecuperarDatosCuenta(ByVal data As DataRecuperarDatosCuenta, ByVal services As ServiceProvider)
        If Length(data.IDCContable) > 0 Then
            Dim namInfo As PlanContableInfo
            Dim serviceCContable As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))
            namInfo = serviceCContable.GetEntity(data.IDEjercicio, data.IDCContable)

            If Length(namInfo.DescCContable) > 0 Then
                data.Current("DescCContable") = namInfo.DescCContable
            End If

            data.Current("IDMoneda") = namInfo.IDDivisa
            ' Rellena divisa y los importes correspondientes
            data.Current("Divisa") = (Length(data.Current("IDMoneda")) > 0)

        End If
    End Sub

    ''' <summary>
    ''' DH selects whether the debit or credit column is the input. The amount is rounded to
    ''' currency A decimals, and B amounts are A times infoM1.CambioB rounded to currency B
    ''' decimals. Example: credit 100.456, 2 decimals, CambioB 2 gives ImpHaberA 100.46, ImpHaberB
    ''' 200.92, ImpApunteA -100.46 and ImpApunteB -200.92.
    ''' </summary>
    <Task()> Public Shared Sub CambioImporteDebe(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        Dim Importe As Double
        If data.Current("DH") = "D" Then
            Importe = Nz(data.Current("ImpDebeA"), 0)
        Else
            Importe = Nz(data.Current("ImpHaberA"), 0)
        End If

        ' A zero or null amount raises an error and leaves all other amounts unchanged.
        If Importe = 0 Then
            ApplicationService.GenerateError("Introduzca el Importe.")
        Else
            ' A missing FechaApunte uses today's rates for both currencies.
            Dim infoM1 As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, CType(Nz(data.Current("FechaApunte"), Date.Today), Date), services)
            Dim infoM2 As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, CType(Nz(data.Current("FechaApunte"), Date.Today), Date), services)

            Importe = xRound(Importe, infoM1.NDecimalesImporte)
            If data.Current("DH") = "D" Then
                data.Current("ImpDebeA") = Importe
                data.Current("ImpDebeB") = xRound(Importe * infoM1.CambioB, infoM2.NDecimalesImporte)
                data.Current("ImpHaberA") = 0
                data.Current("ImpHaberB") = 0
                data.Current("ImpApunteA") = Importe
                data.Current("ImpApunteB") = xRound(Importe * infoM1.CambioB, infoM2.NDecimalesImporte)
            Else
                data.Current("ImpDebeA") = 0
                data.Current("ImpDebeB") = 0
                data.Current("ImpHaberA") = Importe
                data.Current("ImpHaberB") = xRound(Importe * infoM1.CambioB, infoM2.NDecimalesImporte)
                data.Current("ImpApunteA") = -1 * Importe
                data.Current("ImpApunteB") = -1 * xRound(Importe * infoM1.CambioB, infoM2.NDecimalesImporte)
            End If

            ' Callers can set NoRecalcularImpMoneda to True on the row to keep ImpMoneda
            ' untouched; a missing key or null value recalculates.
            If Not data.Current.ContainsKey("NoRecalcularImpMoneda") OrElse Nz(data.Current("NoRecalcularImpMoneda"), False) = False Then
                ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarCambioDivisa, data, services)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the B-currency columns change here; A amounts and ImpMoneda are left as they are, and
    ''' no currency recalculation is run.
    ''' </summary>
    <Task()> Public Shared Sub CambioImporteDebeB(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        Dim Importe As Double
        If data.Current("DH") = "D" Then
            Importe = Nz(data.Current("ImpDebeB"), 0)
        Else
            Importe = Nz(data.Current("ImpHaberB"), 0)
        End If

        ' As on the A side, a zero or null B amount is rejected before anything is rounded.
        If Importe = 0 Then
            ApplicationService.GenerateError("Introduzca el Importe.")
        Else
            Dim infoM3 As MonedaInfo = ProcessServer.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, CType(Nz(data.Current("FechaApunte"), Date.Today), Date), services)
            Importe = xRound(Importe, infoM3.NDecimalesImporte)
            If data.Current("DH") = "D" Then
                data.Current("ImpDebeB") = Importe
                data.Current("ImpHaberB") = 0
                data.Current("ImpApunteB") = Importe
            Else
                data.Current("ImpDebeB") = 0
                data.Current("ImpHaberB") = Importe
                data.Current("ImpApunteB") = -1 * Importe
            End If
        End If

    End Sub

    ''' <summary>
    ''' The entry number is accepted only if no journal line with that number exists in the row's
    ''' exercise; any match raises an error.
    ''' </summary>
    <Task()> Public Shared Sub CambioNAsiento(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("NAsiento")) = 0 Then
            ApplicationService.GenerateError("Introduzca el Nº Asiento.")
        Else

            Dim tblAsiento As DataTable
            Dim fAsiento As New Filter

            fAsiento.Add(New StringFilterItem("IDEjercicio", data.Current("IDEjercicio")))
            fAsiento.Add(New NumberFilterItem("NAsiento", data.Current("NAsiento")))

            ' Runs the exercise and number filter against the journal itself, with no further
            ' criteria passed.
            tblAsiento = New DiarioContable().Filter(fAsiento, Nothing, Nothing)

            If Not tblAsiento Is Nothing AndAlso tblAsiento.Rows.Count > 0 Then
                ApplicationService.GenerateError("El Nº Asiento no es válido.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The date is checked against the row's exercise range, and the closing-month lookup reuses
    ''' the same filter. FechaValor is then reset to the new date and currencies are recalculated.
    ''' </summary>
    <Task()> Public Shared Sub CambioFechaApunte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim tblMeses As DataTable
        Dim tblEjercicios As DataTable

        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("FechaApunte")) = 0 Then
            ApplicationService.GenerateError("Introduzca la Fecha.")
        End If

        If Length(data.Current("IDEjercicio")) > 0 Then

            Dim fMAsiento As New Filter
            fMAsiento.Add(New StringFilterItem("IDEjercicio", data.Current("IDEjercicio")))
            ' Matches rows whose FechaDesde is on or before the entry date and whose FechaHasta is
            ' on or after it, so both bounds are inclusive.
            fMAsiento.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, data.Current("FechaApunte")))
            fMAsiento.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, data.Current("FechaApunte")))

            tblEjercicios = New EjercicioContable().Filter(fMAsiento, Nothing, Nothing)
            If tblEjercicios.Rows.Count = 0 Then
                ApplicationService.GenerateError("La FechaApunte indicada no se corresponde con el Ejercicio {0}.", Quoted(CStr(data.Current("IDEjercicio"))))
            End If

            ' The Cierre query reuses the exercise filter, so its rows must carry IDEjercicio,
            ' FechaDesde and FechaHasta columns.
            tblMeses = New Cierre().Filter(fMAsiento, Nothing, Nothing)

            ' Mes is replaced from the first matching closing row only when it already holds a
            ' value; an empty Mes stays empty.
            If tblMeses.Rows.Count > 0 AndAlso Length(data.Current("Mes")) > 0 Then
                data.Current("Mes") = tblMeses.Rows(0)("IDMesCierre")
            End If
        End If

        ' Any FechaValor entered before is overwritten by the new entry date.
        data.Current("FechaValor") = data.Current("FechaApunte")

        ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf AplicarCambioDivisa, data, services)

    End Sub

    ''' <summary>
    ''' Only requires a non-empty description; no other field depends on it.
    ''' </summary>
    <Task()> Public Shared Sub CambioDescApunte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        data.Current(data.ColumnName) = data.Value

        If Length(data.Current("DescApunte")) = 0 Then
            ApplicationService.GenerateError("Introduzca la Descripción.")
        End If

    End Sub

#End Region

End Class
