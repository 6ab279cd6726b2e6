' Rules of the chart of accounts (PlanContable): the ledgers a new account brings with it by the
' levels of its year, the checks on saving and deleting an account, auxiliary accounts and the
' account code made for a customer.
<TestFixture()> Public Class PlanContableTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        SinAnalitica()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function NuevoEjercicio(Optional ByVal mayores As Integer = 0) As String
        Dim y As Integer = AñoLibre()
        Return Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31), mayores:=mayores)
    End Function

    <Test()> Public Sub UnaCuentaNuevaCreaLosMayoresDeLosNivelesDeSuEjercicio()
        Dim ej As String = NuevoEjercicio(mayores:=3)
        Cuenta(ej, "4300001", descripcion:="Clientes nacionales")
        Dim c As DataTable = Cuentas(ej)
        Assert.AreEqual(New String() {"4", "43", "430", "4300001"}, c.AsEnumerable().Select(Function(r) CStr(r("IDCContable"))).ToArray())
        Assert.AreEqual("Clientes nacionales", c.Rows(2)("DescCContable"), "a new ledger is named after its account")

        Cuenta(ej, "4310001", descripcion:="Efectos")
        c = Cuentas(ej)
        Assert.AreEqual(New String() {"4", "43", "430", "4300001", "431", "4310001"}, c.AsEnumerable().Select(Function(r) CStr(r("IDCContable"))).ToArray(), _
                        "ledgers already in the chart are not made again")
        Assert.AreEqual("Clientes nacionales", c.Rows(0)("DescCContable"))
    End Sub

    <Test()> Public Sub CopiarLasCuentasPresupuestariasLlevaTodosLosPeriodosDeCadaCuenta()
        Dim origen As String = NuevoEjercicio()
        Dim destino As String = NuevoEjercicio()
        For periodo As Integer = 1 To 2
            Insertar(New CuentaPresupuestaria(), "IDPresupuesto", NuevoID(), "IDEjercicio", origen, "IDCContable", "6000001", "IDPeriodo", periodo, "ImporteA", 100 * periodo)
        Next
        Tarea(Of CuentaPresupuestaria.DataCopiarCuentas, Boolean)(AddressOf CuentaPresupuestaria.CopiarCuentasPresupuestarias, _
            New CuentaPresupuestaria.DataCopiarCuentas(origen, destino, "6000001", "6000001", False))
        Dim copia As DataTable = New CuentaPresupuestaria().Filter(New StringFilterItem("IDEjercicio", destino), "IDPeriodo")
        Assert.AreEqual(New Double() {100, 200}, copia.AsEnumerable().Select(Function(r) CDbl(r("ImporteA"))).ToArray())
    End Sub

    <Test()> Public Sub SinNivelesDeMayorSoloSeGuardaLaCuenta()
        Dim ej As String = NuevoEjercicio()
        Cuenta(ej, "5720001")
        Assert.AreEqual(1, Cuentas(ej).Rows.Count)
    End Sub

    <Test()> Public Sub UnaCuentaRepetidaEnElEjercicioSeRechaza()
        Dim ej As String = NuevoEjercicio()
        Cuenta(ej, "5720001")
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Cuenta(ej, "5720001"))
        StringAssert.Contains("La Cuenta Contable ya existe en el Ejercicio indicado.", Mensaje(ex))
        ex = Assert.Catch(Of Exception)(Sub() Guardar(New PlanContable(), "IDEjercicio", ej, "IDCContable", "5720002"))
        StringAssert.Contains("Debe indicar la Descripción de la Cuenta Contable.", Mensaje(ex))
    End Sub

    <Test()> Public Sub UnaCuentaDeGrupoNecesitaElNIFDeLaEmpresaYSeMarcaDeEliminacion()
        Dim ej As String = NuevoEjercicio()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(New PlanContable(), "IDEjercicio", ej, "IDCContable", "4330001", _
            "DescCContable", "Cliente del grupo", "Grupo", True))
        StringAssert.Contains("Debe establecer un NIF de Empresa a la cuenta", Mensaje(ex))
        Guardar(New PlanContable(), "IDEjercicio", ej, "IDCContable", "4330001", "DescCContable", "Cliente del grupo", "Grupo", True, "NIFEmpresa", "B00000000")

        Dim pc As New PlanContable()
        Dim fila As DataRow = pc.AddNew().NewRow()
        fila("Eliminacion") = False
        fila = pc.ApplyBusinessRule("Grupo", True, fila, New BusinessData)
        Assert.IsTrue(CBool(fila("Eliminacion")), "marking an account as group marks it for elimination")
    End Sub

    <Test()> Public Sub UnaCuentaConApuntesNoSePuedeBorrar()
        Dim ej As String = NuevoEjercicio()
        Cuenta(ej, "5700000001") : Cuenta(ej, "4300000001") : Cuenta(ej, "6290000001")
        AsientoCuadrado(ej, 1, FilaEjercicio(ej)("FechaDesde"), "5700000001", "4300000001", 10)
        Dim pc As New PlanContable()
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() pc.Delete(pc.SelOnPrimaryKey(ej, "5700000001")))
        StringAssert.Contains("Existen apuntes en el Diario.", Mensaje(ex))
        pc.Delete(pc.SelOnPrimaryKey(ej, "6290000001"))
        Assert.AreEqual(0, pc.SelOnPrimaryKey(ej, "6290000001").Rows.Count)
    End Sub

    <Test()> Public Sub UnaCuentaEsAuxiliarSiEstaMarcadaOTieneLosDigitosDelEjercicio()
        Dim ej As String = NuevoEjercicio()
        Cuenta(ej, "5720001", auxiliar:=True)
        Cuenta(ej, "5720000002", auxiliar:=False)
        Cuenta(ej, "572", auxiliar:=False)
        Dim s As New ServiceProvider()
        Dim aux = Function(c As String) Tarea(Of DataEjercicioPlan, Boolean)(AddressOf PlanContable.ValidaCuentaAuxiliar, New DataEjercicioPlan(ej, c, Nothing))
        Assert.IsTrue(aux("5720001"), "flagged")
        Assert.IsTrue(aux("5720000002"), "as long as DigitosAuxiliar")
        Assert.IsFalse(aux("572"))
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() aux("5799999999"))
        StringAssert.Contains("no existe en el Ejercicio", Mensaje(ex))
    End Sub

    <Test()> Public Sub LaCuentaDeUnClienteEsElPrefijoMasSuCodigoAjustadoALosDigitosAuxiliares()
        Dim ej As String = NuevoEjercicio()
        Parametro("CCCLIENTE", "430")
        Dim s As New ServiceProvider()
        Dim genera = Function(codigo As String) Tarea(Of PlanContable.DataGeneraCContable, String)(AddressOf PlanContable.GeneraCContable, _
                         New PlanContable.DataGeneraCContable(codigo, ej, enumTipoCodigo.Cliente))
        Assert.AreEqual("4300000012", genera("12"))
        Assert.AreEqual("4303456789", genera("123456789"), "a long code keeps its rightmost digits")
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() genera("C12"))
        StringAssert.Contains("no es un número", Mensaje(ex))
    End Sub

End Class
