' 149 SituacionBancos: the bank extracts and the provisional journal, opened from their menu items
' (Tesorería > Situación de Bancos). The extract of the bank account 572000001 in TESACT with its
' running balance and the year's totals, and the previous year's figures, which count only the
' reconciled lines; the provisional journal's lines read and changed through the screens.
<TestFixture()> Public Class SituacionBancosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    Private Shared Function Numero(ByVal form As Form, ByVal nombre As String) As Double
        Return CDbl(Ayudas.Control(Of NumericTextBox)(form, nombre).Value)
    End Function

    <Test()> Public Sub CIExtractosMuestraElExtractoYSusSaldos()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIEXTRACTOS"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "fwiIdEjercicio").Text = "TESACT"
        Ayudas.Control(Of AdvSearch)(form, "fwiIdCuenta").Text = "572000001"
        Ayudas.SinMensajes(Sub() form.Execute())

        Assert.AreEqual(New String() {"1490003", "1490004", "1490005"}, Ayudas.Columna(form.Grid, "IDApunte").ToArray())
        ' The running balance, in value-date order.
        Assert.AreEqual(New String() {"500", "300", "350"}, Ayudas.Columna(form.Grid, "SaldoA").ToArray())
        Assert.AreEqual(550.0, Numero(form, "fwiDebeActual"))
        Assert.AreEqual(200.0, Numero(form, "fwiHaberActual"))
        Assert.AreEqual(350.0, Numero(form, "fwiSaldoActual"))
        ' The previous year (TESANT) counts its reconciled line only: the 1000 collected, not the 300 paid.
        Assert.AreEqual(1000.0, Numero(form, "fwiDebeAnterior"))
        Assert.AreEqual(0.0, Numero(form, "fwiHaberAnterior"))
        Assert.AreEqual(1000.0, Numero(form, "fwiSaldoAnterior"))
        Assert.AreEqual(1350.0, Numero(form, "fwiSumaSaldos"))
    End Sub

    <Test()> Public Sub CIExtractosFiltraPorImporteEnValorAbsoluto()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIEXTRACTOS"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "fwiIdEjercicio").Text = "TESACT"
        Ayudas.Control(Of AdvSearch)(form, "fwiIdCuenta").Text = "572000001"
        Ayudas.Valor(form, "fwiImporteDesde", 200)
        Ayudas.Valor(form, "fwiImporteHasta", 200)
        Ayudas.SinMensajes(Sub() form.Execute())
        ' The payment of 200 (an amount of -200) matches; its balance is the one of the whole extract.
        Assert.AreEqual(New String() {"1490004"}, Ayudas.Columna(form.Grid, "IDApunte").ToArray())
        Assert.AreEqual(New String() {"300"}, Ayudas.Columna(form.Grid, "SaldoA").ToArray())
    End Sub

    ' Only an upper bound: the lines up to 200 either way, not the collection of 500.
    <Test()> Public Sub CIExtractosFiltraSoloPorImporteHasta()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIEXTRACTOS"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "fwiIdEjercicio").Text = "TESACT"
        Ayudas.Control(Of AdvSearch)(form, "fwiIdCuenta").Text = "572000001"
        Ayudas.Valor(form, "fwiImporteHasta", 200)
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"1490004", "1490005"}, Ayudas.Columna(form.Grid, "IDApunte").ToArray())
    End Sub

    Private Shared Function Saldo(ByVal data As DiarioContable.DataRecuperarSaldoCuentaEnEjercicio) As DataTable
        Return ExpertisApp.ExecuteTask(Of DiarioContable.DataRecuperarSaldoCuentaEnEjercicio, DataTable)(AddressOf DiarioContable.RecuperarSaldoCuentaEnEjercicio, data)
    End Function

    <Test()> Public Sub RecuperarSaldoCuentaEnEjercicioSeparaConciliadosYNoConciliados()
        Dim todos As DataTable = Saldo(New DiarioContable.DataRecuperarSaldoCuentaEnEjercicio("TESACT", "572000001"))
        Assert.AreEqual(350.0, CDbl(todos.Rows(0)("SaldoA")))
        Dim noConciliados As DataTable = Saldo(New DiarioContable.DataRecuperarSaldoCuentaEnEjercicio("TESACT", "572000001", Date.MinValue, Date.MinValue, enumBoolean.No, enumTipoConciliacionBancaria.Todos))
        Assert.AreEqual(-150.0, CDbl(noConciliados.Rows(0)("SaldoA")))
        ' Only the automatic kind: the line reconciled by hand in TESANT does not count.
        Dim automaticos As DataTable = Saldo(New DiarioContable.DataRecuperarSaldoCuentaEnEjercicio("TESANT", "572000001", Date.MinValue, Date.MinValue, enumBoolean.Si, enumTipoConciliacionBancaria.Automatico))
        Assert.AreEqual(0.0, CDbl(Nz(automaticos.Rows(0)("SaldoA"), 0)))
        ' A date range keeps the lines dated in it.
        Dim marzo As DataTable = Saldo(New DiarioContable.DataRecuperarSaldoCuentaEnEjercicio("TESACT", "572000001", #3/1/2021#, #3/31/2021#))
        Assert.AreEqual(200.0, CDbl(marzo.Rows(0)("HaberA")))
        Assert.AreEqual(0.0, CDbl(marzo.Rows(0)("DebeA")))
    End Sub

    <Test()> Public Sub CIDiarioContProvisionalMuestraYGuardaUnApunte()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIDIARIOCONTPROV"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "fwiIDCContableDesde").Text = "572000001"
        Ayudas.Control(Of AdvSearch)(form, "fwiIDCContableHasta").Text = "572000001"
        Ayudas.Valor(form, "fwiFechaDesde", #1/1/2021#)
        Ayudas.Valor(form, "fwiFechaHasta", #12/31/2021#)
        Ayudas.SinMensajes(Sub() form.Execute())
        ' The grid shows the line (its layout has no identifier column: its description is shown).
        CollectionAssert.Contains(Ayudas.Columna(form.Grid, "DescApunte"), "Previsión TES")
        Assert.AreEqual(1, DirectCast(form.Grid.DataSource, DataTable).Select("IDApunte = 1490101").Length)
        Dim dp As New DiarioContableProvisional
        Dim original As String = CStr(dp.SelOnPrimaryKey(1490101).Rows(0)("DescApunte"))
        Try
            DirectCast(form.Grid.DataSource, DataTable).Select("IDApunte = 1490101")(0)("DescApunte") = "Previsión cambiada"
            Ayudas.SinMensajes(Sub() form.UpdateData())
        Assert.AreEqual("Previsión cambiada", dp.SelOnPrimaryKey(1490101).Rows(0)("DescApunte"))
        Finally
            Dim dt As DataTable = dp.SelOnPrimaryKey(1490101)
            dt.Rows(0)("DescApunte") = original
            dp.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub MntoDiarioContableProvisionalAñadeUnApunte()
        Dim form As GridMnto = DirectCast(Ayudas.Abrir("MNTODIARIOPROV"), GridMnto)
        Dim dp As New DiarioContableProvisional
        Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
        Dim dr As DataRow = dt.NewRow()
        dr("IDEjercicio") = "TESACT"
        dr("IDCContable") = "430000001"
        dr("FechaApunte") = #6/1/2021#
        dr("DescApunte") = "Apunte TES nuevo"
        dr("DH") = "D"
        dr("ImpDebeA") = 10
        dt.Rows.Add(dr)
        Ayudas.SinMensajes(Sub() form.UpdateData())
        Dim f As New Filter
        f.Add(New StringFilterItem("DescApunte", "Apunte TES nuevo"))
        Dim guardado As DataTable = dp.Filter(f)
        Try
        Assert.AreEqual(1, guardado.Rows.Count)
        Assert.AreEqual("430000001", guardado.Rows(0)("IDCContable"))
        Assert.Greater(CInt(guardado.Rows(0)("IDApunte")), 0)
        Finally
            dp.Delete(guardado)
        End Try
    End Sub

End Class
