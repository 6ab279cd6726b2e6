' 007 BodegaCampo: the grouped work reports of the vineyards (Bodega > Campo > Partes de Trabajo
' Agrupados), opened from its menu item, and the share of their work over the vineyards.
<TestFixture()> Public Class ParteTrabajoAgrupTests

    Private Shared ReadOnly Cerro As New Guid("00800000-0000-0000-0000-0000000000f1")
    Private Shared ReadOnly Llano As New Guid("00800000-0000-0000-0000-0000000000f2")
    Private Shared ReadOnly Fecha As New Date(2026, 3, 20)

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>
    ''' The seeded report PA007-1 shows its vineyard; a new report with a marked line, saved with the
    ''' form through ObraParteAgrupado, takes its counter's number and gives the line the whole share.
    ''' </summary>
    <Test()> Public Sub ParteAgrupadoMuestraSuFincaYGuardaUnoConLinea()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("OPARTRAGEN"), SimpleMnto)
        Dim id As Object = Nothing
        Try
            form.NavigateToPrimaryKey(New Object() {New Guid("00700000-0000-0000-0000-0000000000b1")})
            Application.DoEvents()
            Assert.AreEqual("PA007-1", form.CurrentRow("NParteAgrupado"))
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "GridLineas")
            CollectionAssert.AreEqual(New String() {"F008-1"}, Pantallas.Columna(grid, "CFinca"))

            form.NewRow.PerformClick()
            Application.DoEvents()
            id = form.CurrentRow("IDParteAgrupado")
            form.CurrentRow("Fecha") = Fecha
            Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            r("IDParteAgrupadoLinea") = Guid.NewGuid
            r("IDFinca") = Cerro
            r("Superficie") = 2.5
            r("Cantidad") = 2
            r("Marca") = True
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())

            Dim cab As DataTable = New ObraParteAgrupado().SelOnPrimaryKey(id)
            StringAssert.StartsWith("PA007-", CStr(cab.Rows(0)("NParteAgrupado")))
            Dim lineas As DataTable = New ObraParteAgrupadoLinea().Filter(New GuidFilterItem("IDParteAgrupado", id))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual(100, CDbl(lineas.Rows(0)("Porcentaje")))
        Finally
            Pantallas.Cerrar()
            If id IsNot Nothing Then Borrar(CType(id, Guid))
        End Try
    End Sub

    ''' <summary>
    ''' Saved with an automatic share, the marked lines share the work by their quantity (3 and 1: 75
    ''' and 25) and an unmarked one takes none; with a manual share the typed shares stay.
    ''' </summary>
    <Test()> Public Sub RepartoAutomaticoPorCantidadYManualComoSeEscribe()
        Dim id As Guid = Nuevo(False)
        Try
            Dim lineas As DataTable = Guardar(id, False, New Object() {Cerro, 3.0, True, 10.0}, New Object() {Llano, 1.0, True, 10.0}, New Object() {New Guid("00500000-0000-0000-0000-0000000000f2"), 5.0, False, 10.0})
            Assert.AreEqual(75, CDbl(lineas.Select("IDFinca = '" & Cerro.ToString & "'")(0)("Porcentaje")))
            Assert.AreEqual(25, CDbl(lineas.Select("IDFinca = '" & Llano.ToString & "'")(0)("Porcentaje")))
            Assert.AreEqual(0, CDbl(lineas.Select("Marca = False")(0)("Porcentaje")))

            Dim id2 As Guid = Nuevo(True)
            Try
                lineas = Guardar(id2, True, New Object() {Cerro, 3.0, True, 60.0}, New Object() {Llano, 1.0, True, 40.0})
                Assert.AreEqual(60, CDbl(lineas.Select("IDFinca = '" & Cerro.ToString & "'")(0)("Porcentaje")))
                Assert.AreEqual(40, CDbl(lineas.Select("IDFinca = '" & Llano.ToString & "'")(0)("Porcentaje")))
            Finally
                Borrar(id2)
            End Try
        Finally
            Borrar(id)
        End Try
    End Sub

    ''' <summary>
    ''' Generating the works gives the vineyard's project its share of the labour (8 hours at 10, line
    ''' at 75%: 6 hours, 60) on the report's date, in a work of the report's subtype, and the report
    ''' becomes generated; a marked vineyard without a project stops the generation with its message.
    ''' </summary>
    <Test()> Public Sub GenerarTrabajosRepartePorFincaYExigeObra()
        Dim id As Guid = Nuevo(True)
        Dim controles As DataTable = Nothing
        Try
            Dim lineas As DataTable = Guardar(id, True, New Object() {Cerro, 3.0, True, 75.0})
            Dim mods As DataTable = New ObraParteAgrupadoMod().Filter(New NoRowsFilterItem)
            Dim m As DataRow = mods.NewRow
            m("IDOperario") = "OP007A" : m("QHoras") = 8 : m("TasaA") = 10 : m("ImporteA") = 80
            mods.Rows.Add(m)
            Dim datos As New ObraParteAgrupado.dataDatosParteAgrupado(id, lineas, Fecha, String.Empty)
            datos.dtMod = mods
            ExpertisApp.ExecuteTask(Of ObraParteAgrupado.dataDatosParteAgrupado)(AddressOf ObraParteAgrupado.GenerarPartesTrabajos, datos)

            Dim f As New Filter
            f.Add(New NumberFilterItem("IDObra", 90070001))
            f.Add(New StringFilterItem("IDOperario", "OP007A"))
            controles = BusinessHelper.CreateBusinessObject("ObraMODControl").Filter(f)
            Assert.AreEqual(1, controles.Rows.Count)
            Assert.AreEqual(6, CDbl(controles.Rows(0)("HorasRealMod")))
            Assert.AreEqual(60, CDbl(controles.Rows(0)("ImpRealModA")))
            Assert.AreEqual(Fecha, CDate(controles.Rows(0)("Fecha")))
            Assert.AreEqual(1, CInt(New ObraParteAgrupado().SelOnPrimaryKey(id).Rows(0)("Estado")))

            Dim sinObra As DataTable = Guardar(Nuevo(True), True, New Object() {Llano, 1.0, True, 100.0})
            Dim idSinObra As Guid = CType(sinObra.Rows(0)("IDParteAgrupado"), Guid)
            Try
                Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of ObraParteAgrupado.dataDatosParteAgrupado)(AddressOf ObraParteAgrupado.GenerarPartesTrabajos, New ObraParteAgrupado.dataDatosParteAgrupado(idSinObra, sinObra, Fecha, String.Empty)))
                StringAssert.Contains("no tiene Obra", ex.Message)
            Finally
                Borrar(idSinObra)
            End Try
        Finally
            Borrar(id)
            For Each entidad As String In New String() {"ObraMODControl", "ObraTrabajo"}
                Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(entidad)
                Dim dt As DataTable = bo.Filter(New NumberFilterItem("IDObra", 90070001))
                If dt.Rows.Count > 0 Then bo.Delete(dt)
            Next
        End Try
    End Sub

    ''' <summary>
    ''' "Generar Analítica" gives the marked vineyard of PA007-1 a pending analysis of the template chosen,
    ''' numbered by its counter, with the template's variables; run again, it makes no second one.
    ''' </summary>
    <Test()> Public Sub GenerarAnaliticaDaUnAnalisisALaFincaMarcadaUnaVez()
        Dim linea As New Guid("00700000-0000-0000-0000-0000000000b2")
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("OPARTRAGEN"), SimpleMnto)
        Dim lineas As New ObraParteAgrupadoLinea
        Try
            form.NavigateToPrimaryKey(New Object() {New Guid("00700000-0000-0000-0000-0000000000b1")})
            Application.DoEvents()
            Pantallas.Control(Of AdvSearch)(form, "AdvIDAnalisis").Value = "AN007"
            Pantallas.Accion(form, "Generar Analítica", Function(f As Form, t As String) DialogResult.OK)
            Dim id As Object = lineas.SelOnPrimaryKey(linea).Rows(0)("IDAnalisisCabecera")
            Pantallas.Accion(form, "Generar Analítica", Function(f As Form, t As String) DialogResult.OK)
            Assert.AreEqual(id, lineas.SelOnPrimaryKey(linea).Rows(0)("IDAnalisisCabecera"))

            Dim cab As DataRow = New BdgAnalisisCabecera().SelOnPrimaryKey(id).Rows(0)
            StringAssert.StartsWith("AN007-", CStr(cab("NAnalisisCabecera")))
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumBdgEstadoAnalisisGen.Pendiente), CInt(cab("Estado")))
            Dim variables As DataTable = New BdgAnalisisLineaValor().Filter(New GuidFilterItem("IDAnalisisCabecera", id))
            CollectionAssert.AreEquivalent(New String() {"AZUC116", "ACID116"}, variables.AsEnumerable.Select(Function(r) CStr(r("IDVariable"))).ToArray)
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = lineas.SelOnPrimaryKey(linea)
            Dim id As Object = dt.Rows(0)("IDAnalisisCabecera")
            If Length(id) > 0 Then
                dt.Rows(0)("IDAnalisisCabecera") = DBNull.Value
                lineas.Update(dt)
                Dim valores As New BdgAnalisisLineaValor
                valores.Delete(valores.Filter(New GuidFilterItem("IDAnalisisCabecera", id)))
                Dim cabs As New BdgAnalisisCabecera
                cabs.Delete(cabs.SelOnPrimaryKey(id))
            End If
        End Try
    End Sub

    ''' <summary>"Generar Analítica" with the report's date emptied asks for the date and gives the marked vineyard no analysis.</summary>
    <Test()> Public Sub GenerarAnaliticaSinFechaPideLaFecha()
        Dim linea As New Guid("00700000-0000-0000-0000-0000000000b2")
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("OPARTRAGEN"), SimpleMnto)
        Dim lineas As New ObraParteAgrupadoLinea
        Try
            form.NavigateToPrimaryKey(New Object() {New Guid("00700000-0000-0000-0000-0000000000b1")})
            Application.DoEvents()
            Pantallas.Control(Of AdvSearch)(form, "AdvIDAnalisis").Value = "AN007"
            Pantallas.Control(Of CalendarBox)(form, "cbxFecha").Value = DBNull.Value
            Dim textos As List(Of String) = Pantallas.Accion(form, "Generar Analítica", Function(f As Form, t As String) DialogResult.OK)
            StringAssert.Contains("es un dato obligatorio para poder generar Analíticas", textos.Last())
            Assert.AreEqual(0, Length(lineas.SelOnPrimaryKey(linea).Rows(0)("IDAnalisisCabecera")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A crew's total hours are shared equally by its operators (8 hours, two operators: 4 each).</summary>
    <Test()> Public Sub CuadrillaRepartePorIgualSusHorasTotales()
        Dim id As Guid = Guid.NewGuid
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of ObraParteAgrupadoMod.dataGrupoOperario, DataTable)(AddressOf ObraParteAgrupadoMod.GeneracionOperariosPartesAgrupados, New ObraParteAgrupadoMod.dataGrupoOperario(id, "CU007", String.Empty, String.Empty, 8, ObraParteAgrupadoMod.enumFactor.Total))
        CollectionAssert.AreEqual(New String() {"OP007A", "OP007B"}, dt.AsEnumerable.Select(Function(r) CStr(r("IDOperario"))).ToArray)
        Assert.IsTrue(dt.AsEnumerable.All(Function(r) CDbl(r("QHoras")) = 4))
    End Sub

    ''' <summary>Deletes the report with its lines.</summary>
    Private Shared Sub Borrar(ByVal id As Guid)
        ExpertisApp.ExecuteTask(Of String)(AddressOf ObraParteAgrupado.BorrarParteAgrupado, id.ToString)
    End Sub

    ''' <summary>A saved pending report without lines, its share manual or not; its id.</summary>
    Private Shared Function Nuevo(ByVal manual As Boolean) As Guid
        Dim bo As New ObraParteAgrupado
        Dim dt As DataTable = bo.AddNewForm
        dt.Rows(0)("Fecha") = Fecha
        dt.Rows(0)("RepartoManual") = manual
        dt = bo.Update(dt)
        Return CType(dt.Rows(0)("IDParteAgrupado"), Guid)
    End Function

    ''' <summary>Saves through GuardarParteAgrupado lines (vineyard, quantity, mark, share) on the report; its lines as saved.</summary>
    Private Shared Function Guardar(ByVal id As Guid, ByVal manual As Boolean, ByVal ParamArray lineas()() As Object) As DataTable
        Dim bo As New ObraParteAgrupado
        Dim cab As DataTable = bo.SelOnPrimaryKey(id)
        Dim dt As DataTable = New ObraParteAgrupadoLinea().Filter(New NoRowsFilterItem)
        For Each l As Object() In lineas
            Dim r As DataRow = dt.NewRow
            r("IDFinca") = l(0) : r("Cantidad") = l(1) : r("Superficie") = l(1) : r("Marca") = l(2) : r("Porcentaje") = l(3)
            dt.Rows.Add(r)
        Next
        Dim datos As New ObraParteAgrupado.dataParteAgrupado(cab)
        datos.LineasParteAgrupado = dt
        ExpertisApp.ExecuteTask(Of ObraParteAgrupado.dataParteAgrupado)(AddressOf ObraParteAgrupado.GuardarParteAgrupado, datos)
        Return New ObraParteAgrupadoLinea().Filter(New GuidFilterItem("IDParteAgrupado", id))
    End Function

End Class
