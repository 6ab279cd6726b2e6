' Keeps the list of stock-regularization account pairs (origin and destination ledger accounts),
' validates and normalizes its rows, and computes and posts the stock-variation regularization for
' a fiscal year and closing month. RegularizacionCalculo reads every pair, needs a closing for the
' period, and picks one of two per-account calculators from the analytic parameters. Each
' calculator yields one result row per matching ledger account, plus optional cost-center splits.
' These are merged into one table whose negative IDs tie the analytic rows to their row, and
' Contabilizacion posts that table as a single journal entry. Text comparison makes this file's
' string equality tests ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Business entity over the regularization pair table. Each row holds an origin prefix CCOrigen and
''' a destination prefix CCDestino, each at most three characters. The calculators reuse these
''' prefixes to find ledger accounts and to build destination accounts.
''' </summary>
Public Class RegularizacionExistencias

    Inherits BE.BusinessHelper
#Region "Constructor"
    ''' <summary>
    ''' Entity name passed to MyBase.New in the constructor, so the data access of this class goes
    ''' to this table.
    ''' </summary>
    Private Const cnEntidad As String = "tbRegularizacionExistencias"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region
#Region "Validaciones"

    ' Validaciones
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)

        ' The four checks below are added after the base tasks, in this order: required values,
        ' length, existence in the chart of accounts, then duplicates.
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCuentasObligatorias)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarLongitudCuentas)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarCuentasExistentesEnPlanContable)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarRegistroExistente)

    End Sub

    ''' <summary>
    ''' Rejects a row whose CCOrigen or CCDestino has zero length; the later tasks build filters and
    ''' key lookups from both values.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCuentasObligatorias(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("CCOrigen")) = 0 OrElse Length(data("CCDestino")) = 0 Then
            ApplicationService.GenerateError("Las Cuentas Contables de Origen y Destino son obligatorias")
        End If
    End Sub

    ''' <summary>
    ''' Caps each prefix at three characters, which matches the Left(IDCContable, 3) comparison used
    ''' by the calculators and the Right(..., Length - 3) split that builds destination accounts; a
    ''' longer prefix could never match there.
    ''' </summary>
    <Task()> Public Shared Sub ValidarLongitudCuentas(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("CCOrigen")) > 3 OrElse Length(data("CCDestino")) > 3 Then
            ApplicationService.GenerateError("La longitud máxima de las Cuentas Contables de Origen y Destino es {0}.", Quoted(3))
        End If
    End Sub

    ''' <summary>
    ''' Checks that both prefixes exist as accounts in the chart of accounts of the fiscal year that
    ''' EjercicioContable.Predeterminado resolves when given Date.MinValue. Both lookups share
    ''' fBase, which holds only the fiscal-year condition.
    ''' </summary>
    <Task()> Public Shared Sub ValidarCuentasExistentesEnPlanContable(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dtCCSigEx As DataTable
        Dim dtCCStEx As DataTable
        Dim fBase As Filter
        Dim f As Filter

        Dim sEjercicio As String = ProcessServer.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Date.MinValue, services)

        fBase = New Filter
        fBase.Add(New StringFilterItem("IDEjercicio", sEjercicio))
        f = New Filter
        f.Add(fBase)
        ' This is an exact match on the whole account code: a prefix such as 300 passes only if an
        ' account with code 300 itself exists in that year.
        f.Add(New StringFilterItem("IDCContable", data("CCOrigen")))
        Dim oCC As New PlanContable
        dtCCSigEx = oCC.Filter(f, Nothing, Nothing)
        ' A Nothing result and an empty table are treated alike, as a missing account.
        If IsNothing(dtCCSigEx) OrElse dtCCSigEx.Rows.Count = 0 Then
            ApplicationService.GenerateError("La Cuenta de Origen no existe")
        End If

        ' Clearing f drops both the nested fiscal-year filter and the origin condition. fBase is
        ' therefore added back before the destination condition; without it, the lookup would not
        ' be limited to the year.
        f.Clear()
        f.Add(fBase)
        f.Add(New StringFilterItem("IDCContable", data("CCDestino")))
        dtCCStEx = oCC.Filter(f, Nothing, Nothing)
        If IsNothing(dtCCStEx) OrElse dtCCStEx.Rows.Count = 0 Then
            ApplicationService.GenerateError("La Cuenta de Destino no existe")
        End If
    End Sub

    ''' <summary>
    ''' Only newly added rows are checked, so editing an existing pair does not collide with its own
    ''' record. SelOnPrimaryKey is given CCOrigen, so the origin prefix acts as the key and a second
    ''' pair with the same origin is rejected.
    ''' </summary>
    <Task()> Public Shared Sub ValidarRegistroExistente(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New RegularizacionExistencias().SelOnPrimaryKey(data("CCOrigen"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("La Cuenta de Origen ya existe en la lista actual")
            End If
        End If
    End Sub
#End Region
#Region "Reglas de Negocio"
    ''' <summary>
    ''' Maps column changes to handlers: both account columns go through TratarCuenta, and both
    ''' A-currency stock columns go through TratarExistencias, which also derives the matching B
    ''' column.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim BRules As New BusinessRules
        BRules.Add("IDCCOrigen", AddressOf TratarCuenta)
        BRules.Add("IDCCDestino", AddressOf TratarCuenta)
        BRules.Add("ExistenciasInicialesA", AddressOf TratarExistencias)
        BRules.Add("ExistenciasFinalesA", AddressOf TratarExistencias)

        Return BRules
    End Function

    ''' <summary>
    ''' Stores the incoming value, then validates it through ValidaCuentaContable against the fiscal
    ''' year taken from the rule context, not from the row. The column name is passed along so the
    ''' right analytic flag is set.
    ''' </summary>
    <Task()> Public Shared Sub TratarCuenta(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' Concatenating with String.Empty turns the value into a String before it is stored and
        ' passed on.
        data.Current(data.ColumnName) = data.Value & String.Empty
        Dim MultiBase As New DataValidaCuentaContable(data.Context("IDEjercicio") & String.Empty, data.Current(data.ColumnName), data.ColumnName, data.Current)

        ProcessServer.ExecuteTask(Of DataValidaCuentaContable)(AddressOf ValidaCuentaContable, MultiBase, services)

    End Sub

    ''' <summary>
    ''' Stores the A-currency amount, rounds it, and derives the B amount with the exchange factor
    ''' from MonedaCache. Example: ExistenciasInicialesA 100 with MonedaA.CambioB 2 gives
    ''' ExistenciasInicialesB 200, rounded to MonedaB.NDecimalesImporte decimals.
    ''' </summary>
    <Task()> Public Shared Sub TratarExistencias(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        data.Current(data.ColumnName) = data.Value

        Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim MonedaA As MonedaInfo = cache.MonedaA
        Dim MonedaB As MonedaInfo = cache.MonedaB

        ' Only the two A columns are registered for this rule, so no other Case is needed; the
        ' branches differ only in which Iniciales or Finales pair they write.
        Select Case data.ColumnName
            Case "ExistenciasInicialesA"
                ' An empty value resets both A and B to zero instead of failing, while non-numeric
                ' text raises an error.
                If Length(data.Current("ExistenciasInicialesA")) > 0 Then
                    If IsNumeric(data.Current("ExistenciasInicialesA")) Then
                        ' A is rounded first, and B is computed from the already rounded A value,
                        ' so B follows exactly what is stored in A.
                        data.Current("ExistenciasInicialesA") = xRound(data.Current("ExistenciasInicialesA"), MonedaA.NDecimalesImporte)
                        data.Current("ExistenciasInicialesB") = xRound(CDbl(data.Current("ExistenciasInicialesA")) * MonedaA.CambioB, MonedaB.NDecimalesImporte)
                    Else
                        ApplicationService.GenerateError("Valor no numérico.")
                    End If
                Else
                    data.Current("ExistenciasInicialesA") = 0
                    data.Current("ExistenciasInicialesB") = 0
                End If
            Case "ExistenciasFinalesA"
                If Length(data.Current("ExistenciasFinalesA")) > 0 Then
                    If IsNumeric(data.Current("ExistenciasFinalesA")) Then
                        data.Current("ExistenciasFinalesA") = xRound(data.Current("ExistenciasFinalesA"), MonedaA.NDecimalesImporte)
                        data.Current("ExistenciasFinalesB") = xRound(CDbl(data.Current("ExistenciasFinalesA")) * MonedaA.CambioB, MonedaB.NDecimalesImporte)
                    Else
                        ApplicationService.GenerateError("Valor no numérico.")
                    End If
                Else
                    data.Current("ExistenciasFinalesA") = 0
                    data.Current("ExistenciasFinalesB") = 0
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Checks a ledger account typed into IDCCOrigen or IDCCDestino. Its length must equal
    ''' DigitosAuxiliar of the fiscal year. When the chart of accounts holds the account, its
    ''' Analitica flag is copied into CCOrigenEsAnalitica or CCDestinoEsAnalitica. An empty account
    ''' skips all checks.
    ''' </summary>
    <Task()> Public Shared Sub ValidaCuentaContable(ByVal data As DataValidaCuentaContable, ByVal services As ServiceProvider)
        Dim entityCache As EntityInfoCache(Of EjercicioContableInfo)
        Dim EjercicioInfo As EjercicioContableInfo
        Dim PlanContableInfo As PlanContableInfo
        Dim PlanContableCache As EntityInfoCache(Of PlanContableInfo)

        If Length(data.IDCContable) > 0 Then
            ' The fiscal-year check sits inside the account check, so a missing year raises its
            ' error only once an account has been typed.
            If Length(data.IDEjercicio) > 0 Then
                entityCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
                EjercicioInfo = entityCache.GetEntity(data.IDEjercicio)

                ' An exact length is required. Example: with DigitosAuxiliar 8, account 4300001 (7
                ' digits) is rejected and 43000001 passes.
                If Length(data.IDCContable) <> EjercicioInfo.DigitosAuxiliar Then
                    ApplicationService.GenerateError("La Cuenta ha de ser de | dígitos.", EjercicioInfo.DigitosAuxiliar)
                End If

                PlanContableCache = services.GetService(Of EntityInfoCache(Of PlanContableInfo))()
                PlanContableInfo = PlanContableCache.GetEntity(data.IDEjercicio, data.IDCContable)

                ' An account absent from the chart leaves the analytic flag untouched rather than
                ' raising an error here.
                If Not PlanContableInfo Is Nothing Then
                    Select Case data.ColumnName
                        Case "IDCCOrigen"
                            data.Current("CCOrigenEsAnalitica") = PlanContableInfo.Analitica
                        Case "IDCCDestino"
                            data.Current("CCDestinoEsAnalitica") = PlanContableInfo.Analitica
                    End Select
                End If
            Else
                ApplicationService.GenerateError("No existe ningun Ejercicio Contable predeterminado para la Fecha de Pedido")
            End If
        End If
    End Sub

#End Region

#Region "Metodos Públicos"
    ''' <summary>
    ''' Argument bundle for ValidaCuentaContable; Current is the row accessor that the task writes
    ''' the analytic flag into.
    ''' </summary>
    Public Class DataValidaCuentaContable
        Public IDEjercicio, IDCContable, ColumnName As String
        Public Current As IPropertyAccessor
        Public Sub New(ByVal IDEjercicio As String, ByVal IDCContable As String, ByVal ColumnName As String, ByVal Current As IPropertyAccessor)
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
            Me.ColumnName = ColumnName
            Me.Current = Current
        End Sub
    End Class

    ''' <summary>
    ''' Input of Regularizacion: the fiscal year and the closing month. Its fields are Friend, so
    ''' after construction only code in this assembly can read them.
    ''' </summary>
    <Serializable()> _
    Public Class DatosRegularizacion
        Friend IDEjercicio As String
        Friend Periodo As Integer

        Public Sub New(ByVal IDEjercicio As String, ByVal Periodo As Integer)
            Me.IDEjercicio = IDEjercicio
            Me.Periodo = Periodo
        End Sub
    End Class

    ''' <summary>
    ''' Result of a calculation. DatosRegularizacion holds regularization rows, and AnaliticaOrigen
    ''' and AnaliticaDestino hold cost-center rows for the origin and destination accounts. The
    ''' calculators fill one instance per ledger account, each with a single row;
    ''' RegularizacionCalculo returns one merged instance.
    ''' </summary>
    <Serializable()> _
    Public Class udtDatosRegularizacion
        Public DatosRegularizacion As DataTable
        Public AnaliticaOrigen As DataTable
        Public AnaliticaDestino As DataTable
        Public Sub New()
        End Sub
        Public Sub New(ByVal DatosRegularizacion As DataTable, ByVal AnaliticaOrigen As DataTable, ByVal AnaliticaDestino As DataTable)
            Me.DatosRegularizacion = DatosRegularizacion
            Me.AnaliticaOrigen = AnaliticaOrigen
            Me.AnaliticaDestino = AnaliticaDestino
        End Sub
    End Class

    ''' <summary>
    ''' Entry point: requires a fiscal year, then runs RegularizacionCalculo as a process task; the
    ''' month is passed through without a check.
    ''' </summary>
    <Task()> Public Shared Function Regularizacion(ByVal data As DatosRegularizacion, ByVal services As ServiceProvider) As udtDatosRegularizacion
        If Length(data.IDEjercicio) > 0 Then
            Return ProcessServer.ExecuteTask(Of DatosRegularizacion, udtDatosRegularizacion)(AddressOf RegularizacionCalculo, data, services)
        Else
            ApplicationService.GenerateError("El Ejercicio Contable es obligatorio.")
        End If
    End Function

    ''' <summary>
    ''' Reads every configured pair (the empty filter selects all rows), finds the closing date
    ''' FechaHasta for the year and month, and runs the calculator chosen by the analytic
    ''' parameters. The per-account results are then flattened into one table from
    ''' CrearDtRegularizacion and two analytic tables. Each regularization row gets a negative ID,
    ''' which its analytic rows carry in IDApunte.
    ''' </summary>
    <Task()> Public Shared Function RegularizacionCalculo(ByVal data As DatosRegularizacion, ByVal services As ServiceProvider) As udtDatosRegularizacion
        ' Starts as an empty array that the calculators grow with ReDim Preserve, so a Length of 0
        ' afterwards means no ledger account matched.
        Dim datosRegu() As udtDatosRegularizacion = New udtDatosRegularizacion() {}
        Dim dtCCRegu As DataTable
        Dim fRegu As Filter
        Dim dtCierre As DataTable
        Dim fCierre As Filter
        Dim dFechaHasta As Date
        Dim ParamGeneral As ParametroGeneral

        fRegu = New Filter
        dtCCRegu = New RegularizacionExistencias().Filter(fRegu, Nothing, Nothing)
        If Not IsNothing(dtCCRegu) AndAlso dtCCRegu.Rows.Count > 0 Then
            fCierre = New Filter
            fCierre.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            fCierre.Add(New NumberFilterItem("IDMesCierre", data.Periodo))
            dtCierre = New Cierre().Filter(fCierre, Nothing, Nothing)
            ' When no closing exists for this fiscal year and month, an error is raised and
            ' nothing is calculated.
            If Not IsNothing(dtCierre) AndAlso dtCierre.Rows.Count > 0 Then
                ' Only the first closing row is used. FechaHasta bounds which entries count toward
                ' opening stock and is also passed on for the closing balance.
                dFechaHasta = dtCierre.Rows(0)("FechaHasta")
            Else
                ApplicationService.GenerateError("No existe Cierre para el Ejercicio Contable y Periodo indicados.")
            End If

            ParamGeneral = services.GetService(Of ParametroGeneral)()
            Dim Analitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
            ' Chooses the calculator. Analytics off, or analytics assigned PorCuenta, uses
            ' RegularizacionExistenciasPorCuenta. Analytics assigned PorCuentaArticulo with
            ' warehouse valuation on uses RegularizacionExistenciasPorCuentaArticulo.
            ' PorCuentaArticulo without warehouse valuation runs neither, so datosRegu stays
            ' empty.
            If Not Analitica.AplicarAnalitica OrElse Analitica.AnaliticaAsignacion = enumAsignacionAnalitica.PorCuenta Then
                Dim Data2 As New DataCalculoRegularizacion(data.IDEjercicio, data.Periodo, dFechaHasta, dtCCRegu, datosRegu)
                datosRegu = ProcessServer.ExecuteTask(Of DataCalculoRegularizacion, udtDatosRegularizacion())(AddressOf RegularizacionExistenciasPorCuenta, Data2, services)
            ElseIf Analitica.AplicarAnalitica AndAlso Analitica.AnaliticaAsignacion = enumAsignacionAnalitica.PorCuentaArticulo AndAlso ParamGeneral.ValoracionAlmacen Then
                Dim Data2 As New DataCalculoRegularizacion(data.IDEjercicio, data.Periodo, dFechaHasta, dtCCRegu, datosRegu)
                datosRegu = ProcessServer.ExecuteTask(Of DataCalculoRegularizacion, udtDatosRegularizacion())(AddressOf RegularizacionExistenciasPorCuentaArticulo, Data2, services)
            End If

            ' Zero results take the Else branch, which builds no output table.
            If datosRegu.Length > 0 Then
                Dim Existencias As DataRow
                Dim oDiarioContable As DiarioContableCentro
                Analitica = services.GetService(Of ParametroAnalitica)()
                Dim ApunteAnaliticoOrigen As DataTable
                Dim ApunteAnaliticoDestino As DataTable

                Dim Regularizacion As DataTable
                Dim i As Integer
                Dim nApunte As Integer = 0

                ' Combined output table. It has the same schema as each per-account table because
                ' both come from CrearDtRegularizacion, which lets the copy below match columns by
                ' name.
                Regularizacion = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDtRegularizacion, Nothing, services)

                ' Both analytic tables come from DiarioContableCentro.AddNew, as do the
                ' calculators' analytic tables, so the ItemArray copies below line up by position.
                oDiarioContable = New DiarioContableCentro()
                ApunteAnaliticoOrigen = oDiarioContable.AddNew

                ApunteAnaliticoDestino = oDiarioContable.AddNew

                For i = 0 To datosRegu.Length - 1
                    Existencias = Regularizacion.NewRow
                    ' Each per-account result holds one row, since each calculator adds a single
                    ' row per slot, so only Rows(0) is copied.
                    For Each Columna As DataColumn In datosRegu(i).DatosRegularizacion.Columns
                        Existencias(Columna.ColumnName) = datosRegu(i).DatosRegularizacion.Rows(0)(Columna.ColumnName)
                    Next
                    ' IDs run -1, -2, -3 in result order. These negative values are the keys that
                    ' tie each analytic row to its regularization row through IDApunte.
                    nApunte -= 1
                    Existencias("ID") = nApunte

                    If Analitica.AplicarAnalitica Then
                        If Not (datosRegu(i).AnaliticaOrigen Is Nothing) Then
                            For Each objApunte As DataRow In datosRegu(i).AnaliticaOrigen.Rows
                                ' IDApunte is written on the source row first and its ItemArray is
                                ' copied afterwards, so the copy carries the link.
                                objApunte("IDApunte") = Existencias("ID")
                                ApunteAnaliticoOrigen.Rows.Add(objApunte.ItemArray())
                            Next
                        End If

                        If Not (datosRegu(i).AnaliticaDestino Is Nothing) Then
                            For Each objApunte As DataRow In datosRegu(i).AnaliticaDestino.Rows
                                objApunte("IDApunte") = Existencias("ID")
                                ApunteAnaliticoDestino.Rows.Add(objApunte.ItemArray())
                            Next
                        End If
                    End If

                    ' The row is added only after its ID is set and its analytic rows are tagged.
                    Regularizacion.Rows.Add(Existencias)
                Next

                ' The analytic tables are returned even when analytics is off; in that case no
                ' rows are added to them here.
                Return New udtDatosRegularizacion(Regularizacion, ApunteAnaliticoOrigen, ApunteAnaliticoDestino)
            Else
                datosRegu = Nothing
            End If
        Else
            ApplicationService.GenerateError("No se han encontrado Cuentas Contables.Revise la parametrización de la Regularización de Existencias.")
        End If

    End Function

    ''' <summary>
    ''' Shared input and accumulator of the two calculators. CuentasRegularizacion holds the
    ''' configured pairs, FechaHasta the closing date, and udtData the result array that each
    ''' calculator extends and returns.
    ''' </summary>
    <Serializable()> _
    Public Class DataCalculoRegularizacion
        Public IDEjercicio As String
        Public Periodo As Integer
        Public FechaHasta As Date
        Public CuentasRegularizacion As DataTable
        Public udtData() As udtDatosRegularizacion
        Public Sub New(ByVal IDEjercicio As String, ByVal Periodo As Integer, ByVal FechaHasta As Date, ByVal CuentasRegularizacion As DataTable, ByVal udtdata() As udtDatosRegularizacion)
            Me.IDEjercicio = IDEjercicio
            Me.Periodo = Periodo
            Me.FechaHasta = FechaHasta
            Me.CuentasRegularizacion = CuentasRegularizacion
            Me.udtData = udtdata
        End Sub
    End Class
    ''' <summary>
    ''' Per-account calculator. For each pair it loads ledger amount rows whose account starts with
    ''' CCOrigen, then builds one regularization row for each qualifying account. Opening stock is
    ''' the sum of the account's entries up to FechaHasta, and closing stock comes from the
    ''' warehouse closing view or from the account balance. The destination account is built from
    ''' CCDestino, and with analytics on, cost-center splits are added using the account's fixed
    ''' percentages.
    ''' </summary>
    <Task()> Public Shared Function RegularizacionExistenciasPorCuenta(ByVal data As DataCalculoRegularizacion, ByVal services As ServiceProvider) As udtDatosRegularizacion()
        Dim dbEngine As DataEngine
        Dim dtGenConta As DataTable
        Dim fCC As Filter
        Dim QuerySerch As New Hashtable
        Dim PlanContableDT As PlanContable
        Dim CuentaRegularizacion As DataRow
        Dim drPlanContable As DataRow() = Nothing
        Dim Existencias As DataRow
        Dim drPlanContables As DataRow
        Dim FILTRO_PLANCONTABLE As String
        Dim EjercicioInfo As EjercicioContableInfo
        Dim EjercicioCache As EntityInfoCache(Of EjercicioContableInfo)
        Dim Analitica As ParametroAnalitica
        Dim ParamGeneral As ParametroGeneral
        Dim DatosRegularizacion As DataTable
        Dim ExistenciasInicialesA As Double = 0
        Dim ExistenciasInicialesB As Double = 0
        Dim dtSaldoContable As DataTable
        Dim objParam As DataGetSaldoContable
        Dim dtTotales As DataTable
        Dim dtCCDestino As DataTable
        Dim ApAnaliticoDestino As DataAnalitica

        Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim moneda As MonedaInfo = cache.MonedaA
        Dim monedaB As MonedaInfo = cache.MonedaB

        ' With no pairs, Nothing is returned instead of an array.
        If data.CuentasRegularizacion Is Nothing OrElse data.CuentasRegularizacion.Rows.Count = 0 Then
            Return Nothing
        End If
        EjercicioCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        EjercicioInfo = EjercicioCache.GetEntity(data.IDEjercicio)
        dbEngine = New DataEngine
        fCC = New Filter
        ' QuerySerch is created once, before the pair loop, so each ledger account is handled at
        ' most once across all pairs.
        QuerySerch = New Hashtable()
        PlanContableDT = New PlanContable()
        For Each CuentaRegularizacion In data.CuentasRegularizacion.Rows
            fCC.Clear()
            fCC.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            ' Prefix match: selects rows whose first three account characters equal CCOrigen.
            ' Example: CCOrigen 300 picks 30000012 and 30000045 but not 31000001.
            fCC.Add(New StringFilterItem("Left(IDCContable, " & 3 & ")", CuentaRegularizacion("CCOrigen")))
            dtGenConta = dbEngine.Filter("vNegRegularizacionImportes", fCC, Nothing, Nothing, False, False)
            If Not IsNothing(dtGenConta) AndAlso dtGenConta.Rows.Count > 0 Then
                If EjercicioInfo.DigitosAuxiliar > 0 Then
                    ' Rows come sorted by IDCContable. An account with several entries appears
                    ' several times, and the hash table below keeps only its first appearance.
                    drPlanContable = dtGenConta.Select(Nothing, "IDCContable")
                    For Each drPlanContables In drPlanContable
                        ExistenciasInicialesA = 0
                        ExistenciasInicialesB = 0

                        If Not QuerySerch.ContainsKey(drPlanContables("IDCContable")) Then
                            QuerySerch.Add(drPlanContables("IDCContable"), drPlanContables("IDCContable"))
                        Else
                            ' Later rows of an account already handled are skipped; their amounts
                            ' were already summed through the Select below when its first row was
                            ' processed.
                            Continue For
                        End If
                        ' An account qualifies when its length equals DigitosAuxiliar, or when it
                        ' is shorter, DigitosAuxiliar is at least 3 and its Auxiliar flag is set
                        ' (a null flag counts as False). Example: with 8 digits, 30000012
                        ' qualifies, and 300 qualifies only if marked Auxiliar.
                        If Length(drPlanContables("IDCContable")) = EjercicioInfo.DigitosAuxiliar OrElse (Length(drPlanContables("IDCContable")) < EjercicioInfo.DigitosAuxiliar AndAlso EjercicioInfo.DigitosAuxiliar >= 3 AndAlso Nz(drPlanContables("Auxiliar"), False)) Then

                            fCC.Clear()
                            fCC.Add(New StringFilterItem("IDCContable", drPlanContables("IDCContable")))
                            ' The filter is composed into an ADO expression for DataTable.Select,
                            ' so every entry row of this one account can be gathered.
                            FILTRO_PLANCONTABLE = fCC.Compose(New AdoFilterComposer)

                            ' Reassigning drPlanContable does not disturb the surrounding For
                            ' Each, which keeps iterating the sorted array it started with; from
                            ' here on, the variable holds only this account's entries.
                            drPlanContable = dtGenConta.Select(FILTRO_PLANCONTABLE)
                            If Not IsNothing(drPlanContable) AndAlso drPlanContable.Length > 0 Then

                                ' Grows the result array by one slot. With Length n before, the
                                ' new element is at index n and is reached below as Length - 1.
                                ReDim Preserve data.udtData(data.udtData.Length)
                                data.udtData(data.udtData.Length - 1) = New udtDatosRegularizacion

                                ' Each account gets its own one-row table from
                                ' CrearDtRegularizacion.
                                DatosRegularizacion = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDtRegularizacion, Nothing, services)

                                Existencias = DatosRegularizacion.NewRow
                                Existencias("IDEjercicio") = data.IDEjercicio
                                Existencias("IDMesCierre") = data.Periodo
                                Existencias("IDCCOrigen") = drPlanContables("IDCContable")
                                Existencias("CCOrigenEsAnalitica") = drPlanContables("Analitica")
                                Existencias("CCDestinoEsAnalitica") = False

                                If EjercicioInfo.DigitosAuxiliar >= 3 Then
                                    ' The destination account is CCDestino followed by the origin
                                    ' account without its first three characters. Example:
                                    ' CCDestino 610 and origin 30000012 give 61000012.
                                    Existencias("IDCCDestino") = CuentaRegularizacion("CCDestino") & Microsoft.VisualBasic.Right(drPlanContables("IDCContable"), Length(drPlanContables("IDCContable")) - 3)
                                Else
                                    ApplicationService.GenerateError("El número de dígitos auxiliares del Ejercicio Contable no es válido.")
                                End If

                                Existencias("TituloOrigen") = "Variación de Existencias"
                                Existencias("TituloDestino") = "Variación de Existencias"

                                ' Opening stock sums the A and B amounts separately. It skips
                                ' entries whose amount or date is null and those dated after
                                ' FechaHasta. Example: entries of 100 and -30 before the closing
                                ' date and 50 after it give 70.
                                For i As Integer = 0 To drPlanContable.Length - 1
                                    If Not IsDBNull(drPlanContable(i)("ImpApunteA")) AndAlso Not IsDBNull(drPlanContable(i)("FechaApunte")) AndAlso drPlanContable(i)("FechaApunte") <= data.FechaHasta Then
                                        ExistenciasInicialesA += drPlanContable(i)("ImpApunteA")
                                    End If
                                    If Not IsDBNull(drPlanContable(i)("ImpApunteB")) AndAlso Not IsDBNull(drPlanContable(i)("FechaApunte")) AndAlso drPlanContable(i)("FechaApunte") <= data.FechaHasta Then
                                        ExistenciasInicialesB += drPlanContable(i)("ImpApunteB")
                                    End If
                                Next

                                ' The sums are rounded only once, after all entries are added, to
                                ' each currency's decimal count.
                                Existencias("ExistenciasInicialesA") = xRound(ExistenciasInicialesA, moneda.NDecimalesImporte)
                                Existencias("ExistenciasInicialesB") = xRound(ExistenciasInicialesB, monedaB.NDecimalesImporte)

                                ParamGeneral = services.GetService(Of ParametroGeneral)()
                                ' With warehouse valuation, closing stock is ImporteA/ImporteB
                                ' from the first row of the warehouse closing view for this year,
                                ' month and stock account. Otherwise it is SaldoA/SaldoB from the
                                ' first row of DiarioContable.CuentaSaldoGeneral for this account,
                                ' period and FechaHasta. In either case, no row gives zero.
                                If ParamGeneral.ValoracionAlmacen Then

                                    fCC.Clear()
                                    fCC.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                                    fCC.Add(New NumberFilterItem("IDMesCierre", data.Periodo))
                                    fCC.Add(New StringFilterItem("CCStocks", Existencias("IDCCOrigen")))
                                    dtTotales = dbEngine.Filter("vFrmCIRegularizacionExistencias", fCC, Nothing, Nothing, False, False)
                                    If Not IsNothing(dtTotales) AndAlso dtTotales.Rows.Count > 0 Then
                                        Existencias("ExistenciasFinalesA") = xRound(dtTotales.Rows(0)("ImporteA"), moneda.NDecimalesImporte)
                                        Existencias("ExistenciasFinalesB") = xRound(dtTotales.Rows(0)("ImporteB"), monedaB.NDecimalesImporte)
                                        dtTotales.Rows.Clear()
                                    Else
                                        Existencias("ExistenciasFinalesA") = xRound(0, moneda.NDecimalesImporte)
                                        Existencias("ExistenciasFinalesB") = xRound(0, monedaB.NDecimalesImporte)
                                    End If
                                Else
                                    objParam = New DataGetSaldoContable _
                                                (data.IDEjercicio, True, 100, True, 0, data.Periodo, Existencias("IDCCOrigen"), Existencias("IDCCOrigen"), "", "", "", "", -1, -1, False, True, Date.MinValue, data.FechaHasta, False, "", "", "", "", "", "", "", "", "", "")
                                    dtSaldoContable = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.CuentaSaldoGeneral, objParam, services)
                                    If Not IsNothing(dtSaldoContable) AndAlso dtSaldoContable.Rows.Count > 0 Then
                                        Existencias("ExistenciasFinalesA") = xRound(dtSaldoContable.Rows(0)("SaldoA"), moneda.NDecimalesImporte)
                                        Existencias("ExistenciasFinalesB") = xRound(dtSaldoContable.Rows(0)("SaldoB"), monedaB.NDecimalesImporte)
                                        dtSaldoContable.Rows.Clear()
                                    Else
                                        Existencias("ExistenciasFinalesA") = xRound(0, moneda.NDecimalesImporte)
                                        Existencias("ExistenciasFinalesB") = xRound(0, monedaB.NDecimalesImporte)
                                    End If
                                End If

                                Analitica = services.GetService(Of ParametroAnalitica)()
                                ' Origin splits use the opening amounts and destination splits use
                                ' the closing amounts, both through CalcularAnalitica.
                                If Analitica.AplicarAnalitica Then
                                    ' The origin flag was copied from the ledger row's Analitica
                                    ' column above.
                                    If Existencias("CCOrigenEsAnalitica") Then
                                        'analitica
                                        Dim ApAnalitico As New DataAnalitica(data.IDEjercicio, Existencias("IDCCOrigen"), Existencias("ExistenciasInicialesA"), Existencias("ExistenciasInicialesB"))

                                        data.udtData(data.udtData.Length - 1).AnaliticaOrigen = ProcessServer.ExecuteTask(Of DataAnalitica, DataTable)(AddressOf CalcularAnalitica, ApAnalitico, services)
                                    End If
                                    If Length(Existencias("IDCCDestino")) > 0 Then
                                        fCC.Clear()
                                        fCC.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                                        fCC.Add(New StringFilterItem("IDCContable", Existencias("IDCCDestino")))
                                        ' The destination account is looked up in the chart of the
                                        ' same year. When it is marked Analitica,
                                        ' CCDestinoEsAnalitica is set and its split is computed.
                                        dtCCDestino = PlanContableDT.Filter(fCC, Nothing, Nothing)
                                        If Not IsNothing(dtCCDestino) AndAlso dtCCDestino.Rows.Count > 0 Then
                                            If dtCCDestino.Rows(0)("Analitica") Then
                                                Existencias("CCDestinoEsAnalitica") = True

                                                ApAnaliticoDestino = New DataAnalitica(data.IDEjercicio, Existencias("IDCCDestino"), Existencias("ExistenciasFinalesA"), Existencias("ExistenciasFinalesB"))
                                                data.udtData(data.udtData.Length - 1).AnaliticaDestino = ProcessServer.ExecuteTask(Of DataAnalitica, DataTable)(AddressOf CalcularAnalitica, ApAnaliticoDestino, services)
                                            End If
                                        End If
                                        dtCCDestino.Rows.Clear()
                                    End If
                                End If
                                ' The single-row table is stored in the slot created above, after
                                ' any analytic tables have been attached to that same slot.
                                DatosRegularizacion.Rows.Add(Existencias)
                                data.udtData(data.udtData.Length - 1).DatosRegularizacion = DatosRegularizacion
                            End If
                        End If
                    Next
                Else
                    ' A DigitosAuxiliar of zero or less raises this error only for a pair that has
                    ' ledger rows.
                    ApplicationService.GenerateError("El número de dígitos auxiliares del Ejercicio Contable no es válido.")
                End If
            End If
        Next

        ' Returns data.udtData, which ReDim Preserve has replaced with the extended array.
        Return data.udtData
    End Function

    ''' <summary>
    ''' Per-article variant of the calculator. Account selection, destination account and the
    ''' opening and closing amounts follow the same steps as RegularizacionExistenciasPorCuenta.
    ''' Only the analytic split differs: it is made only when analytics is assigned
    ''' PorCuentaArticulo, uses CalcularAnaliticaArticulo, and sets the closing month on each
    ''' DataAnalitica.
    ''' </summary>
    <Task()> Public Shared Function RegularizacionExistenciasPorCuentaArticulo(ByVal data As DataCalculoRegularizacion, ByVal services As ServiceProvider) As udtDatosRegularizacion()
        Dim dbEngine As DataEngine
        Dim dtGenConta As DataTable
        Dim fCC As Filter
        Dim QuerySerch As New Hashtable
        Dim PlanContableDT As PlanContable
        Dim CuentaRegularizacion As DataRow
        Dim drPlanContable As DataRow() = Nothing
        Dim Existencias As DataRow
        Dim drPlanContables As DataRow
        Dim FILTRO_PLANCONTABLE As String
        Dim EjercicioInfo As EjercicioContableInfo
        Dim EjercicioCache As EntityInfoCache(Of EjercicioContableInfo)
        Dim Analitica As ParametroAnalitica
        Dim ParamGeneral As ParametroGeneral
        Dim DatosRegularizacion As DataTable
        Dim ExistenciasInicialesA As Double = 0
        Dim ExistenciasInicialesB As Double = 0
        Dim dtSaldoContable As DataTable
        Dim objParam As DataGetSaldoContable
        Dim dtTotales As DataTable
        Dim dtCCDestino As DataTable
        Dim ApAnaliticoDestino As DataAnalitica

        Dim cache As MonedaCache = services.GetService(Of MonedaCache)()
        Dim moneda As MonedaInfo = cache.MonedaA
        Dim monedaB As MonedaInfo = cache.MonedaB

        If data.CuentasRegularizacion Is Nothing OrElse data.CuentasRegularizacion.Rows.Count = 0 Then
            Return Nothing
        End If
        EjercicioCache = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        EjercicioInfo = EjercicioCache.GetEntity(data.IDEjercicio)
        dbEngine = New DataEngine
        fCC = New Filter
        QuerySerch = New Hashtable()
        PlanContableDT = New PlanContable()
        For Each CuentaRegularizacion In data.CuentasRegularizacion.Rows
            fCC.Clear()
            fCC.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
            fCC.Add(New StringFilterItem("Left(IDCContable, " & 3 & ")", CuentaRegularizacion("CCOrigen")))
            dtGenConta = dbEngine.Filter("vNegRegularizacionImportes", fCC, Nothing, Nothing, False, False)
            If Not IsNothing(dtGenConta) AndAlso dtGenConta.Rows.Count > 0 Then
                If EjercicioInfo.DigitosAuxiliar > 0 Then
                    drPlanContable = dtGenConta.Select(Nothing, "IDCContable")
                    For Each drPlanContables In drPlanContable
                        ExistenciasInicialesA = 0
                        ExistenciasInicialesB = 0

                        If Not QuerySerch.ContainsKey(drPlanContables("IDCContable")) Then
                            QuerySerch.Add(drPlanContables("IDCContable"), drPlanContables("IDCContable"))
                        Else
                            Continue For
                        End If
                        If Length(drPlanContables("IDCContable")) = EjercicioInfo.DigitosAuxiliar OrElse (Length(drPlanContables("IDCContable")) < EjercicioInfo.DigitosAuxiliar AndAlso EjercicioInfo.DigitosAuxiliar >= 3 AndAlso Nz(drPlanContables("Auxiliar"), False)) Then

                            fCC.Clear()
                            fCC.Add(New StringFilterItem("IDCContable", drPlanContables("IDCContable")))
                            FILTRO_PLANCONTABLE = fCC.Compose(New AdoFilterComposer)

                            drPlanContable = dtGenConta.Select(FILTRO_PLANCONTABLE)
                            If Not IsNothing(drPlanContable) AndAlso drPlanContable.Length > 0 Then

                                ' Same slot growth as in the per-account variant: the new element
                                ' sits at index Length - 1.
                                ReDim Preserve data.udtData(data.udtData.Length)
                                data.udtData(data.udtData.Length - 1) = New udtDatosRegularizacion

                                DatosRegularizacion = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf CrearDtRegularizacion, Nothing, services)

                                Existencias = DatosRegularizacion.NewRow
                                Existencias("IDEjercicio") = data.IDEjercicio
                                Existencias("IDMesCierre") = data.Periodo
                                Existencias("IDCCOrigen") = drPlanContables("IDCContable")
                                Existencias("CCOrigenEsAnalitica") = drPlanContables("Analitica")
                                Existencias("CCDestinoEsAnalitica") = False

                                If EjercicioInfo.DigitosAuxiliar >= 3 Then
                                    Existencias("IDCCDestino") = CuentaRegularizacion("CCDestino") & Microsoft.VisualBasic.Right(drPlanContables("IDCContable"), Length(drPlanContables("IDCContable")) - 3)
                                Else
                                    ApplicationService.GenerateError("El número de dígitos auxiliares del Ejercicio Contable no es válido.")
                                End If

                                Existencias("TituloOrigen") = "Variación de Existencias"
                                Existencias("TituloDestino") = "Variación de Existencias"

                                For i As Integer = 0 To drPlanContable.Length - 1
                                    If Not IsDBNull(drPlanContable(i)("ImpApunteA")) AndAlso Not IsDBNull(drPlanContable(i)("FechaApunte")) AndAlso drPlanContable(i)("FechaApunte") <= data.FechaHasta Then
                                        ExistenciasInicialesA += drPlanContable(i)("ImpApunteA")
                                    End If
                                    If Not IsDBNull(drPlanContable(i)("ImpApunteB")) AndAlso Not IsDBNull(drPlanContable(i)("FechaApunte")) AndAlso drPlanContable(i)("FechaApunte") <= data.FechaHasta Then
                                        ExistenciasInicialesB += drPlanContable(i)("ImpApunteB")
                                    End If
                                Next

                                Existencias("ExistenciasInicialesA") = xRound(ExistenciasInicialesA, moneda.NDecimalesImporte)
                                Existencias("ExistenciasInicialesB") = xRound(ExistenciasInicialesB, monedaB.NDecimalesImporte)

                                ParamGeneral = services.GetService(Of ParametroGeneral)()
                                If ParamGeneral.ValoracionAlmacen Then

                                    fCC.Clear()
                                    fCC.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                                    fCC.Add(New NumberFilterItem("IDMesCierre", data.Periodo))
                                    fCC.Add(New StringFilterItem("CCStocks", Existencias("IDCCOrigen")))
                                    dtTotales = dbEngine.Filter("vFrmCIRegularizacionExistencias", fCC, Nothing, Nothing, False, False)
                                    If Not IsNothing(dtTotales) AndAlso dtTotales.Rows.Count > 0 Then
                                        Existencias("ExistenciasFinalesA") = xRound(dtTotales.Rows(0)("ImporteA"), moneda.NDecimalesImporte)
                                        Existencias("ExistenciasFinalesB") = xRound(dtTotales.Rows(0)("ImporteB"), monedaB.NDecimalesImporte)
                                        dtTotales.Rows.Clear()
                                    Else
                                        Existencias("ExistenciasFinalesA") = xRound(0, moneda.NDecimalesImporte)
                                        Existencias("ExistenciasFinalesB") = xRound(0, monedaB.NDecimalesImporte)
                                    End If
                                Else
                                    objParam = New DataGetSaldoContable _
                                                (data.IDEjercicio, True, 100, True, 0, data.Periodo, Existencias("IDCCOrigen"), Existencias("IDCCOrigen"), "", "", "", "", -1, -1, False, True, Date.MinValue, data.FechaHasta, False, "", "", "", "", "", "", "", "", "", "")
                                    dtSaldoContable = ProcessServer.ExecuteTask(Of DataGetSaldoContable, DataTable)(AddressOf DiarioContable.CuentaSaldoGeneral, objParam, services)
                                    If Not IsNothing(dtSaldoContable) AndAlso dtSaldoContable.Rows.Count > 0 Then
                                        Existencias("ExistenciasFinalesA") = xRound(dtSaldoContable.Rows(0)("SaldoA"), moneda.NDecimalesImporte)
                                        Existencias("ExistenciasFinalesB") = xRound(dtSaldoContable.Rows(0)("SaldoB"), monedaB.NDecimalesImporte)
                                        dtSaldoContable.Rows.Clear()
                                    Else
                                        Existencias("ExistenciasFinalesA") = xRound(0, moneda.NDecimalesImporte)
                                        Existencias("ExistenciasFinalesB") = xRound(0, monedaB.NDecimalesImporte)
                                    End If
                                End If

                                Analitica = services.GetService(Of ParametroAnalitica)()
                                ' Unlike the per-account variant, the split here also requires the
                                ' PorCuentaArticulo assignment, in addition to the condition the
                                ' caller already checked.
                                If Analitica.AplicarAnalitica AndAlso Analitica.AnaliticaAsignacion = enumAsignacionAnalitica.PorCuentaArticulo Then
                                    If Existencias("CCOrigenEsAnalitica") Then
                                        'analitica
                                        Dim ApAnalitico As New DataAnalitica(data.IDEjercicio, Existencias("IDCCOrigen"), Existencias("ExistenciasInicialesA"), Existencias("ExistenciasInicialesB"))
                                        ' Periodo is set because CalcularAnaliticaArticulo reads
                                        ' the article and warehouse totals of the closing month.
                                        ApAnalitico.Periodo = data.Periodo

                                        data.udtData(data.udtData.Length - 1).AnaliticaOrigen = ProcessServer.ExecuteTask(Of DataAnalitica, DataTable)(AddressOf CalcularAnaliticaArticulo, ApAnalitico, services)
                                    End If
                                    If Length(Existencias("IDCCDestino")) > 0 Then
                                        fCC.Clear()
                                        fCC.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                                        fCC.Add(New StringFilterItem("IDCContable", Existencias("IDCCDestino")))
                                        dtCCDestino = PlanContableDT.Filter(fCC, Nothing, Nothing)
                                        If Not IsNothing(dtCCDestino) AndAlso dtCCDestino.Rows.Count > 0 Then
                                            If dtCCDestino.Rows(0)("Analitica") Then
                                                Existencias("CCDestinoEsAnalitica") = True

                                                ' The destination split uses the closing amounts,
                                                ' and the account passed is IDCCOrigen;
                                                ' CalcularAnaliticaArticulo matches that account
                                                ' against CCStocks to read article and warehouse
                                                ' totals.
                                                ApAnaliticoDestino = New DataAnalitica(data.IDEjercicio, Existencias("IDCCOrigen"), Existencias("ExistenciasFinalesA"), Existencias("ExistenciasFinalesB"))
                                                ApAnaliticoDestino.Periodo = data.Periodo
                                                data.udtData(data.udtData.Length - 1).AnaliticaDestino = ProcessServer.ExecuteTask(Of DataAnalitica, DataTable)(AddressOf CalcularAnaliticaArticulo, ApAnaliticoDestino, services)
                                            End If
                                        End If
                                        dtCCDestino.Rows.Clear()
                                    End If
                                End If
                                DatosRegularizacion.Rows.Add(Existencias)
                                data.udtData(data.udtData.Length - 1).DatosRegularizacion = DatosRegularizacion
                            End If
                        End If
                    Next
                Else
                    ApplicationService.GenerateError("El número de dígitos auxiliares del Ejercicio Contable no es válido.")
                End If
            End If
        Next

        Return data.udtData
    End Function

