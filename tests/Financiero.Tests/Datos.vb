''' <summary>
''' Rows the accounting tests stand on, written through the entities of 073 (each test makes its own
''' codes and its own calendar years, so runs do not meet): fiscal years, accounts of the chart, the
''' lines of a manual entry as the new-entry screen hands them to PrcAddApuntes, parameters.
''' </summary>
Public Module Datos

    Public Const Moneda As String = "EUR"

    Public Function NuevoCodigo(ByVal prefijo As String) As String
        Return prefijo & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
    End Function

    Public Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

    ''' <summary>Inserts a row of an entity through its update process.</summary>
    Public Sub Insertar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        bo.Update(NuevaFila(bo, valores))
    End Sub

    ''' <summary>Saves a new row the way a screen does (DataEngine.Update: validation, then the update process).</summary>
    Public Sub Guardar(ByVal bo As BusinessHelper, ByVal ParamArray valores() As Object)
        Dim engine As New DataEngine
        engine.Update(New UpdateData With {.EntityName = bo.Entity, .Data = NuevaFila(bo, valores), .CreateTransaction = True}, Nothing)
    End Sub

    ''' <summary>Saves changed rows the way a screen does.</summary>
    Public Sub GuardarCambios(ByVal bo As BusinessHelper, ByVal dt As DataTable)
        Dim engine As New DataEngine
        engine.Update(New UpdateData With {.EntityName = bo.Entity, .Data = dt, .CreateTransaction = True}, Nothing)
    End Sub

    Private Function NuevaFila(ByVal bo As BusinessHelper, ByVal valores() As Object) As DataTable
        Dim dt As DataTable = bo.AddNew()
        Dim dr As DataRow = dt.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
        dt.Rows.Add(dr)
        Return dt
    End Function

    ''' <summary>Sets a parameter (tbParametro), adding its row when missing.</summary>
    Public Sub Parametro(ByVal id As String, ByVal valor As String)
        Dim p As New Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        If dt.Rows.Count = 0 Then
            dt = p.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDParametro") = id
        End If
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    ''' <summary>The currency EUR (2 decimals, rates 1) as the internal currencies A and B.</summary>
    Public Sub MonedaInterna()
        If New Cyrinex.Expertis.Business.General.Moneda().SelOnPrimaryKey(Moneda).Rows.Count = 0 Then
            Insertar(New Cyrinex.Expertis.Business.General.Moneda(), "IDMoneda", Moneda, "DescMoneda", "Euro", "CambioA", 1, "CambioB", 1, "NDecimalesImp", 2, "NDecimalesPrec", 4)
        End If
        Parametro("MONINTA", Moneda)
        Parametro("MONINTB", Moneda)
    End Sub

    ''' <summary>No analytic accounting (the parameters the analytic tests switch on).</summary>
    Public Sub SinAnalitica()
        Parametro("CANALTIPO", "0")
        Parametro("CANALGEST", "0")
        Parametro("CANALASIG", "0")
    End Sub

    ''' <summary>A calendar year that no stored fiscal year touches, so lookups by date meet only this test's years.</summary>
    Public Function AñoLibre() As Integer
        Dim rnd As New Random()
        Do
            Dim y As Integer = rnd.Next(2200, 9000)
            Dim f As New Filter
            f.Add(New DateFilterItem("FechaDesde", FilterOperator.LessThanOrEqual, New Date(y, 12, 31)))
            f.Add(New DateFilterItem("FechaHasta", FilterOperator.GreaterThanOrEqual, New Date(y, 1, 1)))
            If New EjercicioContable().Filter(f).Rows.Count = 0 Then Return y
        Loop
    End Function

    ''' <summary>
    ''' A fiscal year saved as its screen saves it, with 10-digit auxiliary accounts, entry counter 1
    ''' and the first <paramref name="mayores"/> ledger levels switched on.
    ''' </summary>
    Public Function Ejercicio(ByVal desde As Date, ByVal hasta As Date, Optional ByVal predeterminado As Boolean = False, _
                              Optional ByVal aiva As Boolean = True, Optional ByVal mayores As Integer = 0) As String
        Dim id As String = NuevoCodigo("E")
        Guardar(New EjercicioContable(), "IDEjercicio", id, "DescEjercicio", "Ejercicio " & id, "FechaDesde", desde, "FechaHasta", hasta, _
                "DigitosAuxiliar", 10, "DigitosPresupuestos", 0, "NAsiento", 1, "UltimoMesCerrado", 0, "EjercicioCerrado", False, _
                "Predeterminado", predeterminado, "Consolidacion", False, "Eliminacion", False, "AIva", aiva, "VisibleDiario", True, _
                "EjercicioTributario", False, "MonedaA", Moneda, "MonedaB", Moneda, _
                "DigitosMayor1", mayores >= 1, "DigitosMayor2", mayores >= 2, "DigitosMayor3", mayores >= 3, _
                "DigitosMayor4", mayores >= 4, "DigitosMayor5", mayores >= 5, "DigitosMayor6", mayores >= 6)
        Return id
    End Function

    Public Function FilaEjercicio(ByVal id As String) As DataRow
        Return New EjercicioContable().SelOnPrimaryKey(id).Rows(0)
    End Function

    ''' <summary>Changes columns of a stored fiscal year through its update process.</summary>
    Public Sub CambiarEjercicio(ByVal id As String, ByVal ParamArray valores() As Object)
        Dim dt As DataTable = New EjercicioContable().SelOnPrimaryKey(id)
        For i As Integer = 0 To valores.Length - 1 Step 2
            dt.Rows(0)(CStr(valores(i))) = valores(i + 1)
        Next
        GuardarCambios(New EjercicioContable(), dt)
    End Sub

    ''' <summary>An account of the chart of a year, saved as its screen saves it.</summary>
    Public Sub Cuenta(ByVal ejercicio As String, ByVal cuenta As String, Optional ByVal analitica As Boolean = False, _
                      Optional ByVal auxiliar As Boolean = True, Optional ByVal descripcion As String = Nothing)
        Guardar(New PlanContable(), "IDEjercicio", ejercicio, "IDCContable", cuenta, "DescCContable", If(descripcion, "Cuenta " & cuenta), _
                "Auxiliar", auxiliar, "Analitica", analitica, "Grupo", False, "Eliminacion", False)
    End Sub

    Public Function Cuentas(ByVal ejercicio As String) As DataTable
        Return New PlanContable().Filter(New StringFilterItem("IDEjercicio", ejercicio), "IDCContable")
    End Function

    ''' <summary>The empty lines table of the new-entry screen (vFrmAsientoNuevo) and its empty analytic table.</summary>
    Public Function NuevoAsiento() As DataTable
        Return New DataEngine().Filter("vFrmAsientoNuevo", New NoRowsFilterItem, Nothing, Nothing, False, False)
    End Function

    Public Function NuevaAnalitica() As DataTable
        Return New DiarioContableCentro().AddNew()
    End Function

    ''' <summary>A line of a manual entry as the screen fills it: a new negative id, debit or credit and the signed amounts.</summary>
    Public Function Linea(ByVal asiento As DataTable, ByVal ejercicio As String, ByVal nAsiento As Integer, ByVal fecha As Date, _
                          ByVal cuenta As String, ByVal debe As Double, ByVal haber As Double, Optional ByVal descripcion As String = "Apunte") As Integer
        Dim r As DataRow = asiento.NewRow()
        Dim id As Integer = -(asiento.Rows.Count + 1)
        r("IDApunte") = id
        r("IDEjercicio") = ejercicio
        r("NAsiento") = nAsiento
        r("FechaApunte") = fecha
        r("IDTipoApunte") = CInt(enumDiarioTipoApunte.Manual)
        r("IDCContable") = cuenta
        r("DescApunte") = descripcion
        r("DH") = If(debe <> 0, "D", "H")
        r("ImpDebeA") = debe : r("ImpHaberA") = haber
        r("ImpDebeB") = debe : r("ImpHaberB") = haber
        r("ImpApunteA") = debe - haber
        r("ImpApunteB") = debe - haber
        asiento.Rows.Add(r)
        Return id
    End Function

    ''' <summary>A cost-centre line of the analytic table for a line of the entry.</summary>
    Public Sub LineaAnalitica(ByVal analitica As DataTable, ByVal idApunte As Integer, ByVal centro As String, ByVal porcentaje As Double, ByVal importe As Double)
        Dim r As DataRow = analitica.NewRow()
        r("IDApunte") = idApunte
        r("IDCentroCoste") = centro
        r("Porcentaje") = porcentaje
        r("ImporteA") = importe
        r("ImporteB") = importe
        analitica.Rows.Add(r)
    End Sub

    ''' <summary>Posts a manual entry the way the new-entry screen does (AsientoNuevo.AccionAceptar).</summary>
    Public Function Contabilizar(ByVal asiento As DataTable, Optional ByVal analitica As DataTable = Nothing) As DataResultadoAddApuntes
        Dim param As New DataPrcAddApuntes(asiento, If(analitica, NuevaAnalitica()), False)
        param.AsientoManual = True
        Return New DataEngine().RunProcess(GetType(PrcAddApuntes), param)
    End Function

    ''' <summary>Posts a balanced two-line manual entry: the amount to the debit of one account and the credit of the other.</summary>
    Public Function AsientoCuadrado(ByVal ejercicio As String, ByVal nAsiento As Integer, ByVal fecha As Date, ByVal debe As String, _
                                    ByVal haber As String, ByVal importe As Double) As DataResultadoAddApuntes
        Dim a As DataTable = NuevoAsiento()
        Linea(a, ejercicio, nAsiento, fecha, debe, importe, 0)
        Linea(a, ejercicio, nAsiento, fecha, haber, 0, importe)
        Return Contabilizar(a)
    End Function

    ''' <summary>The state the posting left for an entry.</summary>
    Public Function Estado(ByVal r As DataResultadoAddApuntes, ByVal ejercicio As String, ByVal nAsiento As Integer) As DataAsientoEstado
        Return r.Estados.GetEstado(ejercicio, nAsiento)
    End Function

    Public Function Diario(ByVal ejercicio As String, Optional ByVal nAsiento As Integer = 0) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", ejercicio))
        If nAsiento > 0 Then f.Add(New NumberFilterItem("NAsiento", nAsiento))
        Return New DiarioContable().Filter(f, "NAsiento, IDApunte")
    End Function

    Public Function Periodos(ByVal ejercicio As String) As DataTable
        Return New Cierre().Filter(New StringFilterItem("IDEjercicio", ejercicio), "IDMesCierre")
    End Function

    ''' <summary>
    ''' Runs test code inside one call of the session, as a task the screens run on the server does
    ''' (DataEngine.ExecuteTask): the tasks it calls reach the data layer and share one ServiceProvider.
    ''' </summary>
    Public Function EnLlamada(Of T)(ByVal f As Func(Of ServiceProvider, T)) As T
        Return CType(New DataEngine().ExecuteTask(GetType(Llamada), "Ejecutar", New Func(Of ServiceProvider, Object)(Function(s) f(s))), T)
    End Function

    ''' <summary>Runs one task inside a call of the session (see EnLlamada).</summary>
    Public Function Tarea(Of TIn, TOut)(ByVal t As BusinessProcesses.Task(Of TIn, TOut), ByVal data As TIn) As TOut
        Return EnLlamada(Function(s) ProcessServer.ExecuteTask(Of TIn, TOut)(t, data, s))
    End Function

    Public Sub Tarea(Of TIn)(ByVal t As BusinessProcesses.Task(Of TIn), ByVal data As TIn)
        EnLlamada(Sub(s) ProcessServer.ExecuteTask(Of TIn)(t, data, s))
    End Sub

    Public Sub EnLlamada(ByVal a As Action(Of ServiceProvider))
        EnLlamada(Of Boolean)(Function(s)
                                  a(s)
                                  Return True
                              End Function)
    End Sub

    ''' <summary>The message of an error, through the wrappers remoting and reflection put around it.</summary>
    Public Function Mensaje(ByVal ex As Exception) As String
        Dim s As String = String.Empty
        While ex IsNot Nothing
            s &= ex.Message & " | "
            ex = ex.InnerException
        End While
        Return s
    End Function

End Module

''' <summary>The task EnLlamada runs: the test code it is given.</summary>
Public Class Llamada
    <TaskAttribute()> Public Shared Function Ejecutar(ByVal f As Func(Of ServiceProvider, Object), ByVal services As ServiceProvider) As Object
        Return f(services)
    End Function
End Class
