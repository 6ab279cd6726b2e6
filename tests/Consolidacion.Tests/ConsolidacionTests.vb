' 201/182 Consolidacion: the screens opened from their menu items (Contabilidad > Consolidación),
' the creation of a consolidated year and the consolidation of two companies' journals.
<TestFixture()> Public Class ConsolidacionTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Valores(ByVal grid As Grid, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(columna).Value)).ToList()
    End Function

    ''' <summary>Opens a maintenance program, checks a seeded row shows and saves a new one through the form.</summary>
    Private Shared Sub AbrirYGuardar(ByVal [alias] As String, ByVal columna As String, ByVal sembrado As String, ByVal nuevo As Dictionary(Of String, Object))
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram([alias]), GridMnto)
        Try
            CollectionAssert.Contains(Valores(form.Grid, columna), sembrado)
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim row As DataRow = data.NewRow()
            data.Rows.Add(row)
            For Each kv In nuevo
                data.Rows(data.Rows.Count - 1)(kv.Key) = kv.Value
            Next
            form.UpdateData()
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoConsolidaEjercicioMuestraElAñoYGuardaUnoNuevo()
        AbrirYGuardar("CONSEJERCICIO", "Año", "2022", New Dictionary(Of String, Object) From {{"Año", 2030}, {"IDEjercicio", "CONS30"}, {"IDMoneda", "EUR"}, {"CambioAplicado", 1}})
        Dim b As New ConsolidaEjercicio
        Try
            Assert.AreEqual("CONS30", b.SelOnPrimaryKey(2030).Rows(0)("IDEjercicio"))
        Finally
            b.Delete(b.SelOnPrimaryKey(2030))
        End Try
    End Sub

    <Test()> Public Sub MntoConsolidaPGCMuestraLaCuentaYAlMarcarGrupoLaElimina()
        AbrirYGuardar("CONSPGC", "IDPGC", "430000001", New Dictionary(Of String, Object) From {{"IDPGC", "551000009"}, {"DescPGC", "Cuenta corriente con el grupo"}})
        Dim b As New ConsolidaPGC
        Try
            Assert.AreEqual("Cuenta corriente con el grupo", b.SelOnPrimaryKey("551000009").Rows(0)("DescPGC"))
            ' GR001: ticking "Cuenta Grupo" ticks "Eliminación"; unticking leaves it.
            Dim fila As New BusinessData
            fila("IDPGC") = "551000009" : fila("Grupo") = False : fila("Eliminacion") = False
            fila = b.ApplyBusinessRule("Grupo", True, fila, New BusinessData)
            Assert.IsTrue(CBool(fila("Eliminacion")))
            fila = b.ApplyBusinessRule("Grupo", False, fila, New BusinessData)
            Assert.IsTrue(CBool(fila("Eliminacion")))
            ' An account can't be added twice.
            Dim dt As DataTable = b.AddNewForm()
            dt.Rows(0)("IDPGC") = "551000009" : dt.Rows(0)("DescPGC") = "Otra"
            Dim ex As Exception = Assert.Catch(Sub() b.Validate(dt))
            StringAssert.Contains("ya existe", ex.Message)
        Finally
            b.Delete(b.SelOnPrimaryKey("551000009"))
        End Try
    End Sub

    <Test()> Public Sub MntoConsolidaPGCPaisGuardaUnaEquivalenciaYElPaisPasaACambiarDePlan()
        Dim b As New ConsolidaPGCPais
        Assert.IsFalse(ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf ConsolidaPGCPais.CambioPais, "FR"))
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram("CONSPGCPAIS"), GridMnto)
        Try
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            data.Rows.Add(data.NewRow())
            Dim row As DataRow = data.Rows(data.Rows.Count - 1)
            row("IDPGCPais") = 990001 : row("IDPais") = "FR" : row("IDCContablePais") = "411" : row("IDPGC") = "430000001"
            form.UpdateData()
        Finally
            ShellSession.CloseForms()
        End Try
        Try
            Assert.AreEqual("411", b.Filter(New StringFilterItem("IDPais", "FR")).Rows(0)("IDCContablePais"))
            Assert.IsTrue(ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf ConsolidaPGCPais.CambioPais, "FR"))
        Finally
            b.Delete(b.Filter(New StringFilterItem("IDPais", "FR")))
        End Try
    End Sub

    <Test()> Public Sub MntoConsolidaTipoApunteMuestraElTipoYGuardaUnoNuevo()
        AbrirYGuardar("CONSTIPOAPUNTE", "TipoAsiento", "NORMAL", New Dictionary(Of String, Object) From {{"TipoAsiento", "CIERRE"}, {"IDTipoApunte", 2}})
        Dim b As New ConsolidaTipoApunte
        Try
            Assert.AreEqual(2, CInt(b.SelOnPrimaryKey("CIERRE").Rows(0)("IDTipoApunte")))
        Finally
            b.Delete(b.SelOnPrimaryKey("CIERRE"))
        End Try
    End Sub

    ''' <summary>
    ''' The consolidation screen as a user runs it: the years chosen, "Importar datos de Diario para
    ''' transformar" fills its grid with the company's closed journal, "Traspasar a diario contable"
    ''' writes the consolidated journal and empties the grid. The messages it shows are answered.
    ''' </summary>
    <Test()> Public Sub CIDCManiobraTraspasaElDiarioDeLaEmpresaAlConsolidado()
        Dim respuesta As New Timer With {.Interval = 200}
        AddHandler respuesta.Tick, Sub()
                                       Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                                       If f IsNot Nothing Then f.DialogResult = DialogResult.OK
                                   End Sub
        Try
            Dim ci As CIMnto = DirectCast(ShellSession.OpenProgram("CONSDCMANIOBRA"), CIMnto)
            Control(ci, "cbxEjercicio").Text = "CONS22"
            Control(ci, "cbxEjercicioOrigen").Text = "CONA22"
            respuesta.Start()
            Accion(ci, "ImportarDatosDiario")
            Assert.AreEqual(4, ci.Grid.RowCount, "the company's four closed journal lines")
            CollectionAssert.Contains(Valores(ci.Grid, "IDPGC"), "700000000")
            Accion(ci, "GenerarDiario")
            Assert.AreEqual(0, ci.Grid.RowCount)
            Dim diario As DataTable = New Cyrinex.Expertis.Business.Financiero.DiarioContable().Filter(New StringFilterItem("IDEjercicio", "CONS22"))
            CollectionAssert.AreEquivalent(New String() {"700000000", "572000001"}, (From r As DataRow In diario.Rows Select CStr(r("IDCContable"))).ToArray())

            Dim prep As CIMnto = DirectCast(ShellSession.OpenProgram("CONSPREPARADATOS"), CIMnto)
            ' The last closed month of each year of the session's company.
            CollectionAssert.Contains(Valores(prep.Grid, "IDEjercicio"), "CONA22")
        Finally
            respuesta.Stop()
            respuesta.Dispose()
            ShellSession.CloseForms()
            Using Expertis.TestSupport.TestSession.EnterCall()
            AdminData.Execute("delete from tbDiarioContable where IDEjercicio = 'CONS22'", ExecuteCommand.ExecuteNonQuery, False)
            AdminData.Execute("delete from tbPlanContable where IDEjercicio = 'CONS22'", ExecuteCommand.ExecuteNonQuery, False)
            AdminData.Execute("delete from tbConsolidaDCManiobra", ExecuteCommand.ExecuteNonQuery, False)
            End Using
        End Try
    End Sub

    Private Shared Sub Accion(ByVal frm As Form, ByVal nombre As String)
        frm.GetType().GetMethod(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, Nothing)
        Application.DoEvents()
    End Sub

    <Test()> Public Sub FrmEjercicioNuevoCreaElEjercicioConsolidadoDesdeSuModelo()
        Dim frm As New Cyrinex.Expertis.Application.ERP.Consolidacion.frmEjercicioNuevo
        Try
            frm.Show()
            Control(frm, "cbxEjercicioConsolidadoModelo").Text = "CONS22"
            Control(frm, "txtIDEjercicioConsolidado").Text = "CONS23"
            CallByName(Control(frm, "cbxFechaDesde"), "Value", CallType.Let, #1/1/2023#)
            CallByName(Control(frm, "cbxFechaHasta"), "Value", CallType.Let, #12/31/2023#)
            Control(frm, "cbxIDMoneda").Text = "EUR"
            CallByName(Control(frm, "nbxCambioAplicado"), "Value", CallType.Let, 0.5)
            DirectCast(Control(frm, "cmbAceptar"), Object).PerformClick()

            Dim ej As DataTable = New Cyrinex.Expertis.Business.Financiero.EjercicioContable().SelOnPrimaryKey("CONS23")
            Assert.AreEqual(1, ej.Rows.Count)
            Assert.AreEqual("CONS22", ej.Rows(0)("IDEjercicioAnterior"))
            Assert.AreEqual(#1/1/2023#, CDate(ej.Rows(0)("FechaDesde")))
            Dim cons As DataTable = New ConsolidaEjercicio().SelOnPrimaryKey(2023)
            Assert.AreEqual("CONS23", cons.Rows(0)("IDEjercicio"))
            Assert.AreEqual(0.5, CDbl(cons.Rows(0)("CambioAplicado")))
            ' BuscarCambio gives the year's rate.
            Assert.AreEqual(0.5, ExpertisApp.ExecuteTask(Of String, DatosCambio)(AddressOf ConsolidaDCManiobra.BuscarCambio, "CONS23").cambio)
        Finally
            frm.Dispose()
            Using Expertis.TestSupport.TestSession.EnterCall()
            AdminData.Execute("delete from tbConsolidaEjercicio where Año = 2023", ExecuteCommand.ExecuteNonQuery, False)
            AdminData.Execute("delete from tbPlanContable where IDEjercicio = 'CONS23'", ExecuteCommand.ExecuteNonQuery, False)
            AdminData.Execute("delete from tbMaestroCierre where IDEjercicio = 'CONS23'", ExecuteCommand.ExecuteNonQuery, False)
            AdminData.Execute("delete from tbMaestroEjercicio where IDEjercicio = 'CONS23'", ExecuteCommand.ExecuteNonQuery, False)
            End Using
        End Try
    End Sub

    Private Shared Function Control(ByVal frm As Form, ByVal nombre As String) As Object
        Return frm.GetType().GetProperty(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(frm)
    End Function

    ''' <summary>
    ''' The two companies' closed journals go, one after the other, through the staging table into
    ''' the consolidated year (as CIDCManiobra's "Importar datos de Diario" and "Traspasar a diario
    ''' contable" do, adding to it as CONS_ADD leaves it); the intercompany accounts are eliminated.
    ''' </summary>
    <Test()> Public Sub LaConsolidacionDeDosEmpresasEliminaLasCuentasDelGrupo()
        Try
            For Each origen As String In New String() {"CONA22", "CONB22"}
                Dim datos As New DatosEjercicio
                datos.IDEjercioOrigen = origen
                datos.IDEjercioDestino = "CONS22"
                ExpertisApp.ExecuteTask(Of DatosEjercicio)(AddressOf ConsolidaDCManiobra.ImportarDatosDiario, datos)
                Dim staging As DataTable = New ConsolidaDCManiobra().Filter(New StringFilterItem("IDEjercicio", origen))
                Assert.Greater(staging.Rows.Count, 0)
                Assert.IsFalse(ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf ConsolidaDCManiobra.BuscarCuentasSinAsignar, origen))
                ExpertisApp.ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.GenerarPlanDestino, "CONS22")
                Dim traspaso As New DatosEjercicio
                traspaso.IDEjercioDestino = "CONS22"
                ExpertisApp.ExecuteTask(Of DatosEjercicio)(AddressOf ConsolidaDCManiobra.GenerarDiarioDestino, traspaso)
                ExpertisApp.ExecuteTask(Of String)(AddressOf ConsolidaDCManiobra.BorrarManiobra, origen)
            Next

            Dim diario As DataTable = New Cyrinex.Expertis.Business.Financiero.DiarioContable().Filter(New StringFilterItem("IDEjercicio", "CONS22"))
            Dim saldo = Function(cuenta As String) (From r As DataRow In diario.Rows Where CStr(r("IDCContable")) = cuenta Select CDbl(r("ImpDebeA")) - CDbl(r("ImpHaberA"))).Sum()
            Dim cuentas As List(Of String) = (From r As DataRow In diario.Rows Select CStr(r("IDCContable"))).Distinct.ToList
            CollectionAssert.DoesNotContain(cuentas, "430000001", "the intercompany receivable is eliminated")
            CollectionAssert.DoesNotContain(cuentas, "400000001", "the intercompany payable is eliminated")
            Assert.AreEqual(-1000, saldo("700000000"))
            Assert.AreEqual(1000, saldo("600000000"))
            Assert.AreEqual(400, saldo("572000001"))
            ' The group accounts the journal uses are in the consolidated year's chart.
            Assert.AreEqual(1, New Cyrinex.Expertis.Business.Financiero.PlanContable().SelOnPrimaryKey("CONS22", "700000000").Rows.Count)
            ' The staging table is left empty.
            Assert.AreEqual(0, New ConsolidaDCManiobra().Filter(New Filter).Rows.Count)

            ' A new rate for the year (MntoConsolidaEjercicio's "Aplicar Cambio Moneda"): the closed
            ' months asked for are converted again, from the rate applied so far to the new one.
            Dim cambio As New ConsolidaDCManiobra.DataAplicarCambioDiario(2022, "CONS22", 2, 1, 1, #12/31/2022#)
            ExpertisApp.ExecuteTask(Of ConsolidaDCManiobra.DataAplicarCambioDiario)(AddressOf ConsolidaDCManiobra.AplicarCambioDiario, cambio)
            diario = New Cyrinex.Expertis.Business.Financiero.DiarioContable().Filter(New StringFilterItem("IDEjercicio", "CONS22"))
            Assert.AreEqual(-2000, saldo("700000000"))
            Assert.AreEqual(2, CDbl(New ConsolidaEjercicio().SelOnPrimaryKey(2022).Rows(0)("CambioAplicado")))
        Finally
            Using Expertis.TestSupport.TestSession.EnterCall()
            AdminData.Execute("delete from tbDiarioContable where IDEjercicio = 'CONS22'", ExecuteCommand.ExecuteNonQuery, False)
            AdminData.Execute("delete from tbPlanContable where IDEjercicio = 'CONS22'", ExecuteCommand.ExecuteNonQuery, False)
            AdminData.Execute("delete from tbConsolidaDCManiobra", ExecuteCommand.ExecuteNonQuery, False)
            AdminData.Execute("update tbConsolidaEjercicio set CambioAplicado = 1 where Año = 2022", ExecuteCommand.ExecuteNonQuery, False)
            End Using
        End Try
    End Sub

    ''' <summary>The amounts go to the consolidation currency at the year's rate, rounded to its decimals.</summary>
    <Test()> Public Sub LosImportesSeConviertenAlCambioDelEjercicio()
        Dim dt As DataTable = New ConsolidaDCManiobra().Filter(New NoRowsFilterItem)
        Dim row As DataRow = dt.NewRow()
        row("ImpDebePais") = 250 : row("ImpHaberPais") = 33.335
        Dim d As New ConsolidaDCManiobra.DataAplicarCambioImportes
        d.Row = row
        d.Cambio = New DatosCambio With {.cambio = 0.85, .NDecimalesPrec = 2}
        ExpertisApp.ExecuteTask(Of ConsolidaDCManiobra.DataAplicarCambioImportes)(AddressOf ConsolidaDCManiobra.AplicarCambioImportes, d)
        Assert.AreEqual(212.5, CDbl(row("ImpDebeA")))
        Assert.AreEqual(28.33, CDbl(row("ImpHaberA")), 0.000001)
    End Sub

    ''' <summary>A country's accounts map onto the group's chart by their longest prefix rule, padded to the year's digits.</summary>
    <Test()> Public Sub LasCuentasDelPaisSeTraducenPorSuPrefijoMasLargo()
        Dim b As New ConsolidaPGCPais
        Dim reglas As DataTable = b.AddNewForm()
        reglas.Rows(0)("IDPais") = "ES" : reglas.Rows(0)("IDCContablePais") = "43" : reglas.Rows(0)("IDPGC") = "4300"
        b.Update(reglas)
        reglas = b.AddNewForm()
        reglas.Rows(0)("IDPais") = "ES" : reglas.Rows(0)("IDCContablePais") = "4309" : reglas.Rows(0)("IDPGC") = "43100"
        b.Update(reglas)
        Try
            Dim dt As DataTable = New ConsolidaDCManiobra().Filter(New NoRowsFilterItem)
            For Each cuenta As String In New String() {"430000001", "430900002"}
                Dim r As DataRow = dt.NewRow() : r("IDCContable") = cuenta : dt.Rows.Add(r)
            Next
            Dim datos As New DatosReemplaza
            datos.dtEquivalencias = dt
            datos.IDEjercicio = "CONS22"
            ' Through the local path, as ImportarDatosDiario calls it (the table comes back filled).
            ConsolidaDCManiobra.BuscarCuentaMayor(datos, New Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
            Assert.AreEqual("430000001", dt.Rows(0)("IDPGC"), "43 -> 4300: '43' replaced by '4300'")
            Assert.AreEqual("431000002", dt.Rows(1)("IDPGC"), "the longer prefix 4309 wins")
        Finally
            b.Delete(b.Filter(New StringFilterItem("IDPais", "ES")))
        End Try
    End Sub

    ''' <summary>Only the account's leading prefix is translated, not the same digits further on.</summary>
    <Test()> Public Sub ElPrefijoQueSeRepiteEnLaCuentaSoloSeTraduceAlPrincipio()
        Dim b As New ConsolidaPGCPais
        Dim reglas As DataTable = b.AddNewForm()
        reglas.Rows(0)("IDPais") = "ES" : reglas.Rows(0)("IDCContablePais") = "43" : reglas.Rows(0)("IDPGC") = "57"
        b.Update(reglas)
        Try
            Dim dt As DataTable = New ConsolidaDCManiobra().Filter(New NoRowsFilterItem)
            Dim r As DataRow = dt.NewRow() : r("IDCContable") = "430000043" : dt.Rows.Add(r)
            Dim datos As New DatosReemplaza
            datos.dtEquivalencias = dt
            datos.IDEjercicio = "CONS22"
            ConsolidaDCManiobra.BuscarCuentaMayor(datos, New Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
            Assert.AreEqual("570000043", dt.Rows(0)("IDPGC"))
        Finally
            b.Delete(b.Filter(New StringFilterItem("IDPais", "ES")))
        End Try
    End Sub

End Class
