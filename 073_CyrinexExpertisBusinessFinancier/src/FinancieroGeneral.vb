' Provides shared task routines for financial documents. They look up an account's currency
' through a memo, total bank due amounts in that currency, expand shorthand account codes, and
' build, rescale and validate cost-centre split rows for document lines. Every task runs through
' ProcessServer.ExecuteTask with a ServiceProvider, which supplies the caches and parameter
' objects the tasks share (MonedaCache, ProcessInfoCuentaDivisa, ParametroAnalitica,
' ParametroContabilidad). For a document line, ActualizarAnalitica either rescales the existing
' split through ModificarImporteAnalitica or deletes it and rebuilds it through
' NuevaAnaliticaLinea. NuevaAnaliticaLinea tries works and jobs, then the management-centre
' default, then article and account sources, and finishes with ComprobarAnaliticaOrigen. Option
' Compare Text makes every = and <> between strings in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio

Public Class FinancieroGeneral

    ''' <summary>
    ''' Memo that maps an exercise and account pair to its currency ID. GetDivisaCuenta takes it
    ''' from the ServiceProvider, so every call that gets the same instance from that provider
    ''' reuses its entries.
    ''' </summary>
    Public Class ProcessInfoCuentaDivisa
        ''' <summary>
        ''' Keys have the form "exercise/account", lowercased by GetKey. The dictionary uses the
        ''' default ordinal comparer and ignores Option Compare Text, so the lowercasing is what
        ''' makes lookups case-insensitive. No shown code removes entries.
        ''' </summary>
        Private mList As New Generic.Dictionary(Of String, String)

        ''' <summary>
        ''' Returns Nothing unless both parts are non-empty, so callers test the key length before
        ''' touching the dictionary. Example: "E1" and "572ABC" give "e1/572abc", the same key as
        ''' "e1" and "572abc".
        ''' </summary>
        Public Function GetKey(ByVal IDEjercicio As String, ByVal IDCContable As String) As String

            Dim key As String
            If Length(IDEjercicio) > 0 AndAlso _
               Length(IDCContable) > 0 Then
                key = IDEjercicio.ToLower & "/" & IDCContable.ToLower
            Else
                key = Nothing
            End If

            Return key

        End Function
        ''' <summary>
        ''' A missing key yields False and never reaches ContainsKey, which would throw
        ''' ArgumentNullException on Nothing.
        ''' </summary>
        Public Function Contains(ByVal IDEjercicio As String, ByVal IDCContable As String) As Boolean

            Dim result As Boolean

            Dim key As String
            key = GetKey(IDEjercicio, IDCContable)
            If Length(key) > 0 Then

                result = mList.ContainsKey(key)

            Else
                result = False
            End If

            Return result

        End Function

        ''' <summary>
        ''' Returns Nothing both for an unbuildable key and for a pair that was never stored, so a
        ''' caller cannot tell these two cases apart from the result alone.
        ''' </summary>
        Public Function GetDivisa(ByVal IDEjercicio As String, ByVal IDCContable As String) As String

            Dim divisa As String

            Dim key As String
            key = GetKey(IDEjercicio, IDCContable)
            If Length(key) > 0 Then

                If mList.ContainsKey(key) Then
                    divisa = mList(key)
                Else
                    divisa = Nothing
                End If

            Else
                divisa = Nothing
            End If

            Return divisa

        End Function

        ''' <summary>
        ''' Uses the indexer instead of Add, so storing the same pair twice overwrites the earlier
        ''' currency instead of throwing. A pair with an empty part is dropped silently.
        ''' </summary>
        Public Function AddDivisa(ByVal IDEjercicio As String, ByVal IDCContable As String, ByVal IDDivisa As String)


            Dim key As String
            key = GetKey(IDEjercicio, IDCContable)
            If Length(key) > 0 Then

                mList(key) = IDDivisa

            End If

        End Function
    End Class

    ''' <summary>
    ''' Parameter bag for GetDivisaCuenta, holding the exercise and account to resolve.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetDivisaCuenta
        Public IDEjercicio As String
        Public IDCContable As String

        Public Sub New(ByVal IDEjercicio As String, ByVal IDCContable As String)

            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable

        End Sub
    End Class

    ''' <summary>
    ''' Parameter bag for PuntoPorCero. The fields are Friend, and PuntoPorCero overwrites
    ''' IDCContable in place while it expands the code.
    ''' </summary>
    <Serializable()> _
    Public Class DataPuntoPorCero
        Friend IDCContable As String
        Friend DigitosCuenta As Integer

        Public Sub New(ByVal IDCContable As String, ByVal DigitosCuenta As Integer)

            Me.IDCContable = IDCContable
            Me.DigitosCuenta = DigitosCuenta

        End Sub
    End Class

    ''' <summary>
    ''' Resolves the currency of an account in an exercise. The memo is checked first; otherwise
    ''' tbPlanContable is queried and a found value is memoised. Only a currency that is non-null
    ''' and different from MonedaA.ID counts, so an account kept in MonedaA returns Nothing just
    ''' like an account without a currency. Misses are not memoised, so those accounts hit the table
    ''' on every call.
    ''' </summary>
    <Task()> Public Shared Function GetDivisaCuenta(ByVal data As DataGetDivisaCuenta, ByVal services As ServiceProvider) As String

        Dim MonedaA As MonedaInfo = services.GetService(Of MonedaCache).MonedaA
        Dim oProcessInfo As ProcessInfoCuentaDivisa = services.GetService(Of ProcessInfoCuentaDivisa)

        If oProcessInfo.Contains(data.IDEjercicio, data.IDCContable) Then

            ' Concatenating with String.Empty turns a stored Nothing into "", so a cache hit
            ' returns a String.
            Return oProcessInfo.GetDivisa(data.IDEjercicio, data.IDCContable) & String.Empty

        Else

            ' The four conditions are combined into one filter: the exercise, the account, an
            ' IDDivisa that is not null, and an IDDivisa that differs from MonedaA.
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            f.Add(New StringFilterItem("IDCContable", data.IDCContable))
            f.Add(New IsNullFilterItem("IDDivisa", False))
            f.Add(New StringFilterItem("IDDivisa", FilterOperator.Distinct, MonedaA.ID))
            Dim dt As DataTable = AdminData.GetData("tbPlanContable", f)
            If dt.Rows.Count > 0 Then
                ' Only the first matching row is used if several match. The concatenation turns
                ' the field value into a String before it is memoised and returned.
                Dim IDDivisa As String = dt.Rows(0)("IDDivisa") & String.Empty
                oProcessInfo.AddDivisa(data.IDEjercicio, data.IDCContable, IDDivisa)

                Return IDDivisa

            Else

                Return Nothing

            End If

        End If


    End Function

    ''' <summary>
    ''' Fills the bank-side due totals of an accounting entry when the header has a non-zero
    ''' commission, an exercise, a bank account and a real posting date. The bank account must carry
    ''' a currency other than MonedaA; otherwise nothing is changed, IDDivisaBanco included.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporteVencimientosConDivisa(ByVal doc As DocumentoAsientoContable, ByVal services As ServiceProvider)

        Dim dc As AsientoCabDatosBanco = doc.AsientoCabecera
        ' A null FechaApunte goes through Nz to Date.MinValue and therefore counts as missing, the
        ' same as an explicit Date.MinValue.
        If dc.Comision <> 0 AndAlso Length(dc.IDEjercicio) > 0 AndAlso _
            Length(dc.IDCContableBanco) > 0 AndAlso Nz(dc.FechaApunte, Date.MinValue) <> Date.MinValue Then

            Dim divisaCuenta As String = ProcessServer.ExecuteTask(Of DataGetDivisaCuenta, String)(AddressOf GetDivisaCuenta, New DataGetDivisaCuenta(dc.IDEjercicio, dc.IDCContableBanco), services)
            If Length(divisaCuenta) > 0 Then

                Dim oCache As MonedaCache = services.GetService(Of MonedaCache)
                ' Both currencies are read at the posting date. MBanco supplies the rate and the
                ' decimals of the currency-side total. MContrap is MonedaA and is used only for
                ' the decimals of the converted total.
                Dim MBanco As MonedaInfo = oCache.GetMoneda(divisaCuenta, dc.FechaApunte)
                Dim MContrap As MonedaInfo = oCache.GetMoneda(oCache.MonedaA.ID, dc.FechaApunte)

                dc.IDDivisaBanco = divisaCuenta

                ' Rows with a null or empty IDMoneda are dropped first, so the next comparison
                ' never meets DBNull.
                Dim rows As List(Of DataRow) = (From Row As DataRow In doc.dtApuntes _
                                                Where Not Row.IsNull("IDMoneda") AndAlso Length(Row.Item("IDMoneda")) > 0 _
                                                Select Row).ToList
                ' Under Option Compare Text this equality ignores case, so "usd" on a row matches
                ' a bank currency "USD".
                Dim rows1 As List(Of DataRow) = (From Row As DataRow In rows _
                                                 Where CBool(Row.Item("IDMoneda") = divisaCuenta) _
                                                 Select Row).ToList
                ' ImporteVencimientosA is the raw sum of ImpApunteA over the matching rows, with
                ' no rounding. When no row matches, Sum returns 0.
                dc.ImporteVencimientosA = (From Row As DataRow In rows1 _
                    Select CType(Row.Item("ImpApunteA"), Double)).Sum

                ' The currency-side total is rounded to the bank currency's NDecimalesImporte
                ' after summing, not row by row.
                dc.ImporteVencimientosDivisa = xRound((From Row As DataRow In rows1 _
                    Select CType(Row.Item("ImpMoneda"), Double)).Sum, MBanco.NDecimalesImporte)

                ' Converts the already rounded currency total with the bank currency's CambioA at
                ' the posting date. Example: a total of 150 with CambioA 0.9 gives 135, which is
                ' then rounded to MonedaA's decimals.
                dc.ImporteVencimientosAEnFecha = xRound(dc.ImporteVencimientosDivisa * MBanco.CambioA, MContrap.NDecimalesImporte)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Accepts only a level length of exactly 3. Any other value, including 0, reports the error,
    ''' with 3 placed into the message.
    ''' </summary>
    <Task()> Public Shared Sub ValidarLongitudNivelesAnalitica(ByVal data As Integer, ByVal services As ServiceProvider)

        If data <> 3 Then
            ApplicationService.GenerateError("Los niveles de la Analítica deben tener lontitud {0}.", 3)

        End If

    End Sub

    ''' <summary>
    ''' Checks an account code entered against the exercise in the context. This only happens when
    ''' both are non-empty. The code is looked up as typed; Auxiliar and CuentaOk results then pass
    ''' on to FormatoCuentaContable, Invalida and NoExiste report the error, and any other result
    ''' does nothing.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarCContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        If Length(data.Context("IDEjercicio")) > 0 AndAlso _
                Length(data.Current("CContable")) > 0 Then

            Dim oEntCache As EntityInfoCache(Of PlanContableInfo) = services.GetService(Of EntityInfoCache(Of PlanContableInfo))
            Dim dato As PlanContableInfo = oEntCache.GetEntity(data.Context("IDEjercicio"), data.Current("CContable"))
            Select Case ProcessServer.ExecuteTask(Of PlanContableInfo, BusinessEnum.enumCuenta)(AddressOf EjercicioContable.ValidaCContableAuxiliar, dato, services)
                Case BusinessEnum.enumCuenta.Auxiliar, BusinessEnum.enumCuenta.CuentaOk
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf FormatoCuentaContable, data, services)
                Case BusinessEnum.enumCuenta.Invalida, BusinessEnum.enumCuenta.NoExiste
                    ApplicationService.GenerateError("La Cuenta Contable no existe.")
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Expands a shorthand account code that contains "." or "," into a full code, using the
    ''' DigitosAuxiliar of the exercise. Codes without either separator are left untouched.
    ''' </summary>
    <Task()> Public Shared Sub FormatoCuentaContable(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        Dim oDatos As EjercicioContableInfo
        Dim oECCache As EntityInfoCache(Of EjercicioContableInfo)
        Dim oTask As DataPuntoPorCero
        Dim IDEjercicio As String

        If data.Current.ContainsKey("CContable") AndAlso _
                Length(data.Current("CContable")) > 0 AndAlso _
                (data.Current("CContable").IndexOf(".") >= 0 OrElse data.Current("CContable").IndexOf(",") >= 0) Then
            ' With no exercise in the context, one is derived from the first date key present,
            ' checked in the order Fecha, FechaVencimiento, FechaApunte, and falling back to
            ' Today. The result is stored in the context so later rules that read the same context
            ' find it.
            If Not data.Context.ContainsKey("IDEjercicio") Then
                If data.Context.ContainsKey("Fecha") Then
                    IDEjercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CType(data.Context("Fecha"), Date), services)
                ElseIf data.Context.ContainsKey("FechaVencimiento") Then
                    IDEjercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CType(data.Context("FechaVencimiento"), Date), services)
                ElseIf data.Context.ContainsKey("FechaApunte") Then
                    IDEjercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CType(data.Context("FechaApunte"), Date), services)
                Else
                    IDEjercicio = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today, services)
                End If
                ' Len of a non-empty string converts to True. A Nothing result has length 0, so no
                ' empty exercise is written to the context.
                If Len(IDEjercicio) Then
                    data.Context("IDEjercicio") = IDEjercicio
                End If
            End If

            If data.Context.ContainsKey("IDEjercicio") Then


                oECCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))
                oDatos = oECCache.GetEntity(data.Context("IDEjercicio"))

                ' An exercise the cache does not know leaves the typed code unchanged.
                If Not IsNothing(oDatos) Then
                    oTask = New DataPuntoPorCero(data.Current("CContable"), oDatos.DigitosAuxiliar)
                    data.Current("CContable") = ProcessServer.ExecuteTask(Of DataPuntoPorCero, String)(AddressOf PuntoPorCero, oTask, services)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Replaces the first separator with enough zeros to make the code DigitosCuenta long. The
    ''' count is DigitosCuenta - Len + 1, where the +1 makes up for the separator character that
    ''' disappears. Example: "43.1" with DigitosCuenta 8 gives 8 - 4 + 1 = 5 zeros, so the result is
    ''' "43000001". The code may be at most DigitosCuenta + 1 characters long; at exactly that
    ''' length the separator is just removed.
    ''' </summary>
    <Task()> Public Shared Function PuntoPorCero(ByVal data As DataPuntoPorCero, ByVal services As ServiceProvider) As String

        Dim sPoC As String    'Punto o Coma
        Dim sPuntos As String

        ' InStr returns a position, and any non-zero position converts to True. "." wins when both
        ' separators occur.
        If InStr(data.IDCContable, ".") Then
            sPoC = "."
        ElseIf InStr(data.IDCContable, ",") Then
            sPoC = ","
        End If

        ' sPoC stays Nothing when neither separator is present, and Len(Nothing) is 0, so the
        ' padding step is skipped.
        If Len(sPoC) Then
            sPuntos = New String("0", data.DigitosCuenta - Len(data.IDCContable) + 1)
            ' Start 1 with Count 1 replaces only the first occurrence of the chosen separator and
            ' keeps the whole string.
            data.IDCContable = Replace(data.IDCContable, sPoC, sPuntos, 1, 1)
        End If
        ' Any separators left after padding each become a single "0". Example: "43.1,2" with 8
        ' digits pads the "." with 3 zeros to "430001,2", and the "," then becomes "0", giving
        ' "43000102".
        If InStr(data.IDCContable, ".") Then data.IDCContable = Replace(data.IDCContable, ".", "0")
        If InStr(data.IDCContable, ",") Then data.IDCContable = Replace(data.IDCContable, ",", "0")

        Return data.IDCContable

    End Function

    ''' <summary>
    ''' Reports the error when the row's IDEjercicio is empty. NuevaAnaliticaLinea applies it to the
    ''' document header before it builds any split.
    ''' </summary>
    <Task()> Public Shared Sub ValidarEjercicioObligatorio(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDEjercicio")) = 0 Then
            ApplicationService.GenerateError("Debe de indicar el Ejercicio Contable.")
        End If

    End Sub

    ''' <summary>
    ''' Field rule for a split row. It keeps Importe and Porcentaje consistent against the context's
    ''' ImporteLinea, then updates the A and B amounts through
    ''' NegocioGeneral.MantenimientoValoresAyB. Example: with ImporteLinea 200, entering Importe 50
    ''' sets Porcentaje to 25, and entering Porcentaje 30 sets Importe to 60. Other columns are only
    ''' assigned.
    ''' </summary>
    <Task()> Public Shared Function AnaliticaCommonBusinessRules(ByVal data As BusinessRuleData, ByVal services As ServiceProvider) As IPropertyAccessor

        Dim aBy As Boolean
        Dim vAyB As ValoresAyB
        Dim oMonedaCache As MonedaCache
        Dim oMonedaInfo As MonedaInfo
        Dim Contabilidad As ValoresAyB

        ' The incoming value is written first, so the checks below read the new value and not the
        ' old one.
        data.Current(data.ColumnName) = data.Value

        Select Case data.ColumnName
            Case "Importe"
                ' A non-numeric or empty amount becomes 0 before any arithmetic is done with it.
                If Length(data.Current("Importe")) = 0 OrElse Not IsNumeric(data.Current("Importe")) Then
                    data.Current("Importe") = 0
                End If
                ' A zero or null ImporteLinea skips the percentage update, which avoids dividing
                ' by zero; Porcentaje keeps its previous value.
                If Nz(data.Context("ImporteLinea"), 0) <> 0 Then
                    data.Current("Porcentaje") = xRound(100 * data.Current("Importe") / data.Context("ImporteLinea"), 2)
                End If
                aBy = True
            Case "Porcentaje"
                If Length(data.Current("Porcentaje")) = 0 OrElse Not IsNumeric(data.Current("Porcentaje")) Then
                    data.Current("Porcentaje") = 0
                End If
                ' The range check comes before the amount is derived, and the error branch does
                ' not recompute Importe. The bounds are inclusive, so 0 and 100 are accepted.
                If data.Current("Porcentaje") < 0 OrElse data.Current("Porcentaje") > 100 Then
                    ApplicationService.GenerateError("El valor del porcentaje debe estar en el intervalo [0,100].")
                Else
                    ' Unlike Porcentaje, which is rounded to 2 decimals, the derived Importe is
                    ' not rounded here.
                    data.Current("Importe") = data.Context("ImporteLinea") * (data.Current("Porcentaje") / 100)
                End If
                aBy = True
        End Select

        ' A and B amounts are only recalculated after Importe or Porcentaje changed, and only when
        ' the context names a currency.
        If aBy Then
            If data.Context.ContainsKey("IDMoneda") Then

                ' Rates passed in the context are used when both are present and CambioA is
                ' non-zero. Otherwise the currency's rates come from MonedaCache, read at the
                ' context's Fecha when one is given.
                If data.Context.ContainsKey("CambioA") AndAlso _
                   data.Context.ContainsKey("CambioB") AndAlso _
                   data.Context("CambioA") <> 0 Then

                    'Colocamos esta llamada aquí para que actualice los importes en 
                    'moneda participante y para moneda A en fichero analitico.

                    vAyB = New ValoresAyB(data.Current, data.Context("IDMoneda"), data.Context("CambioA"), data.Context("CambioB"))
                    ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, vAyB, services)

                Else

                    oMonedaCache = services.GetService(Of MonedaCache)()
                    If data.Context.ContainsKey("Fecha") Then
                        oMonedaInfo = oMonedaCache.GetMoneda(data.Context("IDMoneda"), data.Context("Fecha"))
                    Else
                        oMonedaInfo = oMonedaCache.GetMoneda(data.Context("IDMoneda"))
                    End If

                    Contabilidad = New ValoresAyB(data.Current, oMonedaInfo.ID, oMonedaInfo.CambioA, oMonedaInfo.CambioB)
                    ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, Contabilidad, services)


                End If


            End If
        End If

        Return data.Current

    End Function

    ''' <summary>
    ''' Validates a split row before saving. Analytics must be enabled, the cost centre must be set
    ''' and exist, a new row must not repeat an existing key, and Porcentaje must lie in [0,100].
    ''' </summary>
    <Task()> Public Shared Sub AnaliticaCommonValidateRules(ByVal dttSource As DataRow, ByVal services As ServiceProvider)

        Dim param As ParametroAnalitica
        Dim row As DataRow
        Dim dt As DataTable

        param = services.GetService(Of ParametroAnalitica)()

        If Not param.AplicarAnalitica Then
            ApplicationService.GenerateError("No existe contabilidad analítica.")

        Else

            ' row is just another name for the incoming DataRow. Defaults written to it, such as
            ' Porcentaje below, land in the caller's row.
            row = dttSource

            ' validar centro de coste
            If Length(row("IdCentroCoste")) = 0 Then
                ApplicationService.GenerateError("El centro de coste es obligatorio.")
            Else
                Dim oCentroCoste As New CentroCosteAnalitica
                dt = oCentroCoste.SelOnPrimaryKey(row("IdCentroCoste"))
                If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
                    ApplicationService.GenerateError("El centro de coste no existe.")
                End If
            End If

            ' The duplicate check runs only for Added rows. Modified rows keep their key and are
            ' not compared against stored data here.
            If row.RowState = DataRowState.Added Then
                Dim ep As BusinessHelper = BusinessHelper.CreateBusinessObject(AdminData.GetEntityInfo(dttSource.Table.TableName))

                Dim f As New Filter
                ' Only Integer and String key columns enter the filter. A key column of any other
                ' type is not matched, so the lookup is broader than the full key.
                For Each oColumn As DataColumn In ep.PrimaryKeyTable.Columns
                    If oColumn.DataType Is GetType(Integer) Then
                        f.Add(New NumberFilterItem(oColumn.ColumnName, row(oColumn.ColumnName)))
                    ElseIf oColumn.DataType Is GetType(String) Then
                        f.Add(New StringFilterItem(oColumn.ColumnName, row(oColumn.ColumnName)))
                    End If
                Next

                ' Rows are fetched through the entity's business object using the row's own key
                ' values. Any match means this cost-centre assignment already exists.
                dt = ep.Filter(f)

                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                    ApplicationService.GenerateError("El centro de coste {0} ya esta asignado.", Quoted(row("IDCentroCoste")))
                End If

            End If

            ' A null percentage is stored back into the row as 0, so the saved value matches the
            ' one just range-checked.
            row("Porcentaje") = Nz(row("Porcentaje"), 0)

            If row("Porcentaje") < 0 OrElse row("Porcentaje") > 100 Then
                ApplicationService.GenerateError("El valor del porcentaje debe estar en el intervalo [0,100].")
            End If

        End If

    End Sub

    ''' <summary>
    ''' Tells the caller whether split rows should be generated for an account. With an account and
    ''' an exercise, the answer comes from PlanContable.CuentaAnalitica when the split is kept at
    ''' header level, and is True for line-level splits.
    ''' </summary>
    <Task()> Public Shared Function TratarAnaliticaCuenta(ByVal data As DataEjercicioPlan, ByVal services As ServiceProvider) As Boolean

        If Length(data.IDCContable) > 0 AndAlso Length(data.IDEjercicio) > 0 Then

            ' A new DataEjercicioPlan carrying Date.MinValue is passed on in place of the incoming
            ' one, so the incoming date is not forwarded to CuentaAnalitica.
            Dim cuentaAnalitica As DataEjercicioPlan = New DataEjercicioPlan(data.IDEjercicio, data.IDCContable, Date.MinValue)
            Dim mostrarEleccionCentroCoste As Boolean = ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf PlanContable.CuentaAnalitica, cuentaAnalitica, services)
            Dim param As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()

            ' ATENCIÓN.
            ' Este código deberı́a estar dentro de la condiciı́on de
            ' que la contabilidad analı́tica esté activa, pero como las
            ' consultas a contabilidad no filtraban por este campo en
            ' las primeras versiones del programa y teniendo en cuenta
            ' es más importante tener sincronizado los datos con contabilidad
            ' que sistematizar el proceso, ası́ se implementó el mantenimiento.

            If param.AnaliticaTipo = BusinessEnum.enumGestionAnalitica.Cabecera Then
                ' Si el desglose se aplica en cabecera
                Return mostrarEleccionCentroCoste

            Else

                ' Si el desglose se aplica en lı́nea, no habrá que generar datos
                ' de analı́tica por cada lı́nea.
                Return True

            End If

        ElseIf Length(data.IDCContable) > 0 AndAlso Length(data.IDEjercicio) = 0 Then

            ' An account without an exercise reports this error. Execution then continues to the
            ' final Return True.
            ApplicationService.GenerateError("Debe de indicar el Ejercicio Contable.")

        End If

        ' Reached when the account is empty, or after the missing-exercise error.
        Return True

    End Function

    ''' <summary>
    ''' Called when a document line changes. It decides whether the line's split rows are rescaled,
    ''' rebuilt or created. Nothing happens when accounting or analytics is off or there is no row.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarAnalitica(ByVal data As DataDocRow, ByVal services As ServiceProvider)

        Dim CuentaModificada As Boolean
        Dim ArticuloModificado As Boolean
        Dim ImporteModificado As Boolean
        Dim ImporteAModificado As Boolean
        Dim ImporteBModificado As Boolean
        Dim ObraModificada As Boolean
        Dim param As ParametroContabilidad = services.GetService(Of ParametroContabilidad)

        If Not param.Contabilidad OrElse Not param.Analitica.AplicarAnalitica Then Exit Sub ' No hay contabilidad analítica
        If IsNothing(data.Row) Then Exit Sub
        ' Only Modified rows have an Original version to compare with. Added and other states are
        ' treated as an amount change, which forces the split to be built.
        If data.Row.RowState = DataRowState.Modified Then
            ' Under Option Compare Text, changing only the letter case of IDArticulo or CContable
            ' does not count as a change.
            ArticuloModificado = (data.Row("IDArticulo") <> data.Row("IDArticulo", DataRowVersion.Original))
            CuentaModificada = (data.Row("CContable") <> data.Row("CContable", DataRowVersion.Original))
            ImporteModificado = (data.Row("Importe") <> data.Row("Importe", DataRowVersion.Original))
            ImporteAModificado = (data.Row("ImporteA") <> data.Row("ImporteA", DataRowVersion.Original))
            ImporteBModificado = (data.Row("ImporteB") <> data.Row("ImporteB", DataRowVersion.Original))
            ' Tables without an IDObra column never report a works change. Nz makes a null on
            ' either side compare as an empty value.
            If data.Row.Table.Columns.Contains("IDObra") Then
                ObraModificada = (Nz(data.Row("IDObra")) <> Nz(data.Row("IDObra", DataRowVersion.Original)))
            Else
                ObraModificada = False
            End If
        Else
            ImporteModificado = True
        End If

        ' Exits when none of the six flags is set. Example: a Modified row where only a
        ' description column changed leaves the split untouched.
        If Not (ArticuloModificado OrElse ImporteModificado) AndAlso Not (CuentaModificada OrElse ObraModificada) AndAlso Not (ImporteAModificado OrElse ImporteBModificado) Then Exit Sub ' Se ha modificado un campo que no es relevante
        ' Actualizar la analítica en función de los cambios en el importe de la línea
        Dim doc As DocumentCabLin = data.Doc
        ' Split rows belong to a line through the first line-key column only, turned into an ADO
        ' filter expression for DataTable.Select.
        Dim f As New Filter
        f.Add(New NumberFilterItem(doc.PrimaryKeyLin(0), data.Row(doc.PrimaryKeyLin(0))))
        Dim sFilter As String = f.Compose(New AdoFilterComposer)
        Dim aDr() As DataRow = doc.dtAnalitica.Select(sFilter)


        If Not aDr Is Nothing AndAlso aDr.Length > 0 Then


            ' An amount change with the same article, account and works keeps the existing
            ' centres and only rescales them. An article, account or works change discards
            ' the split and rebuilds it from the current configuration.
            If (ImporteModificado OrElse _
                ImporteAModificado OrElse _
                ImporteBModificado) AndAlso _
                Not ArticuloModificado AndAlso _
                Not CuentaModificada AndAlso _
                Not ObraModificada Then

                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ModificarImporteAnalitica, data, services)
            Else

                For Each oDataRow As DataRow In aDr
                    ' Delete removes Added rows outright and marks the others Deleted. Select
                    ' leaves out Deleted rows, so the rebuild below sees an empty split for the
                    ' line, which is what lets its builders add rows.
                    oDataRow.Delete()
                Next

                ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf NuevaAnaliticaLinea, data, services)

            End If
        Else
            ' A line with no split yet goes straight to the builder, whatever flags were set.
            ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf NuevaAnaliticaLinea, data, services)

        End If

    End Sub

    ''' <summary>
    ''' Rescales each existing split row of a line to the line's current Importe, using the row's
    ''' stored Porcentaje. It then recomputes ImporteA and ImporteB with the document's currency and
    ''' rates. On the last row it adds whatever difference remains, so the three sums equal the line
    ''' exactly.
    ''' </summary>
    <Task()> Public Shared Sub ModificarImporteAnalitica(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        Dim ImporteAcumulado As Double
        Dim ImporteAAcumulado As Double
        Dim ImporteBAcumulado As Double
        Dim Contador As Integer
        Dim doc As DocumentCabLin = data.Doc
        Dim f As New Filter
        f.Add(New NumberFilterItem(doc.PrimaryKeyLin(0), data.Row(doc.PrimaryKeyLin(0))))
        Dim sFilter As String = f.Compose(New AdoFilterComposer)
        Dim aDr() As DataRow = doc.dtAnalitica.Select(sFilter)
        ' A line with no split rows has nothing to rescale. ActualizarAnalitica only calls this
        ' after finding rows.
        If aDr Is Nothing OrElse aDr.Length <= 0 Then Exit Sub
        For Each odr As DataRow In aDr
            ' A null line amount or null percentage counts as 0, which makes the row's Importe 0
            ' and pushes the whole amount into the last-row correction.
            odr("Importe") = (Nz(data.Row("Importe"), 0) * Nz(odr("Porcentaje"), 0)) / 100
            ' Actualizar los datos de contabilidad
            Dim vAyB As New ValoresAyB(New DataRowPropertyAccessor(odr), doc.IDMoneda, doc.CambioA, doc.CambioB)
            ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, vAyB, services)
            ' The totals are taken after MantenimientoValoresAyB has run, so the A and B
            ' remainders are measured against the recalculated values.
            ImporteAcumulado += odr("Importe")
            ImporteAAcumulado += odr("ImporteA")
            ImporteBAcumulado += odr("ImporteB")
            Contador = Contador + 1
            ' On the last row the differences go to aDr(Length - 1), the same row just processed.
            ' Example: a line of 100 with three rows at 33.33% gives 33.33 each and a total of
            ' 99.99, so the last row becomes 33.34.
            If Contador = aDr.Length Then
                If Nz(data.Row("Importe"), 0) - ImporteAcumulado <> 0 Then
                    aDr(aDr.Length - 1)("Importe") += Nz(data.Row("Importe"), 0) - ImporteAcumulado
                End If
                If Nz(data.Row("ImporteA"), 0) - ImporteAAcumulado <> 0 Then
                    aDr(aDr.Length - 1)("ImporteA") += Nz(data.Row("ImporteA"), 0) - ImporteAAcumulado
                End If
                If Nz(data.Row("ImporteB"), 0) - ImporteBAcumulado <> 0 Then
                    aDr(aDr.Length - 1)("ImporteB") += Nz(data.Row("ImporteB"), 0) - ImporteBAcumulado
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs only when accounting, analytics and AnaliticaOrigen are all on, and only for documents
    ''' whose Cabecera is Nothing. If the line still has no split rows, it adds one row that puts
    ''' 100% of the line on the header's IDCentroCoste.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarAnaliticaOrigen(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        Dim param As ParametroContabilidad = services.GetService(Of ParametroContabilidad)
        If Not param.Contabilidad OrElse Not param.Analitica.AplicarAnalitica OrElse Not param.Analitica.AnaliticaOrigen Then
            ' No hay contabilidad analítica
        ElseIf Not data Is Nothing AndAlso _
               Not data.Row Is Nothing AndAlso _
               Not data.Doc Is Nothing AndAlso _
               CType(data.Doc, DocumentCabLin).Cabecera Is Nothing Then ' Es una factura 

            ' Se produce un error si no hay información de analítica, y ésta está
            ' aplicada en la cabecera, y desglosada por centro de coste en línea

            Dim doc As DocumentCabLin = data.Doc
            Dim f As New Filter
            f.Add(New NumberFilterItem(doc.PrimaryKeyLin(0), data.Row(doc.PrimaryKeyLin(0))))
            Dim sFilter As String = f.Compose(New AdoFilterComposer)
            Dim aDr() As DataRow = doc.dtAnalitica.Select(sFilter)
            ' Existing split rows for the line mean another builder already handled it, so nothing
            ' is added.
            If aDr Is Nothing OrElse aDr.Length = 0 Then
                Dim mostrarEleccionDelCentroCosteEnAnalitica As Boolean
                If Length(data.Row("CContable")) > 0 AndAlso Length(data.Doc.HeaderRow("IDEjercicio")) > 0 Then
                    Dim cuentaAnalitica As New DataEjercicioPlan(CStr(data.Doc.HeaderRow("IDEjercicio")), data.Row("CContable"), Date.MinValue)
                    ' When the account says the cost-centre choice is not shown, the method exits
                    ' without adding a row. When it is shown, a header cost centre is required.
                    mostrarEleccionDelCentroCosteEnAnalitica = ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf PlanContable.CuentaAnalitica, cuentaAnalitica, services)

                    ' Solo mostramos el centro de coste predeterminado, sólo cuando el mantenimiento se realiza
                    ' por cuenta contable, y ésta está configurada para mostrar la selección del centro de coste

                    If Not mostrarEleccionDelCentroCosteEnAnalitica Then Exit Sub
                    If Length(data.Doc.HeaderRow("IDCentroCoste")) = 0 Then
                        ApplicationService.GenerateError("Debe de Seleccionar un Centro de Coste predeterminado para el Desglose Analítico.")
                    End If
                Else
                    ' An account without a header exercise reports the error. An empty account
                    ' skips both checks and goes on to add the header-centre row.
                    If Length(data.Row("CContable")) > 0 AndAlso Length(data.Doc.HeaderRow("IDEjercicio")) = 0 Then
                        ApplicationService.GenerateError("Debe de indicar el Ejercicio Contable.")
                    End If

                End If

                ' The row is built with the header's currency and rates and not those of
                ' DocumentCabLin. Rows.Add(ItemArray) adds a new row holding a copy of the values,
                ' so odr itself stays detached.
                Dim odr As DataRow = doc.dtAnalitica.NewRow()
                odr(doc.PrimaryKeyLin(0)) = data.Row(doc.PrimaryKeyLin(0))
                odr("IDCentroCoste") = data.Doc.HeaderRow("IDCentroCoste")
                odr("Importe") = data.Row("Importe")
                odr("Porcentaje") = 100
                Dim vAyB As New ValoresAyB(New DataRowPropertyAccessor(odr), data.Doc.HeaderRow("IDMoneda"), data.Doc.HeaderRow("CambioA"), data.Doc.HeaderRow("CambioB"))
                ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, vAyB, services)
                doc.dtAnalitica.Rows.Add(odr.ItemArray)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds the split for a line that has none. ActualizarAnalitica calls it after deleting the
    ''' old rows, and this order is what lets the builders below see an empty split. Works and jobs
    ''' go first; the management-centre, article and account builders run only if the line is still
    ''' empty; ComprobarAnaliticaOrigen comes last.
    ''' </summary>
    <Task()> Public Shared Sub NuevaAnaliticaLinea(ByVal data As DataDocRow, ByVal services As ServiceProvider)

        Dim param As ParametroContabilidad = services.GetService(Of ParametroContabilidad)
        If Not param.Contabilidad OrElse Not param.Analitica.AplicarAnalitica Then
            ' No hay contabilidad analítica


        Else

            ' The header exercise is checked before the split is built. The length test below also
            ' skips the build when the exercise is empty.
            ProcessServer.ExecuteTask(Of DataRow)(AddressOf ValidarEjercicioObligatorio, data.Doc.HeaderRow, services)

            ' Se ha añadido o modificado una línea de producto o servicio, cambiar la analítica
            ' existente para ajustar los importes de forma proporcional y crear nueva analitica
            If Length(data.Doc.HeaderRow("IDEjercicio")) > 0 AndAlso Length(data.Row("CContable")) > 0 Then

                ' Comprobar si da entrada a analítica
                Dim CuentaAnalitica As DataEjercicioPlan = New DataEjercicioPlan(CStr(data.Doc.HeaderRow("IDEjercicio")), data.Row("CContable"), Date.MinValue)
                ' TratarAnaliticaCuenta can turn the build off for header-level splits whose
                ' account does not show the cost-centre choice.
                If CBool(ProcessServer.ExecuteTask(Of DataEjercicioPlan, Boolean)(AddressOf TratarAnaliticaCuenta, CuentaAnalitica, services)) Then
                    Dim DocCabLin As DocumentCabLin = data.Doc
                    ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf NuevaAnaliticaPorObras, data, services)
                    Dim f As New Filter
                    f.Add(New NumberFilterItem(DocCabLin.PrimaryKeyLin(0), data.Row(DocCabLin.PrimaryKeyLin(0))))
                    Dim sFilter As String = f.Compose(New AdoFilterComposer)
                    Dim aDr() As DataRow = DocCabLin.dtAnalitica.Select(sFilter)
                    ' NuevaAnaliticaPorCentroGestion does not look for existing rows. When it adds
                    ' its default row, the article and account builders that follow find rows for
                    ' the line and add nothing.
                    If Not IsNothing(aDr) AndAlso aDr.Length = 0 Then
                        ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf NuevaAnaliticaPorCentroGestion, data, services)
                        ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf NuevaAnaliticaPorArticulo, data, services)
                        ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf NuevaAnaliticaPorCContable, data, services)
                    End If
                    ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ComprobarAnaliticaOrigen, data, services)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the cost-centre split configured for the line's job (IDTrabajo) or, failing that, its
    ''' works (IDObra) onto the line. The job split wins; the works split is used only when there is
    ''' no job or the job has no rows. Tables without these columns skip the matching lookup.
    ''' </summary>
    <Task()> Public Shared Sub NuevaAnaliticaPorObras(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        Dim param As ParametroAnalitica = services.GetService(Of ParametroAnalitica)
        If param.AplicarAnalitica Then
            Dim CentroCoste As DataTable
            Dim DocCabLin As DocumentCabLin = data.Doc

            CentroCoste = Nothing

            If data.Row.Table.Columns.Contains("IDTrabajo") AndAlso Length(data.Row("IDTrabajo")) > 0 Then
                Dim cBus As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTrabajoAnalitica")
                CentroCoste = cBus.Filter(New NumberFilterItem("IDTrabajo", data.Row("IDTrabajo")))
            End If

            ' A job that exists but has no configured centres also falls back to the works split.
            If CentroCoste Is Nothing OrElse CentroCoste.Rows.Count = 0 Then
                If data.Row.Table.Columns.Contains("IDObra") AndAlso Length(data.Row("IDObra")) > 0 Then
                    Dim cBus As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraAnalitica")
                    CentroCoste = cBus.Filter(New NumberFilterItem("IDObra", data.Row("IDObra")))
                End If
            End If

            If CentroCoste IsNot Nothing AndAlso CentroCoste.Rows.Count > 0 Then
                Dim ImporteAcumulado As Double
                Dim ImporteAAcumulado As Double
                Dim ImporteBAcumulado As Double
                Dim Contador As Integer
                Dim odr2 As DataRow
                For Each odr As DataRow In CentroCoste.Rows
                    odr2 = DocCabLin.dtAnalitica.NewRow()
                    odr2(DocCabLin.PrimaryKeyLin(0)) = data.Row(DocCabLin.PrimaryKeyLin(0))
                    odr2("IDCentroCoste") = odr("IDCentroCoste")
                    ' Each centre gets the line amount times its percentage. A null percentage
                    ' counts as 0, so that centre's share moves into the last-row correction.
                    odr2("Importe") = (data.Row("Importe") * Nz(odr("Porcentaje"), 0)) / 100
                    odr2("Porcentaje") = odr("Porcentaje")
                    ' Actualizar los datos de contabilidad
                    Dim vAyB As New ValoresAyB(New DataRowPropertyAccessor(odr2), DocCabLin.IDMoneda, DocCabLin.CambioA, DocCabLin.CambioB)
                    ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, vAyB, services)
                    ImporteAcumulado += odr2("Importe")
                    ImporteAAcumulado += odr2("ImporteA")
                    ImporteBAcumulado += odr2("ImporteB")
                    Contador = Contador + 1
                    ' Example: a line of 10 split 60/30 gives 6 and 3, a total of 9, so the last
                    ' row becomes 4 while its Porcentaje stays 30. The correction is applied to
                    ' odr2 before it is copied into the table, so the added row carries it.
                    If Contador = CentroCoste.Rows.Count Then
                        If data.Row("Importe") - ImporteAcumulado <> 0 Then
                            odr2("Importe") += data.Row("Importe") - ImporteAcumulado
                        End If
                        If data.Row("ImporteA") - ImporteAAcumulado <> 0 Then
                            odr2("ImporteA") += data.Row("ImporteA") - ImporteAAcumulado
                        End If
                        If data.Row("ImporteB") - ImporteBAcumulado <> 0 Then
                            odr2("ImporteB") += data.Row("ImporteB") - ImporteBAcumulado
                        End If
                    End If
                    DocCabLin.dtAnalitica.Rows.Add(odr2.ItemArray)
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' When AnaliticaCentroGestion is on, adds one row that puts 100% of the line amount on the
    ''' configured default cost centre. It adds this row even when the line already has rows.
    ''' </summary>
    <Task()> Public Shared Sub NuevaAnaliticaPorCentroGestion(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        Dim param As ParametroAnalitica = services.GetService(Of ParametroAnalitica)
        If param.AplicarAnalitica AndAlso param.AnaliticaCentroGestion Then
            Dim DocCabLin As DocumentCabLin = data.Doc
            Dim odr As DataRow = DocCabLin.dtAnalitica.NewRow()
            odr(DocCabLin.PrimaryKeyLin(0)) = data.Row(DocCabLin.PrimaryKeyLin(0))
            odr("IDCentroCoste") = param.CentroCostePredeterminado
            odr("Importe") = data.Row("Importe")
            odr("Porcentaje") = 100
            Dim vAyB As New ValoresAyB(New DataRowPropertyAccessor(odr), DocCabLin.IDMoneda, DocCabLin.CambioA, DocCabLin.CambioB)
            ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, vAyB, services)
            DocCabLin.dtAnalitica.Rows.Add(odr.ItemArray)
        End If
    End Sub

    ''' <summary>
    ''' With article-based assignment, copies the centres configured for the line's IDArticulo in
    ''' ArticuloAnalitica, but only if the line has no split rows yet. The amounts and the last-row
    ''' correction work as in NuevaAnaliticaPorObras.
    ''' </summary>
    <Task()> Public Shared Sub NuevaAnaliticaPorArticulo(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        Dim param As ParametroAnalitica = services.GetService(Of ParametroAnalitica)
        If param.AplicarAnalitica AndAlso param.AnaliticaAsignacion = BusinessEnum.enumAsignacionAnalitica.Articulo Then
            ' Analítica por artículo
            Dim DocCabLin As DocumentCabLin = data.Doc
            Dim f As New Filter
            f.Add(New NumberFilterItem(DocCabLin.PrimaryKeyLin(0), data.Row(DocCabLin.PrimaryKeyLin(0))))
            Dim sFilter As String = f.Compose(New AdoFilterComposer)
            Dim aDr() As DataRow = DocCabLin.dtAnalitica.Select(sFilter)
            If Not IsNothing(aDr) AndAlso aDr.Length = 0 Then
                Dim odt As DataTable = New ArticuloAnalitica().Filter(New StringFilterItem("IDArticulo", FilterOperator.Equal, data.Row("IDArticulo")))
                If odt IsNot Nothing AndAlso odt.Rows.Count > 0 Then
                    Dim ImporteAcumulado As Double
                    Dim ImporteAAcumulado As Double
                    Dim ImporteBAcumulado As Double
                    Dim Contador As Integer
                    Dim odr2 As DataRow
                    For Each odr As DataRow In odt.Rows
                        odr2 = DocCabLin.dtAnalitica.NewRow()
                        odr2(DocCabLin.PrimaryKeyLin(0)) = data.Row(DocCabLin.PrimaryKeyLin(0))
                        odr2("IDCentroCoste") = odr("IDCentroCoste")
                        odr2("Importe") = (data.Row("Importe") * Nz(odr("Porcentaje"), 0)) / 100
                        odr2("Porcentaje") = odr("Porcentaje")
                        ' Actualizar los datos de contabilidad
                        Dim vAyB As New ValoresAyB(New DataRowPropertyAccessor(odr2), DocCabLin.IDMoneda, DocCabLin.CambioA, DocCabLin.CambioB)
                        ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, vAyB, services)
                        ImporteAcumulado += odr2("Importe")
                        ImporteAAcumulado += odr2("ImporteA")
                        ImporteBAcumulado += odr2("ImporteB")
                        Contador = Contador + 1
                        ' The difference for Importe, ImporteA and ImporteB goes to the last
                        ' configured centre so the split adds up to the line.
                        If Contador = odt.Rows.Count Then
                            If data.Row("Importe") - ImporteAcumulado <> 0 Then
                                odr2("Importe") += data.Row("Importe") - ImporteAcumulado
                            End If
                            If data.Row("ImporteA") - ImporteAAcumulado <> 0 Then
                                odr2("ImporteA") += data.Row("ImporteA") - ImporteAAcumulado
                            End If
                            If data.Row("ImporteB") - ImporteBAcumulado <> 0 Then
                                odr2("ImporteB") += data.Row("ImporteB") - ImporteBAcumulado
                            End If
                        End If
                        DocCabLin.dtAnalitica.Rows.Add(odr2.ItemArray)
                    Next
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' With account-based assignment, copies the centres configured in PlanContableAnalitico for
    ''' the header exercise and the line's account, but only if the line has no split rows yet and
    ''' both values are set.
    ''' </summary>
    <Task()> Public Shared Sub NuevaAnaliticaPorCContable(ByVal data As DataDocRow, ByVal services As ServiceProvider)
        Dim param As ParametroAnalitica = services.GetService(Of ParametroAnalitica)
        If param.AplicarAnalitica AndAlso param.AnaliticaAsignacion = BusinessEnum.enumAsignacionAnalitica.CuentaContable Then
            Dim DocCabLin As DocumentCabLin = data.Doc
            Dim f As New Filter
            f.Add(New NumberFilterItem(DocCabLin.PrimaryKeyLin(0), data.Row(DocCabLin.PrimaryKeyLin(0))))
            Dim sFilter As String = f.Compose(New AdoFilterComposer)
            Dim aDr() As DataRow = DocCabLin.dtAnalitica.Select(sFilter)
            If Not IsNothing(aDr) AndAlso aDr.Length = 0 Then
                If Length(data.Row("CContable")) > 0 AndAlso Length(DocCabLin.HeaderRow("IDEjercicio")) > 0 Then

                    Dim oFil As New Filter
                    oFil.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, DocCabLin.HeaderRow("IDEjercicio")))
                    oFil.Add(New StringFilterItem("IdCContable", FilterOperator.Equal, data.Row("CContable")))

                    Dim odt As DataTable = New PlanContableAnalitico().Filter(oFil)
                    If odt IsNot Nothing AndAlso odt.Rows.Count > 0 Then
                        Dim ImporteAcumulado As Double
                        Dim ImporteAAcumulado As Double
                        Dim ImporteBAcumulado As Double
                        Dim Contador As Integer
                        Dim odr2 As DataRow
                        For Each odr As DataRow In odt.Rows
                            odr2 = DocCabLin.dtAnalitica.NewRow()
                            odr2(DocCabLin.PrimaryKeyLin(0)) = data.Row(DocCabLin.PrimaryKeyLin(0))
                            odr2("IDCentroCoste") = odr("IDCentroCoste")
                            odr2("Importe") = (data.Row("Importe") * Nz(odr("Porcentaje"), 0)) / 100
                            odr2("Porcentaje") = odr("Porcentaje")
                            ' Actualizar los datos de contabilidad
                            Dim vAyB As New ValoresAyB(New DataRowPropertyAccessor(odr2), DocCabLin.IDMoneda, DocCabLin.CambioA, DocCabLin.CambioB)
                            ProcessServer.ExecuteTask(Of ValoresAyB, IPropertyAccessor)(AddressOf NegocioGeneral.MantenimientoValoresAyB, vAyB, services)
                            ' Null amounts count as 0 in these totals, so the last-row correction
                            ' still comes out as a number when MantenimientoValoresAyB leaves a
                            ' column null.
                            ImporteAcumulado += Nz(odr2("Importe"), 0)
                            ImporteAAcumulado += Nz(odr2("ImporteA"), 0)
                            ImporteBAcumulado += Nz(odr2("ImporteB"), 0)
                            Contador = Contador + 1
                            ' Same last-row correction as the other builders: any difference
                            ' between the line and the running totals is added to the final row
                            ' before it is copied in.
                            If Contador = odt.Rows.Count Then
                                If data.Row("Importe") - ImporteAcumulado <> 0 Then
                                    odr2("Importe") += data.Row("Importe") - ImporteAcumulado
                                End If
                                If data.Row("ImporteA") - ImporteAAcumulado <> 0 Then
                                    odr2("ImporteA") += data.Row("ImporteA") - ImporteAAcumulado
                                End If
                                If data.Row("ImporteB") - ImporteBAcumulado <> 0 Then
                                    odr2("ImporteB") += data.Row("ImporteB") - ImporteBAcumulado
                                End If
                            End If
                            DocCabLin.dtAnalitica.Rows.Add(odr2.ItemArray)
                        Next
                    End If
                End If

            End If

        End If
    End Sub


    '#Region " AnaliticaDiarioCommonBusinessRules "

    <Task()> Public Shared Sub AnaliticaDiarioCommonBusinessRules(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)

        ' campo names the amount column that this split type works on: Importe for Lineas, and
        ' ImporteA for Cabecera and CabeceraLineas.
        Dim campo As String
        Dim vAyB As ValoresAyB
        Dim importe As fImporte
        Dim oMonedaCache As MonedaCache
        Dim oMonedaInfo As MonedaInfo
        Dim TipoAnalitica As BusinessEnum.enumtaTipoAnalitica

        ' Field rule for split rows in the journal. It applies only when the context names a
        ' currency. It clears the identifier and amount columns that do not apply to the split
        ' type, validates centre columns, and derives Porcentaje from campo or campo from
        ' Porcentaje. For header types it then recalculates the amounts in A and B.
        data.Current(data.ColumnName) = data.Value
        If data.Context.ContainsKey("IDMoneda") AndAlso _
            Length(data.Context("IDMoneda")) > 0 Then

            oMonedaCache = services.GetService(Of MonedaCache)()
            oMonedaInfo = oMonedaCache.GetMoneda(data.Context("IDMoneda"))
            ' A missing TipoAnalitica in the context is treated as Cabecera.
            TipoAnalitica = Nz(data.Context("TipoAnalitica"), BusinessEnum.enumtaTipoAnalitica.Cabecera)

            Select Case TipoAnalitica
                Case BusinessEnum.enumtaTipoAnalitica.Lineas
                    ' Line splits point at no journal entry, so IDApunte becomes -1 and the A and
                    ' B amounts are reset. Header splits do the same with IDLinea and Importe.
                    data.Current("IDApunte") = -1
                    data.Current("ImporteA") = 0
                    data.Current("ImporteB") = 0
                    campo = "Importe"
                Case BusinessEnum.enumtaTipoAnalitica.Cabecera, BusinessEnum.enumtaTipoAnalitica.CabeceraLineas
                    data.Current("IDLinea") = -1
                    data.Current("Importe") = 0
                    campo = "ImporteA"
            End Select
            Select Case data.ColumnName
                Case "IDCentroCoste", "IDCentroGestion"
                    ProcessServer.ExecuteTask(Of BusinessRuleData)(AddressOf ValidarEntidad, data, services)
                ' Editing Importe or ImporteA recomputes Porcentaje from campo, and campo may not
                ' be the column just edited. Example: with ImporteLinea 400 and campo 100 the
                ' percentage is 25, rounded to the currency's NDecimalesImporte.
                Case "Importe", "ImporteA"
                    If Not IsNumeric(data.Current(data.ColumnName)) Then
                        data.Current(data.ColumnName) = 0
                    End If

                    If Not IsNumeric(data.Current("Porcentaje")) Then
                        data.Current("Porcentaje") = 0
                    End If

                    ' A zero or null ImporteLinea skips the percentage update, which avoids
                    ' dividing by zero.
                    If Nz(data.Context("ImporteLinea"), 0) <> 0 Then
                        data.Current("Porcentaje") = xRound(100 * data.Current(campo) / data.Context("ImporteLinea"), oMonedaInfo.NDecimalesImporte)
                        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ValidarPorcentaje, data.Current, services)
                    End If
                Case "Porcentaje"
                    If Not IsNumeric(data.Current("Porcentaje")) Then
                        data.Current("Porcentaje") = 0
                    End If

                    If Not IsNumeric(data.Current(campo)) Then
                        data.Current(campo) = 0
                    End If

                    ' The range is checked before the amount is derived. Example: Porcentaje 12.5
                    ' against ImporteLinea 400 sets campo to 50.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ValidarPorcentaje, data.Current, services)
                    data.Current(campo) = xRound(data.Context("ImporteLinea") * (data.Current("Porcentaje") / 100), oMonedaInfo.NDecimalesImporte)
            End Select

            ' Only header-type splits recalculate A and B here. Line splits keep the zeros written
            ' above.
            Select Case TipoAnalitica
                Case BusinessEnum.enumtaTipoAnalitica.Cabecera, BusinessEnum.enumtaTipoAnalitica.CabeceraLineas
                    ' Recalcular los importes en las monedas A y B
                    If data.Context.ContainsKey("IDMoneda") Then
                        vAyB = New ValoresAyB(CDbl(Nz(data.Current(campo), 0)), oMonedaInfo.ID, oMonedaInfo.CambioA, oMonedaInfo.CambioB)

                        ' The A and B amounts are produced from the single campo value with the
                        ' currency's own rates. ImporteA and ImporteB end up holding the values
                        ' returned in fImporte.
                        importe = ProcessServer.ExecuteTask(Of ValoresAyB, fImporte)(AddressOf NegocioGeneral.MantenimientoValoresImporteAyB, vAyB, services)
                        data.Current(campo) = importe.Importe
                        data.Current("ImporteA") = importe.ImporteA
                        data.Current("ImporteB") = importe.ImporteB
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' An empty percentage passes. The bounds are inclusive, so 0 and 100 are accepted.
    ''' </summary>
    <Task()> Public Shared Sub ValidarPorcentaje(ByVal data As IPropertyAccessor, ByVal services As ServiceProvider)
        If Length(data("Porcentaje")) > 0 AndAlso (data("Porcentaje") < 0 OrElse data("Porcentaje") > 100) Then
            ApplicationService.GenerateError("El valor del porcentaje debe estar entre 0 y 100.")
        End If
    End Sub


    ''' <summary>
    ''' Checks that IDCentroCoste or IDCentroGestion is set and exists. The message is chosen first,
    ''' by column and by whether the value is empty, and fetched through AdminData.GetMessageText.
    ''' AnaliticaDiarioCommonBusinessRules calls this only for these two columns.
    ''' </summary>
    <Task()> Public Shared Sub ValidarEntidad(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        Dim msg As String
        Dim caption As String
        Select Case data.ColumnName
            Case "IDCentroCoste"
                caption = "CentroCoste"
                If Length(data.Value) = 0 Then
                    msg = AdminData.GetMessageText("Debe seleccionar un Centro de Coste.")
                Else
                    msg = AdminData.GetMessageText("El Centro Coste no existe en la Base de Datos.")
                End If
            Case "IDCentroGestion"
                caption = "CentroGestion"
                If Length(data.Value) = 0 Then
                    msg = AdminData.GetMessageText("El Centro de Gestión es obligatorio.")
                Else
                    msg = AdminData.GetMessageText("El Centro de Gestión no existe en la Base de Datos.")
                End If
        End Select

        If Length(data.Value) = 0 Then
            ApplicationService.GenerateError(msg)
        Else
            Dim bh As BusinessHelper
            Select Case data.ColumnName
                Case "IDCentroCoste"
                    bh = New CentroCosteAnalitica
                Case "IDCentroGestion"
                    bh = New CentroGestion
            End Select
            ' The existence test is a primary-key read on the matching business object. A Nothing
            ' result or an empty table counts as not found.
            Dim dt As DataTable = bh.SelOnPrimaryKey(data.Value)
            If IsNothing(dt) OrElse dt.Rows.Count = 0 Then

                ApplicationService.GenerateError(msg)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Parameter bag for AnaliticaDiarioCommonValidateRules: the journal split row and its split
    ''' type.
    ''' </summary>
    Public Class DataAnaliticaDiarioCommonValidateRules
        Public Datos As DataRow
        Public TipoAnalitica As BusinessEnum.enumtaTipoAnalitica

        Public Sub New(ByVal Datos As DataRow, ByVal TipoAnalitica As BusinessEnum.enumtaTipoAnalitica)
            Me.Datos = Datos
            Me.TipoAnalitica = TipoAnalitica
        End Sub
    End Class

    ''' <summary>
    ''' Validates a journal split row and then saves its table. With analytics on, Added and
    ''' Modified rows must have an existing cost centre and an existing management centre, new rows
    ''' must not repeat a stored key, and a null Porcentaje becomes 0 before the range check.
    ''' </summary>
    <Task()> Public Shared Sub AnaliticaDiarioCommonValidateRules(ByVal data As DataAnaliticaDiarioCommonValidateRules, ByVal services As ServiceProvider)
        Dim ColumnaId As String

        Select Case data.TipoAnalitica

            Case BusinessEnum.enumtaTipoAnalitica.Cabecera, BusinessEnum.enumtaTipoAnalitica.CabeceraLineas
                ColumnaId = "IDApunte"

            Case BusinessEnum.enumtaTipoAnalitica.Lineas
                ColumnaId = "IDLinea"

        End Select

        Dim ParamAnalitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)
        If ParamAnalitica.AplicarAnalitica Then
            If data.Datos.RowState = DataRowState.Added OrElse data.Datos.RowState = DataRowState.Modified Then
                If Length(data.Datos("IdCentroCoste")) = 0 Then
                    ApplicationService.GenerateError("Debe seleccionar un Centro de Coste.")
                Else
                    Dim oCentroCoste As New CentroCosteAnalitica
                    Dim dt As DataTable = oCentroCoste.SelOnPrimaryKey(data.Datos("IdCentroCoste"))
                    If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
                        ApplicationService.GenerateError("El Centro Coste no existe en la Base de Datos.")
                    End If
                End If
                If Length(data.Datos("IDCentroGestion")) = 0 Then
                    ApplicationService.GenerateError("El Centro de Gestión es obligatorio")
                Else
                    Dim oCentroGestion As New CentroGestion
                    Dim dt As DataTable = oCentroGestion.SelOnPrimaryKey(data.Datos("IDCentroGestion"))
                    If IsNothing(dt) OrElse dt.Rows.Count = 0 Then
                        ApplicationService.GenerateError("El Centro de Gestión no existe en la Base de Datos.")
                    End If
                End If

                ' Only new rows are checked for duplicates. The key values are read from the row
                ' itself through the entity of the row's table.
                If data.Datos.RowState = DataRowState.Added Then
                    Dim bh As BusinessHelper = _
                        BusinessHelper.CreateBusinessObject(AdminData.GetEntityInfo(data.Datos.Table.TableName))
                    Dim dt As DataTable = bh.SelOnPrimaryKey(data.Datos)
                    If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                        ApplicationService.GenerateError("El Centro de Coste y el Centro de Gestión ya existen en el desglose")
                    End If
                End If

                ' The 0 default is written into the row, so the saved value is the one that was
                ' validated.
                data.Datos("Porcentaje") = Nz(data.Datos("Porcentaje"), 0)
                ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf ValidarPorcentaje, New DataRowPropertyAccessor(data.Datos), services)
            End If

            ' The update package covers the row's whole table. It runs after the checks for any
            ' row state while analytics is on, and is skipped when analytics is off.
            BusinessHelper.UpdatePackage(New UpdatePackage(data.Datos.Table))

        End If

    End Sub

    '#End Region

End Class
