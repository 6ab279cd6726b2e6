' 023 Diario: the accumulated balances of an account print what the query shows, with the year's and
' the account's names and the currencies' decimals. The chart of accounts MEJERCONT opens on
' its year prints the accounts of the range and levels its pre-print dialog gives. The budgets
' by account print their budget through their print dialog, and beside it the journal's
' balances when comparative.
<TestFixture()> Public Class Informes023Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    <Test()> Public Sub AcumuladosDeUnaCuentaImprimenLaConsultaConElEjercicioYLaCuenta()
        Dim form As CIMnto = Nothing
        Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CUENTAACU"), CIMnto), DialogResult.OK)
        Ayudas.Control(Of AdvSearch)(form, "AdvIDEjercicio").Value = "DIA24"
        Ayudas.Control(Of AdvSearch)(form, "AdvCuenta").Text = "572000001"
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.IsEmpty(Ayudas.Imprimir(form, "CICUACUM"))
        Dim filas As Integer = DirectCast(form.Grid.DataSource, DataTable).Rows.Count
        Assert.Greater(filas, 0)
        Assert.AreEqual(filas, Ayudas.Informe().Rows.Count)
        Dim doc As Object = Ayudas.Documento()
        StringAssert.Contains("DIA24", doc.DataDefinition.FormulaFields("IDEjercicio").Text)
        StringAssert.Contains("572000001", doc.DataDefinition.FormulaFields("IDCContable").Text)
    End Sub

    <Test()> Public Sub PlanContableImprimeLasCuentasDelRangoDelDialogo()
        Dim ejercicios As SimpleMnto = DirectCast(Ayudas.Abrir("MEJERCONT"), SimpleMnto)
        Ayudas.SinMensajes(Sub() ejercicios.NavigateToPrimaryKey(New Object() {"DIA24"}))
        Assert.IsEmpty(Ayudas.Accion(ejercicios, "Plan Contable", Function(t As String) DialogResult.OK))
        Dim plan As Form = Application.OpenForms.Cast(Of Form)().Last(Function(f) f.GetType().Name = "MntoPlanCont")
        Dim print As Janus.Windows.UI.CommandBars.UICommand = DirectCast(plan.GetType().GetProperty("Print", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(plan, Nothing), Janus.Windows.UI.CommandBars.UICommand)
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand = print.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().First(Function(c) TypeOf c.Tag Is ReportInfo AndAlso DirectCast(c.Tag, ReportInfo).Alias = "LPLAN")
        ' The dialog: the auxiliary accounts from 430000001 to 600000001.
        Assert.IsEmpty(Ayudas.Responder(Sub() cmd.PerformClick(), Function(t) DialogResult.OK,
                                        Sub(f)
                                            Ayudas.Control(Of AdvSearch)(f, "advCuentaDesde").Text = "430000001"
                                            Ayudas.Control(Of AdvSearch)(f, "advCuentaHasta").Text = "600000001"
                                            Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "chkAuxiliar").Checked = True
                                            Ayudas.Control(Of System.Windows.Forms.Button)(f, "cmbAceptar").PerformClick()
                                        End Sub))
        CollectionAssert.AreEqual(New String() {"430000001", "572000001", "600000001"},
                                  Ayudas.Informe().Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDCContable"))).OrderBy(Function(c) c).ToArray())
        Dim doc As Object = Ayudas.Documento()
        StringAssert.Contains("DIA24", doc.DataDefinition.FormulaFields("Ejercicio").Text)
        StringAssert.Contains("430000001", doc.DataDefinition.FormulaFields("CuentaDesde").Text)
        StringAssert.Contains("600000001", doc.DataDefinition.FormulaFields("CuentaHasta").Text)
    End Sub

    ' MPRC's "Imprimir" on DIA24 opens frmInforme with the year; Aceptar with its options as they open
    ' (not comparative, no period, not grouped: PRNCA; Mayor 1, the only level a year without budget
    ' digits offers) prints the purchases' group by month (both centres' 100 and 50 of month 1, 200 of
    ' month 2), the year's 12 periods and the currency's decimals.
    <Test()> Public Sub PresupuestosPorCuentaImprimenElPresupuestoAnual()
        Dim form As Form = Ayudas.Abrir("MPRC")
        Ayudas.Control(Of AdvSearch)(form, "FwiEjercicio").Text = "DIA24"
        Assert.IsEmpty(Ayudas.Responder(Sub() Ayudas.Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "_Imprimir1").PerformClick(),
                                        Function(t) DialogResult.OK,
                                        Sub(f) Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmdAceptar").PerformClick()))
        Dim filas As DataRow() = Ayudas.Informe().Rows.Cast(Of DataRow)().ToArray()
        Assert.AreEqual(1, filas.Length)
        Assert.AreEqual("6", filas(0)("IDCContable"))
        Assert.AreEqual(150, CDbl(filas(0)("Importe1")), 0.001)
        Assert.AreEqual(200, CDbl(filas(0)("Importe2")), 0.001)
        Dim doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = Ayudas.Documento()
        Assert.AreEqual("'12'", Ayudas.Formula(doc, "NumPeriodos"))
        Assert.AreEqual("'Periodo 12'", Ayudas.Formula(doc, "Periodo12"))
        Assert.AreEqual("'2'", Ayudas.Formula(doc, "NDecimalesA"))
    End Sub

    ' The same print with "Comparativo" ticked (PRCA), a purchase of 250 posted in February: the
    ' purchases' group by month, each budget beside the journal's balance, 150 budgeted and nothing
    ' spent in January, 200 budgeted and 250 spent in February (50 over).
    <Test()> Public Sub PresupuestosPorCuentaImprimenElComparativoConLosSaldosDelDiario()
        Dim bo As New DiarioContable
        Dim asiento As DataTable = bo.AddNew()
        For Each lado As String In {"D", "H"}
            Dim r As DataRow = asiento.NewRow()
            r("IDApunte") = -(asiento.Rows.Count + 1)
            r("IDEjercicio") = "DIA24" : r("NAsiento") = 778 : r("FechaApunte") = #2/10/2024# : r("Mes") = 2
            r("IDTipoApunte") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte.Manual)
            r("IDCContable") = If(lado = "D", "600000001", "572000001")
            r("DescApunte") = "Compra al contado" : r("DH") = lado
            r("ImpDebeA") = If(lado = "D", 250, 0) : r("ImpHaberA") = If(lado = "H", 250, 0)
            r("ImpDebeB") = r("ImpDebeA") : r("ImpHaberB") = r("ImpHaberA")
            r("ImpApunteA") = If(lado = "D", 250, -250) : r("ImpApunteB") = r("ImpApunteA")
            asiento.Rows.Add(r)
        Next
        bo.Update(asiento)
        Try
            Dim form As Form = Ayudas.Abrir("MPRC")
            Ayudas.Control(Of AdvSearch)(form, "FwiEjercicio").Text = "DIA24"
            Assert.IsEmpty(Ayudas.Responder(Sub() Ayudas.Campo(Of Janus.Windows.UI.CommandBars.UICommand)(form, "_Imprimir1").PerformClick(),
                                            Function(t) DialogResult.OK,
                                            Sub(f)
                                                Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "chkComparativo").Checked = True
                                                Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmdAceptar").PerformClick()
                                            End Sub))
            Dim filas As DataRow() = Ayudas.Informe().Rows.Cast(Of DataRow)().ToArray()
            Assert.AreEqual(1, filas.Length)
            Assert.AreEqual("6", filas(0)("IDCContable"))
            Assert.AreEqual(150, CDbl(filas(0)("Presup1")), 0.001)
            Assert.AreEqual(0, CDbl(filas(0)("Saldo1")), 0.001)
            Assert.AreEqual(200, CDbl(filas(0)("Presup2")), 0.001)
            Assert.AreEqual(250, CDbl(filas(0)("Saldo2")), 0.001)
            Assert.AreEqual(50, CDbl(filas(0)("Diferencia2")), 0.001)
        Finally
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEjercicio", "DIA24"))
            f.Add(New NumberFilterItem("NAsiento", 778))
            bo.Delete(bo.Filter(f))
        End Try
    End Sub

    ' The trial balance with opening amounts (LBALSYSAP) by cost centre: the centre's row of the bank
    ' carries its 100 as a net amount with no opening debit or credit, so the report prints it once,
    ' as the debit, with a debit balance of 100 and no opening amount.
    <Test()> Public Sub SumasYSaldosConAperturaDanElImporteDelCentroUnaSolaVez()
        Dim balance As New DataTable
        For Each c As String In {"Cuenta", "DescCuenta", "IDCentroCoste"}
            balance.Columns.Add(c, GetType(String))
        Next
        For Each c As String In {"ImporteA", "DebeA", "HaberA", "DebeB", "HaberB"}
            balance.Columns.Add(c, GetType(Double))
        Next
        balance.Rows.Add("572000001", "Banco", "ADMMADGEN", 100, 0, 0, 0, 0)
        Dim ht As New Hashtable
        ht("Balance") = balance
        ht("Moneda") = "A"
        ht("PorCentroCosteChecked") = True
        Dim informe As DataTable = Nothing
        Call New Cyrinex.Expertis.Application.ERP.DiarioContable.clsReports().CargarDatos_BalSumasSaldosApertura(informe, ht)
        Assert.AreEqual(1, informe.Rows.Count)
        Assert.AreEqual(100, CDbl(informe.Rows(0)("Debe")), 0.001)
        Assert.AreEqual(0, CDbl(Nz(informe.Rows(0)("DebeApertura"), 0)), 0.001)
        Assert.AreEqual(100, CDbl(informe.Rows(0)("Deudor")), 0.001)
    End Sub

    ' The NIIF trial balance (tax year against NIIF year): the bank has 100 on the tax side and 150 in
    ' NIIF, so its row shows NIIF 150 and 50 of asset difference; the sales have no tax amount and
    ' -40 in NIIF, so they get a row of their own with 40 of liability difference, and the bank's row
    ' keeps its own NIIF amount.
    <Test()> Public Sub SumasYSaldosNIIFDanACadaCuentaSuImporteYSuDiferencia()
        Dim tributario As DataTable = Nothing, niif As DataTable = Nothing
        For Each t As DataTable In {New DataTable, New DataTable}
            t.Columns.Add("Cuenta", GetType(String))
            t.Columns.Add("DescCuenta", GetType(String))
            For Each c As String In {"DebeA", "HaberA", "DebeB", "HaberB"}
                t.Columns.Add(c, GetType(Double))
            Next
            If tributario Is Nothing Then tributario = t Else niif = t
        Next
        tributario.Rows.Add("572000001", "Banco", 100, 0, 100, 0)
        tributario.Rows.Add("700000001", "Ventas", 0, 0, 0, 0)
        niif.Rows.Add("572000001", "Banco", 150, 0, 150, 0)
        niif.Rows.Add("700000001", "Ventas", 0, 40, 0, 40)
        Dim ht As New Hashtable
        ht("Balance") = niif
        ht("BalanceTributario") = tributario
        ht("Moneda") = "A"
        Dim informe As DataTable = Nothing
        Call New Cyrinex.Expertis.Application.ERP.DiarioContable.clsReports().CargarDatos_BalSumasSaldosNIIF(informe, ht)
        Dim banco As DataRow = informe.Select("Cuenta = '572000001'").Single()
        Assert.AreEqual(150, CDbl(banco("CantidadNIIF")), 0.001)
        Assert.AreEqual(50, CDbl(banco("CantidadAID")), 0.001)
        Dim ventas As DataRow = informe.Select("Cuenta = '700000001'").Single()
        Assert.AreEqual(-40, CDbl(ventas("CantidadNIIF")), 0.001)
        Assert.AreEqual(40, CDbl(ventas("CantidadPID")), 0.001)
        Assert.AreEqual(0, CDbl(Nz(ventas("CantidadAID"), 0)), 0.001)
    End Sub

End Class
