' Rules of the postings (PrcAddApuntes, as the new-entry screen runs it, and the lines the posting
' jobs build with ProcesoContabilizacion.CrearApunteEnDocumento): a balanced entry is saved with
' what the journal adds to its lines; an unbalanced one, one on an unknown account, out of its year,
' with a number in use or in a closed period is refused and nothing of it is saved.
<TestFixture()> Public Class AsientoTests

    Private y As Integer
    Private ej As String
    Private Const Caja As String = "5700000001"
    Private Const Cliente As String = "4300000001"

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
        SinAnalitica()
        y = AñoLibre()
        ej = Ejercicio(New Date(y, 1, 1), New Date(y, 12, 31), mayores:=0)
        Cuenta(ej, Caja) : Cuenta(ej, Cliente)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function NumeroAsiento() As Integer
        Return Tarea(Of String, Integer)(AddressOf EjercicioContable.IncNAsiento, ej)
    End Function

    <Test()> Public Sub UnAsientoCuadradoSeGuardaConSuPeriodoSusMayoresYSusFechas()
        Dim n As Integer = NumeroAsiento()
        Dim a As DataTable = NuevoAsiento()
        Linea(a, ej, n, New Date(y, 3, 15), Caja, 100, 0, "Cobro")
        Linea(a, ej, n, New Date(y, 3, 15), Cliente, 0, 100, "Cobro")
        Dim r As DataResultadoAddApuntes = Contabilizar(a)
        Assert.AreEqual(ResultadoADDApuntes.Ok, Estado(r, ej, n).Estado)
        Assert.AreEqual(2, r.NumApuntesGenerados)
        Dim d As DataTable = Diario(ej, n)
        Assert.AreEqual(2, d.Rows.Count)
        Dim filaCaja As DataRow = d.Select("IDCContable = '" & Caja & "'")(0)
        Assert.Greater(CInt(filaCaja("IDApunte")), 0, "a new line gets an autonumeric id")
        Assert.AreEqual(100, filaCaja("ImpApunteA"))
        Assert.AreEqual(3, filaCaja("Mes"), "the period of its date")
        Assert.AreEqual(New Date(y, 3, 15), filaCaja("FechaValor"), "the value date defaults to the entry date")
        Assert.AreEqual(Today, filaCaja("FechaIntroduccion"))
        Assert.AreEqual("5", filaCaja("Mayor1"))
        Assert.AreEqual("57", filaCaja("Mayor2"))
        Assert.AreEqual("570000", filaCaja("Mayor6"))
        Assert.AreEqual(-100, d.Select("IDCContable = '" & Cliente & "'")(0)("ImpApunteA"))
    End Sub

    <Test()> Public Sub UnAsientoDescuadradoNoSeGuarda()
        Dim n As Integer = NumeroAsiento()
        Dim a As DataTable = NuevoAsiento()
        Linea(a, ej, n, New Date(y, 3, 15), Caja, 100, 0)
        Linea(a, ej, n, New Date(y, 3, 15), Cliente, 0, 90)
        Dim r As DataResultadoAddApuntes = Contabilizar(a)
        Dim e As DataAsientoEstado = Estado(r, ej, n)
        Assert.AreEqual(ResultadoADDApuntes.Descuadrado, e.Estado)
        StringAssert.Contains("está descuadrado", Tarea(Of DataAsientoEstado, String)(AddressOf DataAsientoEstado.GetMensajeError, e))
        Assert.AreEqual(0, r.NumApuntesGenerados)
        Assert.AreEqual(0, Diario(ej, n).Rows.Count)
    End Sub

    <Test()> Public Sub UnDescuadreMenorQueLaUnidadDeLaMonedaNoCuenta()
        Dim s As New ServiceProvider()
        Dim descuadre = Function(diferencia As Double) As Boolean
                            Dim doc As New DocumentoAsientoContable(New AsientoCab(ej, New Date(y, 2, 1), enumDiarioTipoApunte.Manual), s)
                            Dim r1 As DataRow = doc.dtApuntes.NewRow() : r1("ImpApunteA") = 100 + diferencia : doc.dtApuntes.Rows.Add(r1)
                            Dim r2 As DataRow = doc.dtApuntes.NewRow() : r2("ImpApunteA") = -100 : doc.dtApuntes.Rows.Add(r2)
                            Return Tarea(Of DocumentoAsientoContable, Boolean)(AddressOf ProcesoAddApuntes.AsientoDescuadrado, doc)
                        End Function
        Assert.IsFalse(descuadre(0))
        Assert.IsFalse(descuadre(0.004), "below a cent, truncated")
        Assert.IsFalse(descuadre(-0.009), "below a cent either way")
        Assert.IsTrue(descuadre(0.01))
    End Sub

    <Test()> Public Sub UnaCuentaQueNoEstaEnElPlanRechazaElAsiento()
        Dim n As Integer = NumeroAsiento()
        Dim a As DataTable = NuevoAsiento()
        Linea(a, ej, n, New Date(y, 3, 15), Caja, 100, 0)
        Linea(a, ej, n, New Date(y, 3, 15), "4309999999", 0, 100)
        Dim e As DataAsientoEstado = Estado(Contabilizar(a), ej, n)
        Assert.AreEqual(ResultadoADDApuntes.Erroneo, e.Estado)
        StringAssert.Contains("'4309999999', no existe en el Ejercicio Contable", e.MensajeError)
        Assert.AreEqual(0, Diario(ej, n).Rows.Count)
    End Sub

    <Test()> Public Sub UnApunteManualFueraDelEjercicioSinDescripcionOSinImporteSeRechaza()
        Dim n As Integer = NumeroAsiento()
        Dim a As DataTable = NuevoAsiento()
        Linea(a, ej, n, New Date(y + 1, 1, 2), Caja, 100, 0)
        Linea(a, ej, n, New Date(y + 1, 1, 2), Cliente, 0, 100)
        Dim e As DataAsientoEstado = Estado(Contabilizar(a), ej, n)
        StringAssert.Contains("Alguna fecha está fuera de Ejercicio.", e.MensajeError)
        Assert.AreEqual(0, Diario(ej, n).Rows.Count)

        a = NuevoAsiento()
        Linea(a, ej, n, New Date(y, 1, 2), Caja, 100, 0, descripcion:=String.Empty)
        Linea(a, ej, n, New Date(y, 1, 2), Cliente, 0, 100)
        StringAssert.Contains("La Descripción del Apunte es un dato obligatorio.", Estado(Contabilizar(a), ej, n).MensajeError)

        a = NuevoAsiento()
        Linea(a, ej, n, New Date(y, 1, 2), Caja, 0, 0)
        Linea(a, ej, n, New Date(y, 1, 2), Cliente, 0, 0)
        StringAssert.Contains("No puede ser 0.", Estado(Contabilizar(a), ej, n).MensajeError)
        Assert.AreEqual(0, Diario(ej, n).Rows.Count)
    End Sub

    <Test()> Public Sub UnNumeroDeAsientoYaUsadoEnElEjercicioSeRechaza()
        Dim n As Integer = NumeroAsiento()
        AsientoCuadrado(ej, n, New Date(y, 4, 1), Caja, Cliente, 50)
        Dim r As DataResultadoAddApuntes = AsientoCuadrado(ej, n, New Date(y, 4, 2), Caja, Cliente, 70)
        StringAssert.Contains("El Nº Asiento ya existe en el Ejercicio.", Estado(r, ej, n).MensajeError)
        Assert.AreEqual(2, Diario(ej, n).Rows.Count, "only the first entry is in the journal")
    End Sub

    <Test()> Public Sub NoSeContabilizaEnUnPeriodoCerradoNiEnUnEjercicioCerrado()
        Dim y2 As Integer = AñoLibre()
        Dim ej2 As String = Ejercicio(New Date(y2, 1, 1), New Date(y2, 12, 31))
        Cuenta(ej2, Caja) : Cuenta(ej2, Cliente)
        CambiarEjercicio(ej2, "UltimoMesCerrado", 3)
        Dim r As DataResultadoAddApuntes = AsientoCuadrado(ej2, 1, New Date(y2, 3, 31), Caja, Cliente, 10)
        Dim e As DataAsientoEstado = Estado(r, ej2, 1)
        Assert.AreEqual(ResultadoADDApuntes.PeriodoCerrado, e.Estado)
        Assert.AreEqual(3, e.Mes)
        Assert.AreEqual(0, Diario(ej2, 1).Rows.Count)
        Assert.AreEqual(ResultadoADDApuntes.Ok, Estado(AsientoCuadrado(ej2, 2, New Date(y2, 4, 1), Caja, Cliente, 10), ej2, 2).Estado, "the period after the last closed one")

        CambiarEjercicio(ej2, "EjercicioCerrado", True)
        e = Estado(AsientoCuadrado(ej2, 3, New Date(y2, 6, 1), Caja, Cliente, 10), ej2, 3)
        Assert.AreEqual(ResultadoADDApuntes.Erroneo, e.Estado)
        StringAssert.Contains("está cerrado. No se permite introducir apuntes en períodos cerrados.", e.MensajeError)
        Assert.AreEqual(0, Diario(ej2, 3).Rows.Count)
    End Sub

    <Test()> Public Sub UnApunteDeUnDocumentoPasaAlOtroLadoSiSuImporteEsNegativoYSeOmiteSiEsCero()
        Dim s As New ServiceProvider()
        Dim doc As New DocumentoAsientoContable(New AsientoCab(ej, New Date(y, 5, 10), enumDiarioTipoApunte.Manual), s)
        doc.NAsiento = 1
        Dim apte As New Apunte()
        apte.IDEjercicio = ej : apte.IDCContable = Caja : apte.DH = "D" : apte.ImporteApunteA = -50 : apte.DescApunte = "  Devolución  "
        Tarea(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, apte))
        Assert.AreEqual(1, doc.dtApuntes.Rows.Count)
        Dim r As DataRow = doc.dtApuntes.Rows(0)
        Assert.AreEqual("H", r("DH"))
        Assert.AreEqual("H", apte.DH, "the side goes back to the line")
        Assert.AreEqual(-50, r("ImpApunteA"))
        Assert.AreEqual(50, r("ImpHaberA"))
        Assert.AreEqual(0, r("ImpDebeA"))
        Assert.AreEqual(-50, r("ImpApunteB"), "B from A at the rate of currency A")
        Assert.AreEqual("Devolución", r("DescApunte"))
        Assert.AreEqual(New Date(y, 5, 10), r("FechaValor"))

        Dim cero As New Apunte()
        cero.IDEjercicio = ej : cero.IDCContable = Cliente : cero.DH = "H" : cero.ImporteApunteA = 0 : cero.DescApunte = "Cero"
        Tarea(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, New ProcesoContabilizacion.DataCrearApunteEnDocumento(doc, cero))
        Assert.AreEqual(1, doc.dtApuntes.Rows.Count, "a zero line of an ordinary entry is dropped")

        Dim apertura As New DocumentoAsientoContable(New AsientoCab(ej, New Date(y, 1, 1), enumDiarioTipoApunte.ApteApertura), s)
        Tarea(Of ProcesoContabilizacion.DataCrearApunteEnDocumento)(AddressOf ProcesoContabilizacion.CrearApunteEnDocumento, New ProcesoContabilizacion.DataCrearApunteEnDocumento(apertura, cero))
        Assert.AreEqual(1, apertura.dtApuntes.Rows.Count, "an opening entry keeps it")
    End Sub

    <Test()> Public Sub ElSaldoDeUnaCuentaAUnaFechaDejaFueraLosApuntesPosteriores()
        Const Banco As String = "5720000001"
        Cuenta(ej, Banco)
        AsientoCuadrado(ej, NumeroAsiento(), New Date(y, 3, 15), Banco, Cliente, 100)
        AsientoCuadrado(ej, NumeroAsiento(), New Date(y, 6, 15), Banco, Cliente, 50)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCContable", Banco))
        Dim saldo As DataTable = Tarea(Of DiarioContable.DataCuentaSaldo, DataTable)(AddressOf DiarioContable.CuentaSaldo, New DiarioContable.DataCuentaSaldo(ej, f, New Date(y, 4, 30)))
        Assert.AreEqual(100, CDbl(saldo.Rows(0)("SaldoA")))
    End Sub

    <Test()> Public Sub ElCobroAutomaticoDeRemesasAlDescuentoNoPasaPorLaRamaDeLasNegociadas()
        ' Remittances posted bank against discounted bills (TASIREMESA 1): the dispatcher runs its
        ' discounted branch; the negotiated one is for bank against customers' bills (2).
        Parametro("TASIREMESA", CStr(CInt(enumTipoAsientoRemesa.Banco_a_Desc_Efectos)))
        Try
            Dim d As New DataPrcContabilizacionCobroAutomatico(New DataSimulacionContableInfoCobroAutomatico())
            Assert.IsTrue(Tarea(Of DataPrcContabilizacionCobroAutomatico, Boolean)(AddressOf PrcContabilizacionCobroAutomatico.RemesaNotTipoRemesaBancoAClienteYNoAnticipo, d))
            Assert.IsFalse(Tarea(Of DataPrcContabilizacionCobroAutomatico, Boolean)(AddressOf PrcContabilizacionCobroAutomatico.TipoRemesaBancoAEfectosClientesYNoAnticipo, d))
        Finally
            Parametro("TASIREMESA", "0")
        End Try
    End Sub

End Class
