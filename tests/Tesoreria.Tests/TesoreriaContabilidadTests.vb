' 190 TesoreriaContabilidad: the portfolio compared with the ledger, opened from its menu items
' (Tesorería > Cartera y Contabilidad): for a customer (CONSALDOC) the pending collections of its
' account, for a supplier (CONSALDOP) the pending payments of its account, against the balances of
' those accounts in the year; and the rule that sums the portfolio by account
' (DiarioContable.SaldoCartera).
<TestFixture()> Public Class TesoreriaContabilidadTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    Private Shared Function Consultar(ByVal [alias] As String, ByVal campo As String, ByVal tercero As String) As DataRowView
        ' The screen runs its query as it opens, before its year is filled in: it asks for the year.
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram([alias]), CIMnto), DialogResult.OK)
        Assert.AreEqual(New String() {"Para poder filtrar debe introducir un Ejercicio Contable."}, textos.ToArray())
        Ayudas.Control(Of AdvSearch)(form, "FwIEjercicio").Text = Today.Year & ";"
        Ayudas.Control(Of AdvSearch)(form, campo).Text = tercero
        Ayudas.Valor(form, "CmbResul0", CInt(enumBoolean.All))
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim vista As DataView = DirectCast(form.Grid.DataSource, DataView)
        Assert.AreEqual(1, vista.Count)
        Return vista(0)
    End Function

    <Test()> Public Sub TesContaComparaLaCarteraDeUnCliente()
        Dim fila As DataRowView = Consultar("CONSALDOC", "FwICliente", "TES347")
        ' 300 overdue, 400 remitted and 250 pending at the customer's account; nothing in its ledger this year.
        Assert.AreEqual("430000001", fila("CCClienteProveedor"))
        Assert.AreEqual(950.0, CDbl(fila("SaldoCartera")), 0.001)
        Assert.AreEqual(950.0, CDbl(fila("DiferenciaCarteraConta")), 0.001)
    End Sub

    <Test()> Public Sub TesContaComparaLaCarteraDeUnProveedor()
        Dim fila As DataRowView = Consultar("CONSALDOP", "FwIProveedor", "TESPRV")
        Assert.AreEqual("400000001", fila("CCClienteProveedor"))
        Assert.AreEqual(350.0, CDbl(fila("SaldoCartera")), 0.001)
    End Sub

    <Test()> Public Sub TesContaSinEjercicioNoListaNada()
        ' Opened before a year is given, it asks for the year and runs no query.
        Dim form As CIMnto = Nothing
        Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CONSALDOC"), CIMnto), DialogResult.OK)
        Assert.AreEqual(0, form.Grid.RowCount)
    End Sub

    <Test()> Public Sub TesContaMuestraElSaldoContableComoDebeMenosHaber()
        ' This year's ledger of the supplier's account: 100 on its debit, 450 on its credit; the
        ' balance is debit minus credit (-350), shown with the supplier's sign, and meets the portfolio.
        Dim fila As DataRowView = Consultar("CONSALDOP", "FwIProveedor", "TESPRV")
        Assert.AreEqual(350.0, CDbl(fila("SaldoContable")), 0.001)
        Assert.AreEqual(350.0, CDbl(fila("TotalContabilidad")), 0.001)
        Assert.AreEqual(0.0, CDbl(fila("DiferenciaCarteraConta")), 0.001)
    End Sub

    <Test()> Public Sub TesContaFechaComparaLaCarteraAUnaFecha()
        ' It also queries as it opens, before a date is given: it asks for the date.
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CONSALDOFC"), CIMnto), DialogResult.OK)
        Assert.AreEqual(New String() {"Para poder filtrar debe introducir una fecha."}, textos.ToArray())
        Ayudas.Valor(form, "cbxFecha", Today.AddDays(10))
        Ayudas.Control(Of AdvSearch)(form, "advIDCliente").Text = "TES347"
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim vista As DataView = DirectCast(form.Grid.DataSource, DataView)
        Assert.AreEqual(1, vista.Count)
        ' Invoiced this year and not collected: 950 in the portfolio, none in the ledger.
        Assert.AreEqual(950.0, CDbl(vista(0)("SaldoCartera")), 0.001)
        Assert.AreEqual(-950.0, CDbl(vista(0)("Diferencia")), 0.001)
    End Sub

    <Test()> Public Sub TesContaFechaDesgloseListaLosCobrosPendientesAUnaFecha()
        ' It also queries as it opens, before a date is given: it asks for the date.
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CONSALDOFDC"), CIMnto), DialogResult.OK)
        Assert.AreEqual(New String() {"Para poder filtrar debe introducir una fecha."}, textos.ToArray())
        Ayudas.Control(Of AdvSearch)(form, "advIDCliente").Text = "TES347"
        Ayudas.Valor(form, "cbxFecha", Today.AddDays(10))
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
        Assert.AreEqual(New String() {"1450101", "600001", "600002"}, (From r As DataRow In dt.Rows Select CStr(r("IDCobro"))).OrderBy(Function(x) x).ToArray())
        Assert.AreEqual(950.0, CDbl(dt.Compute("SUM(ImpVencimientoA)", Nothing)), 0.001)
        ' Before they were invoiced, nothing was pending.
        Ayudas.Valor(form, "cbxFecha", New Date(Today.Year - 1, 12, 31))
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(0, DirectCast(form.Grid.DataSource, DataTable).Rows.Count)
    End Sub

    <Test()> Public Sub SaldoCarteraSumaLoPendientePorCuenta()
        Dim f As New Filter
        f.Add(New StringFilterItem("IDCliente", "TES347"))
        Dim datos As New DiarioContable.DataSaldoCartera(enumOrigenDetalle.Diario, enumBoolean.NoInicializado, f)
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of DiarioContable.DataSaldoCartera, DataTable)(AddressOf DiarioContable.SaldoCartera, datos)
        Assert.AreEqual(950.0, CDbl(dt.Select("CContable = '430000001'")(0)("ImpVencimientoA")), 0.001)
        ' Only the special documents: none of them is.
        datos = New DiarioContable.DataSaldoCartera(enumOrigenDetalle.Diario, enumBoolean.Si, f)
        Assert.AreEqual(0, ExpertisApp.ExecuteTask(Of DiarioContable.DataSaldoCartera, DataTable)(AddressOf DiarioContable.SaldoCartera, datos).Rows.Count)
        ' The suppliers' side reads the payments.
        Dim fp As New Filter
        fp.Add(New StringFilterItem("IDProveedor", "TESPRV"))
        datos = New DiarioContable.DataSaldoCartera(enumOrigenDetalle.Libro, enumBoolean.NoInicializado, fp)
        Assert.AreEqual(350.0, CDbl(ExpertisApp.ExecuteTask(Of DiarioContable.DataSaldoCartera, DataTable)(AddressOf DiarioContable.SaldoCartera, datos).Rows(0)("ImpVencimientoA")), 0.001)
    End Sub

    <Test()> Public Sub SaldoLeasingComparaLasCuotasPendientesConLaDeuda()
        ' Like the other comparisons it queries as it opens, before its year is filled in. At
        ' today's date the three instalments (1200) are pending, and the debt accounts hold this
        ' year's entries (their sums of ImpApunteA).
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CISALDOLEASING"), CIMnto), DialogResult.OK)
        Assert.AreEqual(New String() {"Para poder filtrar debe introducir un Ejercicio Contable."}, textos.ToArray())
        ' The year typed as a user does (the box finds it).
        Ayudas.Control(Of AdvSearch)(form, "AdvEjercicio").Text = CStr(Today.Year)
        Ayudas.Valor(form, "ClbFecha", Today)
        ' The difference bounds given (the rows between them are kept).
        Ayudas.Valor(form, "NtbDiferenciaMayor", 0)
        Ayudas.Valor(form, "NtbDiferenciaMenor", 5000)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim vista As DataView = DirectCast(form.Grid.DataSource, DataView)
        Assert.AreEqual(1, vista.Count)
        Assert.AreEqual("INM01", vista(0)("IDInmovilizado"))
        Assert.AreEqual(1200.0, CDbl(vista(0)("SaldoCartera")), 0.001)
        Assert.AreEqual(-800.0, CDbl(vista(0)("DeudaCorto")), 0.001)
        Assert.AreEqual(-400.0, CDbl(vista(0)("DeudaLargo")), 0.001)
        Assert.AreEqual(1200.0 - -1200.0, CDbl(vista(0)("Diferencia")), 0.001)
    End Sub

End Class