#End Region

#Region "Metodos Privados"
    ''' <summary>
    ''' Builds the empty result schema shared by the calculators and the merged output. The binary
    ''' remoting format makes the table serialize in binary rather than XML. The two analytic text
    ''' columns are added only when analytics is on, so the schema depends on ParametroAnalitica.
    ''' </summary>
    <Task()> Public Shared Function CrearDtRegularizacion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        Dim dtRegularizacion As New DataTable
        dtRegularizacion.RemotingFormat = SerializationFormat.Binary
        With dtRegularizacion.Columns
            .Add("ID", GetType(System.Int32))
            .Add("IDEjercicio", GetType(System.String))
            .Add("IDMesCierre", GetType(System.Int32))
            .Add("IDCCOrigen", GetType(System.String))
            .Add("IDCCDestino", GetType(System.String))
            .Add("TituloOrigen", GetType(System.String))
            .Add("TituloDestino", GetType(System.String))
            .Add("ExistenciasInicialesA", GetType(System.Double))
            .Add("ExistenciasInicialesB", GetType(System.Double))
            .Add("ExistenciasFinalesA", GetType(System.Double))
            .Add("ExistenciasFinalesB", GetType(System.Double))
            .Add("CCOrigenEsAnalitica", GetType(System.Boolean))
            .Add("CCDestinoEsAnalitica", GetType(System.Boolean))


            Dim Analitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
            If Analitica.AplicarAnalitica Then
                .Add("AnaliticaOrigen", GetType(System.String))
                .Add("AnaliticaDestino", GetType(System.String))
            End If
        End With
        Return dtRegularizacion
    End Function

    ''' <summary>
    ''' Input of the two split calculators: the account, the A and B amounts to distribute, and
    ''' Periodo, which only the per-article path sets and reads.
    ''' </summary>
    <Serializable()> _
        Public Class DataAnalitica
        Public IDEjercicio, IDCContable As String
        Public ImporteA, ImporteB As Double
        Public Periodo As Integer
        Public Sub New(ByVal IDEjercicio As String, ByVal IDCContable As String, ByVal ImporteA As Double, ByVal ImporteB As Double)
            Me.IDEjercicio = IDEjercicio
            Me.IDCContable = IDCContable
            Me.ImporteA = ImporteA
            Me.ImporteB = ImporteB
        End Sub
    End Class

    ''' <summary>
    ''' Input of Contabilizacion: the merged regularization table, the entry type and date, and the
    ''' analytic tables whose IDApunte values match the table's negative IDs.
    ''' </summary>
    <Serializable()> _
        Public Class DataContabilizacionRegularizacion
        Friend Regularizacion As DataTable
        Friend IDTipoApunte As String
        Friend Fecha As Date
        Public AnaliticaOrigen As DataTable
        Public AnaliticaDestino As DataTable
        Public Sub New()
        End Sub
        Public Sub New(ByVal Regularizacion As DataTable, ByVal IDTipoApunte As String, ByVal Fecha As Date, ByVal AnaliticaOrigen As DataTable, ByVal AnaliticaDestino As DataTable)
            Me.Regularizacion = Regularizacion
            Me.IDTipoApunte = IDTipoApunte
            Me.Fecha = Fecha
            Me.AnaliticaOrigen = AnaliticaOrigen
            Me.AnaliticaDestino = AnaliticaDestino
        End Sub
    End Class

    ''' <summary>
    ''' Splits ImporteA and ImporteB over the cost centers assigned to the account in the analytic
    ''' chart, each by its Porcentaje, under the default management center. The last row absorbs
    ''' rounding so the split adds up to the input. Example: ImporteA 10 over three centers at
    ''' 33.33% gives 3.33 each, a sum of 9.99, and the last row becomes 3.34.
    ''' </summary>
    <Task()> Public Shared Function CalcularAnalitica(ByVal data As DataAnalitica, ByVal services As ServiceProvider) As DataTable

        Dim Analitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
        ' With analytics off this returns Nothing, which the caller stores as the analytic table.
        If Not Analitica.AplicarAnalitica Then
            Return Nothing
        End If

        If Length(data.IDEjercicio) > 0 AndAlso Length(data.IDCContable) > 0 Then
            ' A missing default management center raises an error, because every split row is
            ' given that center.
            If Length(Analitica.CentroGestionPredeterminado) > 0 Then
                Dim dtApunte As DataTable

                dtApunte = New DiarioContableCentro().AddNew
                If Not (IsNothing(dtApunte)) Then
                    ' A zero A amount returns the AddNew table with no rows added, even when the B
                    ' amount is not zero.
                    If data.ImporteA <> 0 Then
                        Dim f As New Filter
                        Dim sImporteA As Double
                        Dim dtAnalitica As DataTable
                        Dim x As Integer
                        Dim sImporteB As Double
                        Dim dr As DataRow
                        Dim Apunte As DataRow

                        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                        f.Add(New StringFilterItem("IDCContable", data.IDCContable))
                        dtAnalitica = New PlanContableAnalitico().Filter(f, Nothing, Nothing)
                        If Not IsNothing(dtAnalitica) AndAlso dtAnalitica.Rows.Count > 0 Then
                            Dim CMA As MonedaCache = services.GetService(Of MonedaCache)()
                            Dim MonedaA As MonedaInfo = CMA.MonedaA
                            Dim MonedaB As MonedaInfo = CMA.MonedaB
                            For Each dr In dtAnalitica.Rows
                                ' x counts the processed rows so that the last one can be
                                ' recognized.
                                x += 1

                                Apunte = dtApunte.NewRow()
                                Apunte("IDCentroCoste") = dr("IDCentroCoste")
                                Apunte("IDCentroGestion") = Analitica.CentroGestionPredeterminado
                                Apunte("Porcentaje") = dr("Porcentaje")
                                ' Porcentaje is stored as a whole percent, hence the division by
                                ' 100.
                                Apunte("ImporteA") = xRound(data.ImporteA * (Apunte("Porcentaje") / 100), MonedaA.NDecimalesImporte)
                                Apunte("ImporteB") = xRound(data.ImporteB * (Apunte("Porcentaje") / 100), MonedaB.NDecimalesImporte)
                                sImporteA += Apunte("ImporteA")
                                sImporteB += Apunte("ImporteB")

                                ' On the last row, sImporteA and sImporteB already include that
                                ' row's rounded amount, so the difference is the rounding gap of
                                ' the whole split.
                                If x = dtAnalitica.Rows.Count Then
                                    If data.ImporteA - sImporteA <> 0 Then
                                        Apunte("ImporteA") = Apunte("ImporteA") + (data.ImporteA - sImporteA)
                                    End If

                                    If data.ImporteB - sImporteB <> 0 Then
                                        Apunte("ImporteB") = Apunte("ImporteB") + (data.ImporteB - sImporteB)
                                    End If
                                End If

                                dtApunte.Rows.Add(Apunte)
                            Next
                        End If
                    End If
                End If
                Return dtApunte
            End If
            ApplicationService.GenerateError("El parámetro | no existe o no está correctamente configurado.", Quoted("CGEST_PRE"))
        End If

        Return Nothing

    End Function
    ''' <summary>
    ''' Splits a stock account's amount over cost centers in proportion to the article and warehouse
    ''' stock values of the closing month. Each article/warehouse pair contributes its amount to
    ''' every cost and management center in its criteria, and rows for the same centers are merged.
    ''' Any A amount left unassigned goes to the default cost and management centers. A final pass
    ''' then moves the remaining percentage and rounding into the last row, so percentages total 100
    ''' and amounts match the input.
    ''' </summary>
    <Task()> Public Shared Function CalcularAnaliticaArticulo(ByVal data As DataAnalitica, ByVal services As ServiceProvider) As DataTable
        Dim Analitica As ParametroAnalitica = services.GetService(Of ParametroAnalitica)()
        Dim oParametroGeneral As ParametroGeneral = services.GetService(Of ParametroGeneral)()
        ' Runs only with analytics on and warehouse valuation, the same settings under which the
        ' caller chooses this path.
        If Not Analitica.AplicarAnalitica OrElse Not oParametroGeneral.ValoracionAlmacen Then
            Return Nothing
        End If

        If Length(data.IDEjercicio) > 0 AndAlso Length(data.IDCContable) > 0 Then
            Dim dtApunte As DataTable
            dtApunte = New DiarioContableCentro().AddNew
            If Not (IsNothing(dtApunte)) Then
                If data.ImporteA <> 0 Then
                    Dim dbEngine As New DataEngine
                    Dim Porcentaje As Double 'Porcentaje a asignar a la cuenta
                    Dim sImporteA As Double 'Suma de los Saldos Analiticos asignados
                    Dim PorcentajeTotal As Double 'Porcentaje total asignado a la cuenta
                    Dim dr As DataRow
                    Dim Apunte As DataRow
                    Dim dtTotales As DataTable 'Datos de Existencias Iniciales/Finales/Tipo_Apunte
                    Dim dtCriterios As DataTable 'Criterios de Proporción
                    Dim fTotales As Filter
                    Dim fCriterios As Filter
                    Dim dr2 As DataRowView
                    Dim FiltroDotApunteAna As String
                    Dim drDotApunte As DataView
                    Dim IDCentroCoste As String
                    Dim IDCentroGestion As String
                    Dim sImporteB As Double
                    Dim idObjeto As String
                    Dim idAlmacen As String

                    'Obtenemos los Datos del Saldo por cuenta 
                    fTotales = New Filter
                    fTotales.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
                    fTotales.Add(New NumberFilterItem("IDMesCierre", data.Periodo))
                    fTotales.Add(New StringFilterItem("CCStocks", data.IDCContable))

                    Dim CMA As MonedaCache = services.GetService(Of MonedaCache)()
                    Dim MonedaA As MonedaInfo = CMA.MonedaA
                    Dim MonedaB As MonedaInfo = CMA.MonedaB

                    dtTotales = dbEngine.Filter("vFrmCIRegularizacionExistenciasArticuloAlmacen", fTotales, Nothing, Nothing, False, False)
                    ' Sorting by article and warehouse puts rows of the same pair next to each
                    ' other, which the change test below depends on.
                    Dim dvTotales As New DataView(dtTotales, Nothing, "IDArticulo,IDAlmacen", DataViewRowState.CurrentRows)
                    For Each dr2 In dvTotales
                        'Obtenemos los datos Analitico por Articulo Almacen en ImporteA,..
                        If idObjeto <> dr2.Row("IDArticulo") OrElse idAlmacen <> dr2.Row("IDAlmacen") Then 'Pasa solo una vez por articulo, almacen
                            fCriterios = New Filter
                            fCriterios.Add(New StringFilterItem("IDArticulo", dr2.Row("IDArticulo")))
                            fCriterios.Add(New StringFilterItem("IDAlmacen", dr2.Row("IDAlmacen")))
                            ' The criteria rows give the cost and management centers assigned to
                            ' this article and warehouse.
                            dtCriterios = dbEngine.Filter("vNegAnaliticaArticuloRegEx", fCriterios, Nothing, Nothing, False, False)
                            For Each dr In dtCriterios.Rows 'obtenemos los Centro de coste por articulo almacen
                                ' Share of the account amount represented by this pair, rounded to
                                ' three decimals. Example: an account amount of 2000 and a pair
                                ' amount of 500 give 25.000.
                                Porcentaje = xRound(dr2.Row("ImporteA") * 100 / data.ImporteA, 3)

                                fCriterios = New Filter
                                fCriterios.Add(New StringFilterItem("IDCentroCoste", dr("IDCentroCoste")))
                                fCriterios.Add(New StringFilterItem("IDCentroGestion", dr("IDCentroGestion")))
                                FiltroDotApunteAna = fCriterios.Compose(New AdoFilterComposer)

                                ' The totals grow once per criterion row, so a pair with two
                                ' criteria adds its amount and percentage twice, once for each
                                ' center.
                                PorcentajeTotal += Porcentaje
                                sImporteA += xRound(Nz(dr2.Row("ImporteA"), 0), MonedaA.NDecimalesImporte)
                                sImporteB += xRound(Nz(dr2.Row("ImporteB"), 0), MonedaB.NDecimalesImporte)

                                'Comprobamos si hay registro con el mismo centro de coste + Gestion
                                drDotApunte = New DataView(dtApunte, FiltroDotApunteAna, Nothing, DataViewRowState.CurrentRows)
                                ' A row with the same cost and management centers already exists,
                                ' so the percentage and amounts are added to it.
                                If drDotApunte.Count > 0 Then
                                    drDotApunte(0).Row("Porcentaje") += (Porcentaje)
                                    drDotApunte(0).Row("ImporteA") += xRound(Nz(dr2.Row("ImporteA"), 0), MonedaA.NDecimalesImporte)
                                    drDotApunte(0).Row("ImporteB") += xRound(Nz(dr2.Row("ImporteB"), 0), MonedaB.NDecimalesImporte)
                                Else 'No existe y añadimos el registro
                                    ' A new row needs a positive percentage and a non-zero pair
                                    ' amount; when one is not added, the totals above still
                                    ' include the pair.
                                    If Porcentaje > 0 AndAlso Nz(dr2.Row("ImporteA"), 0) <> 0 Then
                                        Apunte = dtApunte.NewRow()
                                        Apunte("IDCentroCoste") = dr("IDCentroCoste")
                                        Apunte("IDCentroGestion") = dr("IDCentroGestion")
                                        Apunte("Porcentaje") = Porcentaje
                                        Apunte("ImporteA") = xRound(Nz(dr2.Row("ImporteA"), 0), MonedaA.NDecimalesImporte)
                                        Apunte("ImporteB") = xRound(Nz(dr2.Row("ImporteB"), 0), MonedaB.NDecimalesImporte)
                                        dtApunte.Rows.Add(Apunte)
                                    End If
                                End If
                            Next
                            idObjeto = dr2.Row("IDArticulo")
                            idAlmacen = dr2.Row("IDAlmacen")
                        End If
                    Next

                    ' Comprobamos si queda importe por asignar
                    If data.ImporteA - sImporteA > 0 Then

                        IDCentroCoste = Analitica.CentroCostePredeterminado
                        IDCentroGestion = Analitica.CentroGestionPredeterminado

                        fCriterios = New Filter
                        fCriterios.Add(New StringFilterItem("IDCentroCoste", IDCentroCoste))
                        fCriterios.Add(New StringFilterItem("IDCentroGestion", IDCentroGestion))
                        FiltroDotApunteAna = fCriterios.Compose(New AdoFilterComposer)

                        drDotApunte = New DataView(dtApunte, FiltroDotApunteAna, Nothing, DataViewRowState.CurrentRows)
                        If drDotApunte.Count > 0 Then
                            drDotApunte(0).Row("Porcentaje") += (100 - PorcentajeTotal)
                            drDotApunte(0).Row("ImporteA") += (xRound(data.ImporteA - sImporteA, MonedaA.NDecimalesImporte))
                            drDotApunte(0).Row("ImporteB") += (xRound(data.ImporteB - sImporteB, MonedaB.NDecimalesImporte))
                        Else
                            Apunte = dtApunte.NewRow()

                            Apunte("IDCentroCoste") = IDCentroCoste
                            Apunte("IDCentroGestion") = IDCentroGestion
                            Apunte("Porcentaje") = 100 - PorcentajeTotal
                            Apunte("ImporteA") = xRound(data.ImporteA - sImporteA, MonedaA.NDecimalesImporte)
                            Apunte("ImporteB") = xRound(data.ImporteB - sImporteB, MonedaB.NDecimalesImporte)
                            dtApunte.Rows.Add(Apunte)
                        End If
                    End If

                    'Comprobamos que la suma de porcentaje sea 100
                    If Not (dtApunte Is Nothing) AndAlso dtApunte.Rows.Count > 0 Then
                        ' The final pass recomputes the totals from the rows themselves, then
                        ' moves any percentage or amount gap into the last row, so percentages sum
                        ' to 100 and amounts match ImporteA and ImporteB.
                        sImporteA = 0
                        sImporteB = 0
                        PorcentajeTotal = 0
                        For Each dr In dtApunte.Rows
                            PorcentajeTotal += Nz(dr("Porcentaje"), 0)
                            sImporteA += xRound(Nz(dr("ImporteA"), 0), MonedaA.NDecimalesImporte)
                            sImporteB += xRound(Nz(dr("ImporteB"), 0), MonedaB.NDecimalesImporte)
                        Next
                        If 100 - PorcentajeTotal <> 0 Then
                            dtApunte.Rows(dtApunte.Rows.Count - 1)("Porcentaje") += (100 - PorcentajeTotal)
                        End If
                        If (data.ImporteA - sImporteA) <> 0 Then
                            dtApunte.Rows(dtApunte.Rows.Count - 1)("ImporteA") = xRound(Nz(dtApunte.Rows(dtApunte.Rows.Count - 1)("ImporteA"), 0) + Nz(data.ImporteA, 0) - sImporteA, MonedaA.NDecimalesImporte)

                        End If
                        If (data.ImporteB - sImporteB) <> 0 Then
                            dtApunte.Rows(dtApunte.Rows.Count - 1)("ImporteB") = xRound(Nz(dtApunte.Rows(dtApunte.Rows.Count - 1)("ImporteB"), 0) + Nz(data.ImporteB, 0) - sImporteB, MonedaB.NDecimalesImporte)
                        End If
                    End If
                End If

            End If
            ' Returned even when ImporteA is zero, in which case no rows were added here.
            Return dtApunte
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Posts a computed regularization as one journal entry. It begins a transaction, takes the
    ''' fiscal year from the first row, draws the next entry number, and passes the table and the
    ''' analytic tables to DiarioContable.AsientoRegularizacionExistencias. With warehouse
    ''' valuation, a successful posting also marks the inventory closing of that year and month as
    ''' posted, with the entry number.
    ''' </summary>
    <Task()> Public Shared Function Contabilizacion(ByVal data As DataContabilizacionRegularizacion, ByVal services As ServiceProvider) As ResultadoADDApuntes
        ' The transaction is begun first, before the input check and every write below.
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

        If Not IsNothing(data.Regularizacion) AndAlso data.Regularizacion.Rows.Count > 0 Then
            Dim oCierre As CierreInventario
            Dim Ejercicio As String
            Dim NAsiento As Integer
            Dim dtCierre As DataTable
            Dim drCierre As DataRow
            Dim ParamGeneral As ParametroGeneral
            Dim ResultadoADD As ResultadoADDApuntes

            ' All rows are taken to share the year and month of the first row, which holds for the
            ' tables RegularizacionCalculo produces.
            Ejercicio = data.Regularizacion.Rows(0)("IDEjercicio")

            NAsiento = ProcessServer.ExecuteTask(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, Ejercicio, services)

            ' A zero from IncNAsiento is treated as an invalid entry number, and nothing is
            ' posted.
            If NAsiento = 0 Then
                ApplicationService.GenerateError("El número de Asiento no es válido.")
            Else
                Dim ad As New DiarioContable.DataAsientoRegularizacionExistencias(data.IDTipoApunte, NAsiento, data.Fecha, data.Regularizacion, data.AnaliticaOrigen, data.AnaliticaDestino)

                ResultadoADD = ProcessServer.ExecuteTask(Of DiarioContable.DataAsientoRegularizacionExistencias, ResultadoADDApuntes)(AddressOf DiarioContable.AsientoRegularizacionExistencias, ad, services)

                If ResultadoADD = ResultadoADDApuntes.OK Then
                    ParamGeneral = services.GetService(Of ParametroGeneral)()
                    If ParamGeneral.ValoracionAlmacen Then
                        oCierre = New CierreInventario()
                        ' The closing is read by year and by the first row's IDMesCierre, and
                        ' every matching row is marked posted with NAsiento.
                        dtCierre = oCierre.SelOnPrimaryKey(Ejercicio, data.Regularizacion.Rows(0)("IDMesCierre"))
                        If Not IsNothing(dtCierre) AndAlso dtCierre.Rows.Count > 0 Then
                            For Each drCierre In dtCierre.Select()
                                drCierre("Contabilizado") = True
                                drCierre("NAsiento") = NAsiento
                            Next
                            oCierre.Update(dtCierre)
                        Else
                            ApplicationService.GenerateError("No es posible contabilizar el Cierre. Uno o varios asientos no han podido añadirse al Diario Contable.")
                        End If
                    End If
                End If
                ' The journal result is returned whether or not it is OK; the closing is updated
                ' only when it is OK.
                Return ResultadoADD
            End If
        Else
            ApplicationService.GenerateError("No hay datos a contabilizar. Revise sus datos.")
        End If
    End Function
#End Region

End Class
