' 037 Inmovilizado: each screen program opened from its menu item (Contabilidad > Inmovilizado) in
' one Shell session: the masters (fixed assets, depreciation types and groups, states, revaluation
' coefficients), the asset register, its queries, the depreciation run's proposal, undoing a posted
' depreciation and the mass change of plans.
<TestFixture()> Public Class InmovilizadoTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    Private Shared Function FilaEnRejilla(ByVal grid As Grid, ByVal ParamArray valores() As Object) As DataRow
        Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
        Dim fila As DataRow = data.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            fila(CStr(valores(i))) = valores(i + 1)
        Next
        data.Rows.Add(fila)
        Return fila
    End Function

    Private Shared Sub Nuevo(ByVal form As SimpleMnto)
        form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
        Application.DoEvents()
    End Sub

    ''' <summary>Saves the record as the user does, with Ok (its checks run first).</summary>
    Private Shared Sub Aceptar(ByVal form As SimpleMnto)
        form.GetType().GetMethod("UpdateChanges", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
        Application.DoEvents()
    End Sub

    ''' <summary>A query opened from its menu (its opening runs its query) and run again.</summary>
    Private Shared Function Consulta(ByVal [alias] As String) As CIMnto
        Dim form As CIMnto = DirectCast(Ayudas.Abrir([alias]), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        Return form
    End Function

    <Test()> Public Sub MntoElemAmortizablesMuestraElElementoConSusCuotasYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MELAMORT"), SimpleMnto)
        Dim ea As New ElementoAmortizable
        Try
            form.NavigateToPrimaryKey(New Object() {"INM-EL1"})
            Application.DoEvents()
            Assert.AreEqual("Prensa hidráulica", form.CurrentRow("DescElemento"))
            ' The first instalments of its three plans (LIN10 on 12000).
            Assert.AreEqual(1200.0, CDbl(Ayudas.Control(Of NumericTextBox)(form, "NtbDotacionAmContable").Value))
            Assert.AreEqual(10.0, CDbl(Ayudas.Control(Of NumericTextBox)(form, "NtbPorcAmFiscal").Value))
            CollectionAssert.Contains(Ayudas.Columna(Ayudas.Control(Of Grid)(form, "GridUbicacion"), "IdCentroGestion"), "CG01")

            Nuevo(form)
            form.CurrentRow("IDElemento") = "INM-TST"
            form.CurrentRow("DescElemento") = "Torno de prueba"
            form.CurrentRow("IDInmovilizado") = "INM01"
            form.CurrentRow("IDGrupoAmortizacion") = "EQI"
            form.CurrentRow("IDCodigoAmortizacionContable") = "DEG4"
            form.CurrentRow("FechaCompra") = New Date(2025, 1, 1)
            form.CurrentRow("FechaInicioContabilizacion") = New Date(2025, 1, 1)
            form.CurrentRow("ValorTotalElementoA") = 4000
            form.CurrentRow("ValorResidualA") = 400
            Ayudas.SinMensajes(Sub() Aceptar(form))

            Dim saved As DataRow = ea.SelOnPrimaryKey("INM-TST").Rows(0)
            ' Until a revaluation its revalued value is its purchase value; what is left to
            ' depreciate is that less the residual value; it keeps its plan's first instalment.
            Assert.AreEqual(4000.0, CDbl(saved("ValorTotalRevalElementoA")))
            Assert.AreEqual(3600.0, CDbl(saved("ValorNetoContableElementoA")))
            Assert.AreEqual(1440.0, CDbl(saved("DotacionContableElementoA")))
            Assert.AreEqual(4, CInt(saved("VidaContableElemento")))
        Finally
            Dim dt As DataTable = ea.SelOnPrimaryKey("INM-TST")
            If dt.Rows.Count > 0 Then ea.Delete(dt)
        End Try
    End Sub

    <Test()> Public Sub UnElementoSinPlanContableNoSeGuarda()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MELAMORT"), SimpleMnto)
        Nuevo(form)
        form.CurrentRow("IDElemento") = "INM-SIN"
        form.CurrentRow("IDInmovilizado") = "INM01"
        form.CurrentRow("IDGrupoAmortizacion") = "EQI"
        Dim textos As List(Of String) = Ayudas.Responder(Sub() Aceptar(form), DialogResult.OK)
        CollectionAssert.Contains(textos, "El Tipo de Amortización contable es obligatorio.")
        Assert.AreEqual(0, New ElementoAmortizable().SelOnPrimaryKey("INM-SIN").Rows.Count)
    End Sub

    <Test()> Public Sub MntoInmovilizadoMuestraSusElementosYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MINMOV"), SimpleMnto)
        Dim inm As New Cyrinex.Expertis.Business.Negocio.Inmovilizado
        Try
            form.NavigateToPrimaryKey(New Object() {"INM01"})
            Application.DoEvents()
            Assert.AreEqual("Nave de producción", form.CurrentRow("DescInmovilizado"))
            CollectionAssert.IsSupersetOf(Ayudas.Columna(Ayudas.Control(Of Grid)(form, "GridElementos"), "IDElemento"), {"INM-EL1", "INM-EL2"})

            Nuevo(form)
            form.CurrentRow("IDInmovilizado") = "INM-TST"
            form.CurrentRow("DescInmovilizado") = "Oficinas"
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Oficinas", inm.SelOnPrimaryKey("INM-TST").Rows(0)("DescInmovilizado"))
        Finally
            inm.Delete(inm.SelOnPrimaryKey("INM-TST"))
        End Try
    End Sub

    <Test()> Public Sub CambiarCondicionesDeUnInmovilizadoSeNiegaSiAlgunElementoYaSeContabilizo()
        ' INM01 holds INM-EL2, posted: nothing changes.
        Dim datos As New Cyrinex.Expertis.Business.Negocio.Inmovilizado.DatosCambioCondiciones
        datos.IDInmovilizado = "INM01" : datos.IDEstado = "PAR" : datos.Fecha = New Date(2025, 1, 1)
        Assert.IsFalse(ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.Inmovilizado.DatosCambioCondiciones, Boolean)(AddressOf Cyrinex.Expertis.Business.Negocio.Inmovilizado.CambiarCondiciones, datos))
        Assert.AreEqual("ACT", New ElementoAmortizable().SelOnPrimaryKey("INM-EL1").Rows(0)("IDEstado"))
    End Sub

    <Test()> Public Sub MntoTipoAmortizacionMuestraSusPorcentajesYGuardaUnTipoNuevo()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MTIPOAMORT"), SimpleMnto)
        Dim t As New TipoAmortizacionCabecera
        Try
            form.NavigateToPrimaryKey(New Object() {"DEG4"})
            Application.DoEvents()
            Dim grid As Grid = Ayudas.Control(Of Grid)(form, "GridPorcentajes")
            CollectionAssert.AreEquivalent({"40", "30", "20", "10"}, Ayudas.Columna(grid, "PorcentajeAmortizar"))

            Nuevo(form)
            form.CurrentRow("IDTipoAmortizacion") = "TST2"
            form.CurrentRow("DescTipoAmortizacion") = "Dos años"
            form.CurrentRow("VidaUtil") = 2
            grid = Ayudas.Control(Of Grid)(form, "GridPorcentajes")
            FilaEnRejilla(grid, "IDLineaTipoAmortizacion", 379001, "IDTipoAmortizacion", "TST2", "NAño", 1, "PorcentajeAmortizar", 50)
            FilaEnRejilla(grid, "IDLineaTipoAmortizacion", 379002, "IDTipoAmortizacion", "TST2", "NAño", 2, "PorcentajeAmortizar", 50)
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Dos años", t.SelOnPrimaryKey("TST2").Rows(0)("DescTipoAmortizacion"))
            Assert.AreEqual(2, New TipoAmortizacionLinea().Filter(New StringFilterItem("IDTipoAmortizacion", "TST2")).Rows.Count)
        Finally
            Dim l As New TipoAmortizacionLinea
            l.Delete(l.Filter(New StringFilterItem("IDTipoAmortizacion", "TST2")))
            t.Delete(t.SelOnPrimaryKey("TST2"))
        End Try
    End Sub

    <Test()> Public Sub MntoGrupoAmortizacionMuestraLosGruposYGuardaUnoNuevo()
        Dim form As GridMnto = DirectCast(Ayudas.Abrir("MGRUPOAMORT"), GridMnto)
        Dim g As New GrupoAmortizacion
        Try
            CollectionAssert.Contains(Ayudas.Columna(form.Grid, "IDGrupoAmortiz"), "MAQ")
            FilaEnRejilla(form.Grid, "IDGrupoAmortiz", "TST", "DescGrupoAmortiz", "Mobiliario", "IDTipoAmortiz", "LIN10")
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Mobiliario", g.SelOnPrimaryKey("TST").Rows(0)("DescGrupoAmortiz"))
        Finally
            g.Delete(g.SelOnPrimaryKey("TST"))
        End Try
    End Sub

    <Test()> Public Sub MntoEstadosMuestraLosEstadosYGuardaUnoNuevoSujetoAAmortizacion()
        Dim form As GridMnto = DirectCast(Ayudas.Abrir("MESTADOAMORT"), GridMnto)
        Dim e As New EstadoAmortizacion
        Try
            CollectionAssert.Contains(Ayudas.Columna(form.Grid, "IDEstado"), "ACT")
            ' New states are subject to the three depreciations unless said otherwise.
            Assert.AreEqual(True, form.Grid.Columns("SujetoAmortizacionFiscal").DefaultValue)
            FilaEnRejilla(form.Grid, "IDEstado", "TST", "DescEstado", "En reparación", "SujetoAmortizacionContable", True, "SujetoAmortizacionTecnica", False, _
                          "SujetoAmortizacionFiscal", True, "Amortizable", True)
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("En reparación", e.SelOnPrimaryKey("TST").Rows(0)("DescEstado"))
        Finally
            e.Delete(e.SelOnPrimaryKey("TST"))
        End Try
    End Sub

    <Test()> Public Sub MntoElementoPlusvaliaMuestraLosCoeficientesYGuardaUnAñoNuevo()
        Dim form As GridMnto = DirectCast(Ayudas.Abrir("MPLUSVALIA"), GridMnto)
        Dim p As New ElementoPlusvalia
        Try
            CollectionAssert.Contains(Ayudas.Columna(form.Grid, "Año"), "2024")
            FilaEnRejilla(form.Grid, "Año", 2099, "Coeficiente", 1.05, "Descripcion", "Coeficiente de prueba")
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(1.05, CDbl(p.SelOnPrimaryKey(2099).Rows(0)("Coeficiente")))
        Finally
            p.Delete(p.SelOnPrimaryKey(2099))
        End Try
    End Sub

    <Test()> Public Sub CIAmortizSimuProponeLaAmortizacionSegunCadaElemento()
        Dim form As CIMnto = Consulta("CIAMORTSIMU")
        Dim ids As List(Of String) = Ayudas.Columna(form.Grid, "IDElemento")
        CollectionAssert.Contains(ids, "INM-EL1")
        ' Written-off elements are not depreciated.
        CollectionAssert.DoesNotContain(ids, "INM-EL3")

        Ayudas.Valor(form, "ClbFechaPropuesta", New Date(2024, 3, 15))
        Dim textos As List(Of String) = Ayudas.Accion(form, "Propuesta de Amortización Según Elemento", Function(t As String) DialogResult.OK)
        Assert.IsEmpty(textos)
        ' INM-EL1 goes by months: January to March, 100 each (LIN10 on 12000), the grant INM-SUB1
        ' 25 each (on 3000); INM-EL2, posted after that date, gets nothing. The total adds them up.
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDElemento", "INM-EL1")
        Assert.AreEqual(300.0, CDbl(form.Grid.GetRow(i).Cells("CantidadMarca1").Value))
        Assert.AreEqual(75.0, CDbl(form.Grid.GetRow(Ayudas.Fila(form.Grid, "IDElemento", "INM-SUB1")).Cells("CantidadMarca1").Value))
        Assert.AreEqual(0.0, CDbl(form.Grid.GetRow(Ayudas.Fila(form.Grid, "IDElemento", "INM-EL2")).Cells("CantidadMarca1").Value))
        Assert.AreEqual(375.0, CDbl(Ayudas.Control(Of NumericTextBox)(form, "NtbTotalPdteA").Value))
    End Sub

    <Test()> Public Sub CIAmortizacionListaLasAmortizacionesContabilizadas()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIAMORTIZACION"), CIMnto)
        ' Active elements (Si: not written off), all the months of this year.
        Ayudas.Valor(form, "CmbAlta", 1)
        Ayudas.Valor(form, "CmbMesDesde", 1)
        Ayudas.Valor(form, "CmbMesHasta", 12)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim ids As List(Of String) = Ayudas.Columna(form.Grid, "IDElemento")
        Assert.AreEqual(2, ids.Where(Function(x) x = "INM-EL2").Count())
    End Sub

    <Test()> Public Sub CIDesAmortizacionDeshaceLaUltimaAmortizacionYBorraSuAsiento()
        Dim form As CIMnto = Consulta("CIDESAMORT")
        Dim ea As New ElementoAmortizable
        Dim registro As New AmortizacionRegistro
        Dim ejercicio As String = Today.Year.ToString()
        Try
            Dim i As Integer = Enumerable.Range(0, form.Grid.RowCount).First(Function(x) CStr(form.Grid.GetRow(x).Cells("IDElemento").Value) = "INM-EL2" AndAlso CInt(form.Grid.GetRow(x).Cells("NAsiento").Value) = 901)
            form.CheckRecord(i)
            Application.DoEvents()
            Dim textos As List(Of String) = Ayudas.Accion(form, "Deshacer Amortizaciones", Function(t As String) DialogResult.Yes)
            StringAssert.Contains("901", textos(0))
            Dim el As DataRow = ea.SelOnPrimaryKey("INM-EL2").Rows(0)
            Assert.AreEqual(160.0, CDbl(el("ValorAmortizadoElementoA")))
            Assert.AreEqual(4640.0, CDbl(el("ValorNetoContableElementoA")))
            Assert.AreEqual(900, CInt(el("NAsiento")))
            Assert.AreEqual(1, registro.Filter(New StringFilterItem("IDElemento", "INM-EL2")).Rows.Count)
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEjercicio", ejercicio))
            f.Add(New NumberFilterItem("NAsiento", 901))
            Assert.AreEqual(0, New DiarioContable().Filter(f).Rows.Count)
        Finally
            ' Back as seeded: the second run, its entry and the element's values.
            Dim r As DataTable = registro.SelOnPrimaryKey(370102)
            If r.Rows.Count = 0 Then
                r = registro.AddNew()
                r.Rows.Add(r.NewRow())
                r.Rows(0)("IDAmortizacionRegistro") = 370102 : r.Rows(0)("IDElemento") = "INM-EL2" : r.Rows(0)("IDGrupoAmortizacion") = "EQI"
                r.Rows(0)("FechaContabilizacion") = New Date(Today.Year, 2, 1).AddMonths(1).AddDays(-1)
                r.Rows(0)("MesContabilizacion") = 2 : r.Rows(0)("AñoContabilizacion") = Today.Year
                r.Rows(0)("ValorAmortizadoA") = 160 : r.Rows(0)("ValorAmortizadoB") = 160 : r.Rows(0)("IDEjercicio") = ejercicio : r.Rows(0)("NAsiento") = 901
                registro.Update(r)
            End If
            Dim el As DataTable = ea.SelOnPrimaryKey("INM-EL2")
            el.Rows(0)("ValorAmortizadoElementoA") = 320 : el.Rows(0)("ValorNetoContableElementoA") = 4480
            el.Rows(0)("ValorAmortizadoElementoB") = 320 : el.Rows(0)("ValorNetoContableElementoB") = 4480
            el.Rows(0)("FechaUltimaContabilizacion") = r.Rows(0)("FechaContabilizacion") : el.Rows(0)("NAsiento") = 901
            el.Rows(0)("MesUltimoContabilizado") = 2
            ea.Update(el)
        End Try
    End Sub

    <Test()> Public Sub CICambioCondMasivoCambiaElPlanDeLosElementosMarcadosYGuardaSuHistoria()
        Dim form As CIMnto = Consulta("CICAMBIOCOND")
        Dim ea As New ElementoAmortizable
        Dim reval As New ElementoRevalorizacion
        Try
            Ayudas.Marcar(form, "IDElemento", "INM-EL1")
            Ayudas.Valor(form, "CmbAmortContable", "DEG4")
            Dim textos As List(Of String) = Ayudas.Accion(form, "Cambiar Condiciones", Function(t As String) DialogResult.Yes)
            StringAssert.Contains("1 elementos", textos.Last())
            Dim el As DataRow = ea.SelOnPrimaryKey("INM-EL1").Rows(0)
            Assert.AreEqual("DEG4", el("IDCodigoAmortizacionContable"))
            ' Its first instalment follows its new plan: 40% of 12000.
            Assert.AreEqual(4800.0, CDbl(el("DotacionContableElementoA")))
            Dim historia As DataTable = reval.Filter(New StringFilterItem("IdElemento", "INM-EL1"))
            Assert.AreEqual(1, historia.Rows.Count)
            Assert.AreEqual("LIN10", historia.Rows(0)("IDTipoAmortizacionFecha"))
        Finally
            reval.Delete(reval.Filter(New StringFilterItem("IdElemento", "INM-EL1")))
            Dim dt As DataTable = ea.SelOnPrimaryKey("INM-EL1")
            dt.Rows(0)("IDCodigoAmortizacionContable") = "LIN10" : dt.Rows(0)("DotacionContableElementoA") = 1200
            dt.Rows(0)("VidaContableElemento") = 10 : dt.Rows(0)("PorcentajeAnualContable") = 10 : dt.Rows(0)("PorMeses") = True
            ea.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub CIElementoAmortizableListaElRegistroDeElementos()
        Dim form As CIMnto = Consulta("CIELEMAMORT")
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDElemento", "INM-EL1")
        Assert.AreEqual("En uso", form.Grid.GetRow(i).Cells("DescEstado").Value)
    End Sub

    <Test()> Public Sub CIElementoUbicacionListaDondeEstanLosElementos()
        Dim form As CIMnto = Consulta("CIELEMUBIC")
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDElemento", "INM-EL1")
        Assert.AreEqual("CG01", form.Grid.GetRow(i).Cells("IdCentroGestion").Value)
    End Sub

    <Test()> Public Sub CIElemAmortSeccionListaElRepartoAnaliticoDeLosElementos()
        Dim form As CIMnto = Consulta("CIELEMSECC")
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDElemento", "INM-EL1")
        Assert.AreEqual(100.0, CDbl(form.Grid.GetRow(i).Cells("Porcentaje").Value))
    End Sub

    <Test()> Public Sub CIElemSubvencionListaLasSubvencionesDeLosElementos()
        Dim form As CIMnto = Consulta("CIELEMSUBV")
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDElemento", "INM-EL1")
        Assert.AreEqual("INM-SUB1", form.Grid.GetRow(i).Cells("IDSubvencion").Value)
    End Sub

    <Test()> Public Sub CIPlusvaliasListaLosElementosConPlusvaliaPendiente()
        Dim form As CIMnto = Consulta("CIPLUSVALIAS")
        ' INM-EL6 (5000, 1000 depreciated, bought in 2024): 2024's coefficient of 1.02 gives it 100, 20 depreciated.
        Dim fila As Janus.Windows.GridEX.GridEXRow = form.Grid.GetRow(Ayudas.Fila(form.Grid, "IDElemento", "INM-EL6"))
        Assert.AreEqual(100.0, CDbl(fila.Cells("ValorTotalPlusvaliaTeoricoA").Value))
        Assert.AreEqual(20.0, CDbl(fila.Cells("ValorAmortizadoPlusvaliaTeoricoA").Value))
        ' Not the one written off (INM-EL3), nor the one bought in a year with no coefficient (INM-EL4).
        CollectionAssert.IsEmpty(Ayudas.Columna(form.Grid, "IDElemento").Intersect({"INM-EL3", "INM-EL4"}))
    End Sub

    <Test()> Public Sub CiValoracionInmovilizadoValoraLosElementosAUnMes()
        Dim form As CIMnto = Nothing
        ' Its opening runs its query, which asks for the month and year first.
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CIVALINMOV"), CIMnto), DialogResult.OK)
        CollectionAssert.AreEqual({"Es necesario filtrar por año y mes de contabilización."}, textos)
        Ayudas.Valor(form, "cmbMesContabilizacion", 12)
        Ayudas.Valor(form, "ntbAñoContabilizacion", Today.Year)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDElemento", "INM-EL2")
        ' Its two runs of the year add up.
        Assert.AreEqual(320.0, CDbl(form.Grid.GetRow(i).Cells("ValorAmortizadoElementoA").Value))
    End Sub

    <Test()> Public Sub CIAnalisisInmovilizadoComparaLoAmortizadoConSusRegistros()
        Dim form As Form = Ayudas.Abrir("CIANALINMOV")
        Assert.IsNotNull(form)
        Dim dt As DataTable = New DataEngine().Filter("vInmVal3ValorAmortizadoElemento", New StringFilterItem("IDElemento", "INM-EL2"))
        ' INM-EL2's depreciated value matches its two runs.
        Assert.AreEqual(0, CInt(dt.Rows(0)("Diferencia")))
    End Sub

    <Test()> Public Sub InversionFacturaCompraAbreConElContadorDeLosElementos()
        Dim form As CIMnto = Consulta("INVFACCOMPRA")
        Assert.AreEqual("INMEL", Ayudas.Control(Of AdvSearch)(form, "AdvIDContador").Text)
    End Sub

    ''' <summary>
    ''' The simulation (CISIMUCONT) that a write-off action of MELAMORT opens on INM-EL4 or INM-EL5 (lathes
    ''' of 6000 and 4800 from invoice FC-INM-2, on the machinery account 213000001), its dialogs worked by
    ''' <paramref name="dialogo"/>; and the one line of its entry on an account.
    ''' </summary>
    Private Shared Function SimularBaja(ByVal form As SimpleMnto, ByVal accion As String, ByVal dialogo As System.Action(Of Form)) As Form
        Assert.IsEmpty(Ayudas.Accion(form, accion, Function(t As String) DialogResult.OK, dialogo))
        Return ShellSession.Shell.MdiChildren.Last(Function(c) c.GetType().Name = "CISimulacionCont")
    End Function

    Private Shared Sub Apunte(ByVal asiento As DataTable, ByVal cuenta As String, ByVal dh As String, ByVal importe As Double)
        Dim lineas As DataRow() = asiento.Select("IDCContable = '" & cuenta & "'")
        Assert.AreEqual(1, lineas.Length, cuenta)
        Assert.AreEqual(dh, CStr(lineas(0)("DH")), cuenta)
        Assert.AreEqual(importe, CDbl(lineas(0)(If(dh = "D", "ImpDebeA", "ImpHaberA"))), 0.001, cuenta)
    End Sub

    Private Shared Function Asientos(ByVal elemento As String, ByVal tipo As enumDiarioTipoApunte) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("NDocumento", elemento))
        f.Add(New NumberFilterItem("IDTipoApunte", CInt(tipo)))
        Return New DiarioContable().Filter(f)
    End Function

    ''' <summary>
    ''' "Dar de Baja" on INM-EL4 (6000, 1200 depreciated): the fund debited with what it depreciated, the
    ''' loss with what was left, the machine's account of its invoice line credited with its value;
    ''' Aceptar writes the entry and the element is written off.
    ''' </summary>
    <Test()> Public Sub DarDeBajaUnElementoAsientaElFondoLaPerdidaYSuValor()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MELAMORT"), SimpleMnto)
        Dim ea As New ElementoAmortizable
        Try
            form.NavigateToPrimaryKey(New Object() {"INM-EL4"})
            Application.DoEvents()
            Dim simulacion As Form = SimularBaja(form, "Dar de Baja", _
                Sub(f As Form)
                    If f.Name = "frmNuevaFecha" Then Ayudas.Control(Of AdvSearch)(f, "AdvIdEjercicio").Value = Today.Year.ToString()
                    Ayudas.Control(Of System.Windows.Forms.Button)(f, "BtnAceptar").PerformClick()
                End Sub)
            Dim asiento As DataTable = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
            Assert.AreEqual(3, asiento.Rows.Count)
            Apunte(asiento, "281300001", "D", 1200)
            Apunte(asiento, "671000001", "D", 4800)
            Apunte(asiento, "213000001", "H", 6000)

            Assert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK))
            Assert.AreEqual(3, Asientos("INM-EL4", enumDiarioTipoApunte.Bajas).Rows.Count)
            Dim el As DataRow = ea.SelOnPrimaryKey("INM-EL4").Rows(0)
            Assert.IsTrue(CBool(el("Baja")))
            Assert.AreEqual(Today, CDate(el("FechaBaja")))
        Finally
            Dim diario As New DiarioContable
            diario.Delete(Asientos("INM-EL4", enumDiarioTipoApunte.Bajas))
            Dim dt As DataTable = ea.SelOnPrimaryKey("INM-EL4")
            dt.Rows(0)("Baja") = False : dt.Rows(0)("FechaBaja") = DBNull.Value : dt.Rows(0)("IdEjercicioBaja") = DBNull.Value
            ea.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' "Dar Baja parcial" of half INM-EL5 (4800, 1000 depreciated to January; 2400 written off, so 500 of
    ''' its depreciation): the fund debited with 500, the loss with the other 1900, the machine's account
    ''' credited with 2400; Aceptar writes the entry and leaves the element with what remains.
    ''' </summary>
    <Test()> Public Sub DarDeBajaParteDeUnElementoAsientaSuParteYLaDescuenta()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MELAMORT"), SimpleMnto)
        Dim ea As New ElementoAmortizable
        Try
            form.NavigateToPrimaryKey(New Object() {"INM-EL5"})
            Application.DoEvents()
            Dim simulacion As Form = SimularBaja(form, "Dar Baja parcial", _
                Sub(f As Form)
                    Ayudas.Control(Of NumericTextBox)(f, "NtbVCRbaja").Value = 2400
                    f.GetType().GetMethod("ValidarCantidadBaja", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
                    Ayudas.Control(Of AdvSearch)(f, "AdvEjercicio").Value = Today.Year.ToString()
                    Ayudas.Control(Of System.Windows.Forms.Button)(f, "BtnAceptar").PerformClick()
                End Sub)
            Dim asiento As DataTable = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
            Assert.AreEqual(3, asiento.Rows.Count)
            Apunte(asiento, "281300001", "D", 500)
            Apunte(asiento, "671000001", "D", 1900)
            Apunte(asiento, "213000001", "H", 2400)

            Assert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK))
            Assert.AreEqual(3, Asientos("INM-EL5", enumDiarioTipoApunte.BajaParcialActivoFinanciero).Rows.Count)
            Dim el As DataRow = ea.SelOnPrimaryKey("INM-EL5").Rows(0)
            Assert.AreEqual(2400.0, CDbl(el("ValorTotalRevalElementoA")))
            Assert.AreEqual(500.0, CDbl(el("ValorAmortizadoElementoA")))
        Finally
            Dim diario As New DiarioContable
            diario.Delete(Asientos("INM-EL5", enumDiarioTipoApunte.BajaParcialActivoFinanciero))
            Dim r As New AmortizacionRegistro
            r.Delete(r.Filter(New StringFilterItem("IDElemento", "INM-EL5")))
            Dim reval As New ElementoRevalorizacion
            reval.Delete(reval.Filter(New StringFilterItem("IdElemento", "INM-EL5")))
            Dim dt As DataTable = ea.SelOnPrimaryKey("INM-EL5")
            dt.Rows(0)("ValorTotalRevalElementoA") = 4800 : dt.Rows(0)("ValorTotalRevalElementoB") = 4800
            dt.Rows(0)("ValorAmortizadoElementoA") = 1000 : dt.Rows(0)("ValorAmortizadoElementoB") = 1000
            dt.Rows(0)("ValorNetoContableElementoA") = 3800 : dt.Rows(0)("ValorNetoContableElementoB") = 3800
            ea.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' "Dar Baja parcial" of INM-EL1, never depreciated, with a write-off of 100 today: the dialog refuses it
    ''' until the element is depreciated.
    ''' </summary>
    <Test()> Public Sub UnaBajaParcialDeUnElementoSinAmortizarSeNiega()
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Using f As New Global.Cyrinex.Expertis.Application.ERP.Inmovilizado.frmBajaParcial
            Dim datos As New Global.Cyrinex.Expertis.Application.ERP.Inmovilizado.frmBajaParcial.DataBajaParcial
            datos.FilaActual = New ElementoAmortizable().SelOnPrimaryKey("INM-EL1").Rows(0)
            f.DatosBaja = datos
            f.GetType().GetMethod("LoadForm", flags).Invoke(f, Nothing)
            Ayudas.Valor(f, "NtbVCRbaja", 100)
            f.GetType().GetMethod("ValidarCantidadBaja", flags).Invoke(f, Nothing)
            Ayudas.Valor(f, "ClbFechaBaja", Today)
            f.GetType().GetMethod("ClbFechaBaja_Validated", flags).Invoke(f, New Object() {f, EventArgs.Empty})
            Ayudas.Valor(f, "AdvEjercicio", Today.Year.ToString())
            Dim ok As Boolean = True
            Dim textos As List(Of String) = Ayudas.Responder(Sub() ok = CBool(f.GetType().GetMethod("VerificarDatos", flags).Invoke(f, Nothing)), DialogResult.OK)
            Assert.IsFalse(ok)
            CollectionAssert.AreEqual({"Antes de dar de baja, se debe amortizar el elemento"}, textos)
        End Using
    End Sub

    ''' <summary>
    ''' An element made from invoice lines in INVFACCOMPRA to replace INM-EL4 (frmElementos' row with the
    ''' element it replaces, its write-off date and year): the screen posts the write-off of INM-EL4 in
    ''' CISIMUCONT, warning that the entry may need the asset's lines completed; Aceptar writes it.
    ''' </summary>
    <Test()> Public Sub UnElementoQueSustituyeAOtroDaDeBajaElDeOrigen()
        Dim form As CIMnto = Consulta("INVFACCOMPRA")
        Dim ea As New ElementoAmortizable
        Try
            Dim elementos As New DataTable
            For Each c As String In New String() {"IDElemento", "IDElementoOrigen", "IDEjercicioBaja"}
                elementos.Columns.Add(c, GetType(String))
            Next
            elementos.Columns.Add("FechaBaja", GetType(Date))
            elementos.Rows.Add("INM-NUEVO", "INM-EL4", Today.Year.ToString(), Today)
            Dim textos As List(Of String) = Ayudas.Responder(Sub() CallByName(form, "AccionBajaInmaterial", CallType.Method, elementos), DialogResult.OK)
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
            StringAssert.StartsWith("El asiento contable quedará incompleto", textos(0))
            Dim simulacion As Form = ShellSession.Shell.MdiChildren.Last(Function(c) c.GetType().Name = "CISimulacionCont")
            Dim asiento As DataTable = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
            Assert.AreEqual(3, asiento.Rows.Count)
            Apunte(asiento, "213000001", "H", 6000)

            Assert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK))
            Assert.AreEqual(3, Asientos("INM-EL4", enumDiarioTipoApunte.Bajas).Rows.Count)
            Assert.IsTrue(CBool(ea.SelOnPrimaryKey("INM-EL4").Rows(0)("Baja")))
        Finally
            Dim diario As New DiarioContable
            diario.Delete(Asientos("INM-EL4", enumDiarioTipoApunte.Bajas))
            Dim dt As DataTable = ea.SelOnPrimaryKey("INM-EL4")
            dt.Rows(0)("Baja") = False : dt.Rows(0)("FechaBaja") = DBNull.Value : dt.Rows(0)("IdEjercicioBaja") = DBNull.Value
            ea.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' Two elements made in INVFACCOMPRA to replace INM-EL4 and INM-EL5, both written off today: the
    ''' write-off of both opens in CISIMUCONT on that date.
    ''' </summary>
    <Test()> Public Sub DosElementosQueSustituyenAOtrosAbrenLaBajaDeAmbos()
        Dim form As CIMnto = Consulta("INVFACCOMPRA")
        Dim elementos As New DataTable
        For Each c As String In New String() {"IDElemento", "IDElementoOrigen", "IDEjercicioBaja"}
            elementos.Columns.Add(c, GetType(String))
        Next
        elementos.Columns.Add("FechaBaja", GetType(Date))
        elementos.Rows.Add("INM-NUEVO1", "INM-EL4", Today.Year.ToString(), Today)
        elementos.Rows.Add("INM-NUEVO2", "INM-EL5", Today.Year.ToString(), Today)
        Dim textos As List(Of String) = Ayudas.Responder(Sub() CallByName(form, "AccionBajaInmaterial", CallType.Method, elementos), DialogResult.OK)
        Assert.IsTrue(textos.All(Function(t) t.StartsWith("El asiento contable quedará incompleto")), String.Join(" | ", textos))
        Dim simulacion As Form = ShellSession.Shell.MdiChildren.LastOrDefault(Function(c) c.GetType().Name = "CISimulacionCont")
        Assert.IsNotNull(simulacion)
        Dim asiento As DataTable = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
        Assert.AreEqual(10800.0, CDbl(asiento.Compute("SUM(ImpHaberA)", "IDCContable = '213000001'")), 0.001)
        Assert.AreEqual(Today, CDate(asiento.Rows(0)("FechaApunte")).Date)
    End Sub

    ''' <summary>
    ''' CIPLUSVALIAS' "Contabilización" of INM-EL6 ticked (100 of gain, 20 of it depreciated): CISIMUCONT shows
    ''' the machinery's account debited with the gain, the fund credited with its depreciated part and the
    ''' revaluation reserve with the rest; Aceptar writes the entry and the element keeps the gain posted.
    ''' </summary>
    <Test()> Public Sub LaContabilizacionDeUnaPlusvaliaAsientaElActivoElFondoYLaReserva()
        Dim form As CIMnto = Consulta("CIPLUSVALIAS")
        Dim ea As New ElementoAmortizable
        Dim registro As New AmortizacionRegistro
        Try
            Ayudas.Valor(form, "ClbFechaPropuesta", Today)
            Ayudas.Marcar(form, "IDElemento", "INM-EL6")
            Assert.IsEmpty(Ayudas.Accion(form, "Contabilización", Function(t As String) DialogResult.OK))
            Dim simulacion As Form = ShellSession.Shell.MdiChildren.Last(Function(c) c.GetType().Name = "CISimulacionCont")
            Dim asiento As DataTable = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
            Assert.AreEqual(3, asiento.Rows.Count)
            Apunte(asiento, "213000001", "D", 100)
            Apunte(asiento, "281300001", "H", 20)
            Apunte(asiento, "111000001", "H", 80)

            Assert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK))
            Dim el As DataRow = ea.SelOnPrimaryKey("INM-EL6").Rows(0)
            Assert.AreEqual(100.0, CDbl(el("ValorTotalPlusvaliaA")))
            Assert.AreEqual(20.0, CDbl(el("ValorAmortizadoPlusvaliaA")))
            Dim r As DataTable = registro.Filter(New StringFilterItem("IDElemento", "INM-EL6"))
            Assert.AreEqual(1, r.Rows.Count)
            Assert.AreEqual(3, New DiarioContable().Filter(FiltroAsiento(r.Rows(0))).Rows.Count)
        Finally
            Dim diario As New DiarioContable
            Dim r As DataTable = registro.Filter(New StringFilterItem("IDElemento", "INM-EL6"))
            For Each dr As DataRow In r.Rows
                diario.Delete(diario.Filter(FiltroAsiento(dr)))
            Next
            registro.Delete(r)
            Dim reval As New ElementoRevalorizacion
            reval.Delete(reval.Filter(New StringFilterItem("IdElemento", "INM-EL6")))
            Dim dt As DataTable = ea.SelOnPrimaryKey("INM-EL6")
            For Each c As String In New String() {"ValorTotalPlusvalia", "ValorAmortizadoPlusvalia", "ValorNetoContablePlusvalia"}
                dt.Rows(0)(c & "A") = 0 : dt.Rows(0)(c & "B") = 0
            Next
            ea.Update(dt)
        End Try
    End Sub

    ''' <summary>The journal entry of a run of the register.</summary>
    Private Shared Function FiltroAsiento(ByVal registro As DataRow) As Filter
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", CStr(registro("IDEjercicio"))))
        f.Add(New NumberFilterItem("NAsiento", CInt(registro("NAsiento"))))
        Return f
    End Function

    <Test()> Public Sub ElBotonDeAmortizacionMuestraLaTablaDelElemento()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MELAMORT"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {"INM-EL1"})
        Application.DoEvents()
        Dim boton As Cyrinex.Expertis.Engine.UI.Button = Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "BtnTablaAmortiz")
        Assert.IsTrue(boton.Visible)
        Dim años As New List(Of String)
        ' The table computes in its Load behind a progress window, so it may already show before its grid
        ' is filled: it is read until it has its years (or time runs out), then closed.
        Dim hasta As Date = Now.AddSeconds(30)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim tabla As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = "frmTablaAmortiz" AndAlso f.Visible)
                                   If tabla IsNot Nothing Then
                                       años = Ayudas.Columna(Ayudas.Control(Of Janus.Windows.GridEX.GridEX)(tabla, "GridAmortizaciones"), "Año")
                                       If años.Count > 0 OrElse Now > hasta Then tabla.Close()
                                   End If
                               End Sub
        timer.Start()
        Try
            boton.PerformClick()
        Finally
            timer.Dispose()
        End Try
        ' LIN10 from 2024: ten years of depreciation.
        CollectionAssert.IsSupersetOf(años, {"2024", "2033"})
    End Sub

End Class
