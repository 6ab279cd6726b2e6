' Rules of the fiscal year (EjercicioContable) and its closing periods (Cierre): the periods a new
' year gets, the period of a date, the entry counter, the default year of a date and what saving a
' year does to the years overlapping it.
<TestFixture()> Public Class EjercicioTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        SinAnalitica()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnEjercicioNuevoTomaUnPeriodoPorMesMasAperturaRegularizacionYCierre()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        Dim p As DataTable = Periodos(ej)
        Assert.AreEqual(15, p.Rows.Count)
        Assert.AreEqual(0, p.Rows(0)("IDMesCierre"))
        Assert.AreEqual("Apertura", p.Rows(0)("DescMesCierre"))
        Assert.IsTrue(IsDBNull(p.Rows(0)("FechaDesde")), "the opening carries no dates")
        Assert.AreEqual(New Date(y, 1, 1), p.Rows(1)("FechaDesde"))
        Assert.AreEqual(New Date(y, 1, 31), p.Rows(1)("FechaHasta"))
        Assert.AreEqual(New Date(y, 12, 1), p.Rows(12)("FechaDesde"))
        Assert.AreEqual(New Date(y, 12, 31), p.Rows(12)("FechaHasta"))
        Assert.AreEqual("Regularizacion", p.Rows(13)("DescMesCierre"))
        Assert.AreEqual(13, p.Rows(13)("IDMesCierre"))
        Assert.AreEqual("Cierre", p.Rows(14)("DescMesCierre"))
        Assert.AreEqual(14, p.Rows(14)("IDMesCierre"))
    End Sub

    <Test()> Public Sub LosPeriodosDeVariosMesesAcabanEnElFinDelEjercicio()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        Tarea(Of Cierre.DataCrearPeriodosCierre)(AddressOf Cierre.CrearPeriodosCierreEjercicio, New Cierre.DataCrearPeriodosCierre(ej, 5))
        Dim p As DataTable = Periodos(ej)
        Assert.AreEqual(6, p.Rows.Count, "opening, three periods, regularisation, closing")
        Assert.AreEqual(New Date(y, 5, 31), p.Rows(1)("FechaHasta"))
        Assert.AreEqual(New Date(y, 6, 1), p.Rows(2)("FechaDesde"))
        Assert.AreEqual(New Date(y, 10, 31), p.Rows(2)("FechaHasta"))
        Assert.AreEqual(New Date(y, 11, 1), p.Rows(3)("FechaDesde"))
        Assert.AreEqual(New Date(y, 12, 31), p.Rows(3)("FechaHasta"))
        Assert.AreEqual("Cierre", p.Rows(5)("DescMesCierre"))

        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Tarea(Of Cierre.DataCrearPeriodosCierre)( _
            AddressOf Cierre.CrearPeriodosCierreEjercicio, New Cierre.DataCrearPeriodosCierre(ej, 13)))
        StringAssert.Contains("El tamaño de cada periodo, no puede ser mayor que el número de periodos.", Mensaje(ex))
    End Sub

    <Test()> Public Sub ElPeriodoDeUnaFechaEsElQueLaContieneYCeroFueraDeEllos()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        Dim s As New ServiceProvider()
        Dim periodo = Function(d As Date) Tarea(Of Cierre.DataGetPeriodoFecha, Integer)(AddressOf Cierre.GetPeriodoFecha, New Cierre.DataGetPeriodoFecha(ej, d))
        Assert.AreEqual(3, periodo(New Date(y, 3, 15)))
        Assert.AreEqual(12, periodo(New Date(y, 12, 31)))
        Assert.AreEqual(0, periodo(New Date(y + 1, 1, 1)))
        Dim esp As Cierre.DataGetPeriodosEspeciales = Tarea(Of String, Cierre.DataGetPeriodosEspeciales)(AddressOf Cierre.GetPeriodosEspeciales, ej)
        Assert.AreEqual(0, esp.PeriodoApertura)
        Assert.AreEqual(13, esp.PeriodoRegularizacion)
        Assert.AreEqual(14, esp.PeriodoCierre)
    End Sub

    <Test()> Public Sub LasFechasDeUnPeriodoCambianSiNoPisanLasDeOtro()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        Dim bo As New Cierre()
        Dim enero As DataRow = bo.ApplyBusinessRule("FechaHasta", New Date(y, 1, 30), Periodos(ej).Rows(1))
        Assert.AreEqual(New Date(y, 1, 30), enero("FechaHasta"))
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() bo.ApplyBusinessRule("FechaHasta", New Date(y, 2, 10), Periodos(ej).Rows(1)))
        StringAssert.Contains("Compruebe las Fechas", Mensaje(ex))
    End Sub

    <Test()> Public Sub LosPeriodosNoSeRegeneranEnUnEjercicioCerradoNiTrasUnCierre()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        CambiarEjercicio(ej, "EjercicioCerrado", True)
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Tarea(Of Cierre.DataCrearPeriodosCierre)( _
            AddressOf Cierre.CrearPeriodosCierreEjercicio, New Cierre.DataCrearPeriodosCierre(ej)))
        StringAssert.Contains("El Ejercicio está  cerrado.", Mensaje(ex))

        Dim ej2 As String = Ejercicio(New Date(y + 1, 1, 1), New Date(y + 1, 12, 31))
        Cuenta(ej2, "5700000001") : Cuenta(ej2, "4300000001")
        AsientoCuadrado(ej2, 1, New Date(y + 1, 1, 10), "5700000001", "4300000001", 100)
        Tarea(Of Cierre.DataCrearPeriodosCierre)(AddressOf Cierre.CrearPeriodosCierreEjercicio, New Cierre.DataCrearPeriodosCierre(ej2, 3))
        Assert.AreEqual(7, Periodos(ej2).Rows.Count, "entries with no closing month let the periods be made again: four of three months")
        Dim d As DataTable = Diario(ej2)
        d.Rows(0)("MesCierre") = 1
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable("DiarioContable", d)
        End Using
        ex = Assert.Catch(Of Exception)(Sub() Tarea(Of Cierre.DataCrearPeriodosCierre)( _
            AddressOf Cierre.CrearPeriodosCierreEjercicio, New Cierre.DataCrearPeriodosCierre(ej2)))
        StringAssert.Contains("Ya se han producido cierres en este año.", Mensaje(ex))
        Assert.AreEqual(7, Periodos(ej2).Rows.Count)
    End Sub

    <Test()> Public Sub ElContadorDeAsientosDaElValorGuardadoYGuardaElSiguiente()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        Dim s As New ServiceProvider()
        Assert.AreEqual(1, Tarea(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, ej))
        Assert.AreEqual(2, Tarea(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, ej))
        Assert.AreEqual(3, FilaEjercicio(ej)("NAsiento"))
        Assert.AreEqual(0, Tarea(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, NuevoCodigo("X")), "an unknown year")
    End Sub

    <Test()> Public Sub ElEjercicioPredeterminadoDeUnaFechaEsElMarcadoQueLaContiene()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31), predeterminado:=True)
        Dim s As New ServiceProvider()
        Assert.AreEqual(ej, Tarea(Of Date, String)(AddressOf EjercicioContable.Predeterminado, New Date(y, 6, 30)))
        Assert.AreEqual(ej, Tarea(Of Date, EjercicioContableInfo)(AddressOf EjercicioContable.PredeterminadoInfo, New Date(y, 12, 31)).IDEjercicio)
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Tarea(Of Date, String)(AddressOf EjercicioContable.Predeterminado, New Date(y + 1, 1, 1)))
        StringAssert.Contains("No hay un Ejercicio Predeterminado para la Fecha", Mensaje(ex))
        Assert.AreEqual(String.Empty, Tarea(Of Date, String)(AddressOf EjercicioContable.PredeterminadoSiExiste, New Date(y + 1, 1, 1)))
    End Sub

    <Test()> Public Sub MarcarUnEjercicioPredeterminadoQuitaLaMarcaALosQueSolapaConElMismoLibro()
        Dim y As Integer = AñoLibre()
        Dim a As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31), predeterminado:=True)
        Dim b As String = Ejercicio(New Date(y, 7, 1), New Date(y + 1, 6, 30), predeterminado:=False)
        CambiarEjercicio(b, "Predeterminado", True)
        Assert.IsFalse(CBool(FilaEjercicio(a)("Predeterminado")), "the overlapping year loses the mark")
        Assert.IsTrue(CBool(FilaEjercicio(b)("Predeterminado")))
        Assert.AreEqual(b, Tarea(Of Date, String)(AddressOf EjercicioContable.Predeterminado, New Date(y, 9, 1)))
    End Sub

    <Test()> Public Sub UnEjercicioNuevoPasaAlLibroALosEjerciciosAbiertosQueSolapa()
        Dim y As Integer = AñoLibre()
        Dim b As String = Ejercicio(New Date(y, 7, 1), New Date(y + 1, 6, 30), aiva:=False)
        Assert.IsFalse(CBool(FilaEjercicio(b)("AIva")))
        Dim a As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31), aiva:=False)
        Assert.IsTrue(CBool(FilaEjercicio(b)("AIva")), "an overlapping open year is set to book A")
    End Sub

    <Test()> Public Sub UnCodigoRepetidoOUnContadorMenorQueUnoSeRechazan()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(New EjercicioContable(), "IDEjercicio", ej, "DescEjercicio", "x", _
            "FechaDesde", New Date(y, 1, 1), "FechaHasta", New Date(y, 12, 31), "NAsiento", 1, "DigitosAuxiliar", 10))
        StringAssert.Contains("El código de Ejercicio Contable ya existe.", Mensaje(ex))
        ex = Assert.Catch(Of Exception)(Sub() Guardar(New EjercicioContable(), "IDEjercicio", NuevoCodigo("E"), "DescEjercicio", "x", _
            "FechaDesde", New Date(y, 1, 1), "FechaHasta", New Date(y, 12, 31), "NAsiento", 0, "DigitosAuxiliar", 10))
        StringAssert.Contains("El número de asiento debe ser mayor que cero.", Mensaje(ex))
    End Sub

    <Test()> Public Sub ActivarUnNivelDeMayorCreaLosMayoresQueFaltan()
        Dim y As Integer = AñoLibre()
        Dim ej As String = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31))
        Cuenta(ej, "4300000001", descripcion:="Cliente uno")
        Cuenta(ej, "4300000002", descripcion:="Cliente dos")
        Assert.AreEqual(2, Cuentas(ej).Rows.Count, "no ledger level switched on")
        CambiarEjercicio(ej, "DigitosMayor2", True)
        Dim c As DataTable = Cuentas(ej)
        Assert.AreEqual(3, c.Rows.Count)
        Assert.AreEqual("43", c.Rows(0)("IDCContable"))
        Assert.AreEqual("Cliente uno", c.Rows(0)("DescCContable"), "named after the first account under it")
    End Sub

End Class
