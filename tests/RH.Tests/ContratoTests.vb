' Rules of the employee's contract (082 RHOperarioContrato and ProcesoGeneracionContrato): a new contract
' starts in the default hire state and becomes the employee's only active one, carrying its company,
' section and situation over to the employee and opening its history; the state of leave asks for its
' dates and cause and, once saved, closes the open sick leaves and moves the employee to the company,
' section and situations of leavers; a change of salary is recorded in the history; a contract sent to the
' Social Security can't be deleted; the contracts in force in a month are those that touch it.
<TestFixture()> Public Class ContratoTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnContratoNuevoEmpiezaEnElEstadoDeAltaPredeterminadoYActivo()
        Dim dt As DataTable = New RHOperarioContrato().AddNewForm()
        Assert.AreEqual("ALTA", dt.Rows(0)("IDEstado"))
        Assert.IsTrue(CBool(dt.Rows(0)("Activo")))
        Assert.Greater(CInt(dt.Rows(0)("IDOpContrato")), 0)
    End Sub

    <Test()> Public Sub LaFechaDeInicioDaLaDeIngresoSoloSiEstaVacia()
        Dim bo As New RHOperarioContrato
        Dim fila As New BusinessData
        fila("FechaIngreso") = DBNull.Value
        fila = bo.ApplyBusinessRule("FechaInicio", #3/1/2024#, fila, New BusinessData)
        Assert.AreEqual(#3/1/2024#, fila("FechaIngreso"))
        fila = bo.ApplyBusinessRule("FechaInicio", #4/1/2024#, fila, New BusinessData)
        Assert.AreEqual(#3/1/2024#, fila("FechaIngreso"), "an entry date already there stays")
    End Sub

    <Test()> Public Sub UnContratoNuevoEsElUnicoActivoYLlevaSusDatosAlTrabajadorYAlHistorial()
        Dim op As String = Trabajador()
        Dim primero As Integer = Contrato(op, #1/8/2024#, "IDSeccion", "ADM")
        Dim segundo As Integer = Contrato(op, #6/3/2024#, "Salario", 23000)

        Assert.IsFalse(CBool(FilaContrato(primero)("Activo")), "the earlier contract is no longer the active one")
        Assert.IsTrue(CBool(FilaContrato(segundo)("Activo")))

        Dim o As DataRow = FilaTrabajador(op)
        Assert.AreEqual(Empresa, o("IDEmpresa"))
        Assert.AreEqual(Seccion, o("IDSeccion"), "the section of the active contract")
        Assert.AreEqual("ACT", o("IDSituacion"), "the default situation of a hire")
        Assert.AreEqual("TRAB", o("IDSituacionDetalle"))
        Assert.AreEqual("OPE", o("IDOficio"))

        Dim h As DataTable = Historial(segundo)
        Assert.AreEqual(1, h.Rows.Count)
        Assert.AreEqual(#6/3/2024#, h.Rows(0)("Fecha"), "a new contract's history starts on its start date")
        Assert.AreEqual(23000, CDbl(h.Rows(0)("Salario")))
    End Sub

    <Test()> Public Sub ElEstadoDeBajaPideFechaTipoYCausa()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Modificar(New RHOperarioContrato(), c, "IDEstado", "BAJA"))
        StringAssert.Contains("La Fecha de Baja es un dato obligatorio.", Mensaje(ex))
        ex = Assert.Catch(Of Exception)(Sub() Modificar(New RHOperarioContrato(), c, "IDEstado", "EXC", "FechaBaja", #5/31/2024#))
        StringAssert.Contains("La Tipo de Baja es un dato obligatorio.", Mensaje(ex), "the leave-of-absence state asks the same")
        Assert.AreEqual("ALTA", FilaContrato(c)("IDEstado"))
    End Sub

    <Test()> Public Sub DarDeBajaElContratoCierraLaITAbiertaYPasaAlTrabajadorALasBajas()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Dim it As Integer = Baja(op, #5/20/2024#)

        Modificar(New RHOperarioContrato(), c, "IDEstado", "BAJA", "FechaBaja", #5/31/2024#, "IDTipoBaja", "VOL", "IDCausaBaja", "DIM")

        Dim fit As DataRow = New RHOperarioIT().SelOnPrimaryKey(it).Rows(0)
        Assert.IsFalse(CBool(fit("Abierta")), "the open sick leave is closed")
        Assert.AreEqual(#5/31/2024#, fit("FechaFinIT"), "on the contract's leave date")
        Assert.AreEqual("ALTA", fit("IDTipoParte"), "with the return type of the MOALTAIT parameter")

        Dim o As DataRow = FilaTrabajador(op)
        Assert.AreEqual(EmpresaBajas, o("IDEmpresa"), "the company for leavers")
        Assert.AreEqual(SeccionBajas, o("IDSeccion"), "the section for leavers")
        Assert.AreEqual("INA", o("IDSituacion"), "the situation of the cause of leave")
        Assert.AreEqual("BAJA", o("IDSituacionDetalle"))
    End Sub

    <Test()> Public Sub UnaCausaSinSituacionesDaLasDeBajaPredeterminadas()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Modificar(New RHOperarioContrato(), c, "IDEstado", "BAJA", "FechaBaja", #5/31/2024#, "IDTipoBaja", "FIN", "IDCausaBaja", "FINC")
        Dim o As DataRow = FilaTrabajador(op)
        Assert.AreEqual("INA", o("IDSituacion"))
        Assert.AreEqual("BAJA", o("IDSituacionDetalle"))
    End Sub

    <Test()> Public Sub UnCambioDeSalarioQuedaEnElHistorialConLaFechaDeHoy()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Modificar(New RHOperarioContrato(), c, "Salario", 25000)
        Dim h As DataTable = Historial(c)
        Assert.AreEqual(2, h.Rows.Count)
        Assert.AreEqual(Today, h.Rows(1)("Fecha"))
        Assert.AreEqual(25000, CDbl(h.Rows(1)("Salario")))

        Modificar(New RHOperarioContrato(), c, "TextoBaja", "Nota")
        Assert.AreEqual(2, Historial(c).Rows.Count, "a change of other data adds nothing")
    End Sub

    <Test()> Public Sub UnContratoTramitadoALaSeguridadSocialNoSeBorra()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#, "TramitadoSS", True)
        Dim bo As New RHOperarioContrato
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() bo.Delete(bo.SelOnPrimaryKey(c)))
        StringAssert.Contains("Está tramitado a la Seguridad Social.", Mensaje(ex))
        Assert.AreEqual(1, bo.SelOnPrimaryKey(c).Rows.Count)
    End Sub

    <Test()> Public Sub LosContratosVigentesDeUnMesSonLosQueLoTocan()
        Dim dentro As String = Trabajador(), fuera As String = Trabajador(), despues As String = Trabajador()
        Contrato(dentro, #1/8/2023#)
        Dim c As Integer = Contrato(fuera, #1/8/2023#)
        Modificar(New RHOperarioContrato(), c, "IDEstado", "BAJA", "FechaBaja", #1/31/2024#, "IDTipoBaja", "VOL", "IDCausaBaja", "DIM")
        Contrato(despues, #3/1/2024#)

        Dim dt As DataTable = Tarea(Of RHOperarioContrato.dataContratosVigentes, DataTable)(AddressOf RHOperarioContrato.GetContratosVigentes, _
                                                                                            New RHOperarioContrato.dataContratosVigentes(2024, 2))
        Dim ops As List(Of String) = dt.AsEnumerable().Select(Function(r) CStr(r("IDOperario"))).ToList()
        Assert.Contains(dentro, ops)
        Assert.IsFalse(ops.Contains(fuera), "ended before the month began")
        Assert.IsFalse(ops.Contains(despues), "starts after the month")
    End Sub

    <Test()> Public Sub ElEstadoPredeterminadoDeUnTipoEsUnoSolo()
        Dim bo As New RHEstadoContrato
        Dim nuevo As String = NuevoCodigo("S")
        Try
            Guardar(bo, "IDEstado", nuevo, "DescEstado", "Alta temporal", "Estado", enumRHEstadoContrato.Alta, "Predeterminado", True)
            Assert.AreEqual(nuevo, Tarea(Of Object, String)(AddressOf RHEstadoContrato.EstadoPredeterminadoAlta, Nothing))
            Assert.IsFalse(CBool(bo.SelOnPrimaryKey("ALTA").Rows(0)("Predeterminado")), "the previous default loses the mark")
            Modificar(bo, nuevo, "Predeterminado", False)
            Assert.IsTrue(CBool(bo.SelOnPrimaryKey(nuevo).Rows(0)("Predeterminado")), "the default can't be unmarked, only replaced")
        Finally
            Modificar(bo, "ALTA", "Predeterminado", True)
            bo.Delete(bo.SelOnPrimaryKey(nuevo))
        End Try
        Assert.AreEqual("ALTA", Tarea(Of Object, String)(AddressOf RHEstadoContrato.EstadoPredeterminadoAlta, Nothing))
    End Sub

    <Test()> Public Sub ElCuadroTripartitoCuentaCadaTrabajadorEnUnSoloGrupoDesfavorecido()
        Dim emp As String = NuevoCodigo("EM")
        Insertar(New RHEmpresa(), "IDEmpresa", emp, "DescEmpresa", "Empresa " & emp)
        Dim mujer As String = Trabajador(enumSexo.Mujer, #5/20/1990#)
        Dim mayor As String = Trabajador(enumSexo.Hombre, #5/20/1970#)
        Dim discapacitado As String = Trabajador(enumSexo.Hombre, #5/20/1970#)
        Insertar(New Operario(), "IDOperario", NuevoCodigo("X"), "DescOperario", "sin contrato")
        Modificar(New Operario(), discapacitado, "IDDiscapacidad", "33")
        Dim joven As String = Trabajador(enumSexo.Hombre, #5/20/1995#)
        For Each op As String In New String() {mujer, mayor, discapacitado, joven}
            Contrato(op, #1/8/2024#, "IDEmpresa", emp)
        Next

        Dim dt As DataTable = Tarea(Of RHOperarioContrato.dataCuadroTripatito, DataTable)(AddressOf RHOperarioContrato.GetCuadroTripatito, _
                                                                                          New RHOperarioContrato.dataCuadroTripatito(emp, 2024, 3))
        Dim r As DataRow = dt.Rows(0)
        Assert.AreEqual(4, r("NumOperarios"))
        Assert.AreEqual(1, r("NumMinusvalidos"), "disabled first, whatever the sex and age")
        Assert.AreEqual(1, r("NumMujeresNoMinus"))
        Assert.AreEqual(1, r("NumHombresMayores45NoMinus"))
        Assert.AreEqual(75, r("PorcentajeDesfavorecidos"))
    End Sub

    <Test()> Public Sub LaAntiguedadVaDelIngresoAlFinDelPeriodoOALaBaja()
        Dim sigue As String = Trabajador(), sale As String = Trabajador()
        Contrato(sigue, #1/8/2024#)
        Dim c As Integer = Contrato(sale, #1/8/2024#, "FechaIngreso", #1/8/2020#)
        Modificar(New RHOperarioContrato(), c, "IDEstado", "BAJA", "FechaBaja", #6/30/2024#, "IDTipoBaja", "VOL", "IDCausaBaja", "DIM")
        Dim dt As DataTable = Tarea(Of RHOperarioContrato.dataAntiguedad, DataTable)(AddressOf RHOperarioContrato.GetAntiguedad, _
                                                                                     New RHOperarioContrato.dataAntiguedad(String.Empty, #1/1/2024#, #12/31/2024#))
        Dim fila = Function(op As String) dt.Select("IDOperario = '" & op & "'")(0)
        Assert.AreEqual((#12/31/2024# - #1/8/2024#).Days, fila(sigue)("DiasAntiguedad"))
        Assert.AreEqual(0, fila(sigue)("AñosAntiguedad"))
        Assert.AreEqual((#6/30/2024# - #1/8/2020#).Days, fila(sale)("DiasAntiguedad"), "from the entry date to the leave")
        Assert.AreEqual(4, fila(sale)("AñosAntiguedad"))
    End Sub

    <Test()> Public Sub ElCuadroTripartitoCuentaAlTrabajadorEnCadaEmpresaDondeTieneContrato()
        Dim prefijo As String = NuevoCodigo("EM", 6)
        Dim primera As String = prefijo & "A", segunda As String = prefijo & "B"
        Insertar(New RHEmpresa(), "IDEmpresa", primera, "DescEmpresa", "Empresa " & primera)
        Insertar(New RHEmpresa(), "IDEmpresa", segunda, "DescEmpresa", "Empresa " & segunda)
        Dim op As String = Trabajador()
        Contrato(op, #1/8/2024#, "IDEmpresa", primera)
        Contrato(op, #3/1/2024#, "IDEmpresa", segunda)

        Dim dt As DataTable = Tarea(Of RHOperarioContrato.dataCuadroTripatito, DataTable)(AddressOf RHOperarioContrato.GetCuadroTripatito, _
                                                                                          New RHOperarioContrato.dataCuadroTripatito(String.Empty, 2024, 3))
        Assert.AreEqual(1, dt.Select("IDEmpresa = '" & primera & "'")(0)("NumOperarios"))
        Assert.AreEqual(1, dt.Select("IDEmpresa = '" & segunda & "'")(0)("NumOperarios"), "the next company counts the same employee too")
    End Sub

    <Test()> Public Sub ElRangoDeEdadTomaLosAñosCumplidosAlPrimeroDelMes()
        Dim emp As String = NuevoCodigo("EM", 6)
        Insertar(New RHEmpresa(), "IDEmpresa", emp, "DescEmpresa", "Empresa " & emp)
        Dim op As String = Trabajador(enumSexo.Mujer, #12/15/1999#)
        Contrato(op, #1/8/2024#, "IDEmpresa", emp)

        Tarea(Of RHEmpresaRangoEdad.datainfoContratosRangoEdad)(AddressOf RHEmpresaRangoEdad.ContratosRangoEdad, _
                                                               New RHEmpresaRangoEdad.datainfoContratosRangoEdad(emp, 2025, 1))
        Dim dt As DataTable = New RHEmpresaRangoEdad().Filter(New StringFilterItem("IDEmpresa", emp))
        Assert.AreEqual(1, dt.Rows.Count)
        Assert.AreEqual("R1", dt.Rows(0)("IdRangoEdad"), "25 on 1 January 2025, her birthday is in December")
    End Sub

End Class
