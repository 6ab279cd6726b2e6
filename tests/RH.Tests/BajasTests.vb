' Rules of the leaves of an employee (082): a sick leave (RHOperarioIT) opens with its leave notice, gets
' its return notice when closed, and an employee has one open at most, while an incident gets no
' notices; a leave of absence (RHOperarioExcedencia) follows a contract's recorded end, starts the day
' after it, is numbered per employee, is the only one in force of its contract and, once ended without
' return, ends the contract with the cause of the parameters; the return (Reincorporar) puts the
' contract back in force from the day after.
<TestFixture()> Public Class BajasTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnaITNuevaTieneSuParteDeBajaYAlCerrarseElDeAlta()
        Dim op As String = Trabajador()
        Contrato(op, #1/8/2024#)
        Dim it As Integer = Baja(op, #4/2/2024#)
        Dim p As DataTable = Partes(it)
        Assert.AreEqual(1, p.Rows.Count)
        Assert.AreEqual("BAJA", p.Rows(0)("IDTipoParte"))
        Assert.AreEqual(#4/2/2024#, p.Rows(0)("FechaParte"))

        Dim bo As New RHOperarioIT
        Dim fila As New BusinessData(bo.SelOnPrimaryKey(it).Rows(0))
        fila = bo.ApplyBusinessRule("FechaFinIT", #4/16/2024#, fila, New BusinessData)
        fila = bo.ApplyBusinessRule("IDTipoParte", "ALTA", fila, New BusinessData)
        Assert.IsFalse(CBool(fila("Abierta")), "an end date closes it")
        Assert.IsTrue(CBool(fila("AltaIT")))
        Modificar(bo, it, "FechaFinIT", #4/16/2024#, "IDTipoParte", "ALTA", "Abierta", fila("Abierta"), "AltaIT", fila("AltaIT"))

        p = Partes(it)
        Assert.AreEqual(2, p.Rows.Count)
        Assert.AreEqual("ALTA", p.Rows(1)("IDTipoParte"))
        Assert.AreEqual(#4/16/2024#, p.Rows(1)("FechaParte"))
        Assert.AreEqual(1, p.Rows(1)("NumParte"), "numbered after the notices already there")
    End Sub

    <Test()> Public Sub UnTrabajadorSoloTieneUnaITAbierta()
        Dim op As String = Trabajador()
        Contrato(op, #1/8/2024#)
        Baja(op, #4/2/2024#)
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Baja(op, #4/10/2024#))
        StringAssert.Contains("El Operario ya tiene una IT abierta.", Mensaje(ex))
    End Sub

    <Test()> Public Sub UnIncidenteNoTieneParteNiQuedaAbierto()
        Dim op As String = Trabajador()
        Contrato(op, #1/8/2024#)
        Dim it As Integer = Baja(op, #4/2/2024#, "INC")
        Assert.AreEqual(0, Partes(it).Rows.Count)
        Assert.IsFalse(CBool(New RHOperarioIT().SelOnPrimaryKey(it).Rows(0)("Abierta")))
    End Sub

    <Test()> Public Sub UnaITNoSeAbreParaUnTrabajadorSinContratoEnAlta()
        Dim op As String = Trabajador()
        Dim bo As New RHOperarioIT
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() bo.ApplyBusinessRule("IDOperario", op, New BusinessData, New BusinessData))
        StringAssert.Contains("El Operario no tiene Contrato, está de baja.", Mensaje(ex))

        Contrato(op, #1/8/2024#)
        Dim fila As BusinessData = bo.ApplyBusinessRule("IDOperario", op, New BusinessData, New BusinessData)
        Assert.AreEqual(Empresa, fila("IDEmpresa"), "the company and section of the contract in force")
        Assert.AreEqual(Seccion, fila("IDSeccion"))
    End Sub

    <Test()> Public Sub UnaExcedenciaPideLaBajaDelContratoYEmpiezaElDiaSiguiente()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Dim nueva = Function() Tarea(Of RHOperarioExcedencia.ADDExcedenciaInfo, RHOperarioExcedencia.ADDExcedenciaInfo)( _
                                   AddressOf RHOperarioExcedencia.ADDExcedencia, New RHOperarioExcedencia.ADDExcedenciaInfo(op, #6/1/2024#, "VOL"))
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() nueva())
        StringAssert.Contains("Antes de generar la Excedencia debe indicar en el Contrato la Fecha de Baja y su Causa.", Mensaje(ex))

        Modificar(New RHOperarioContrato(), c, "IDEstado", "EXC", "FechaBaja", #5/31/2024#, "IDTipoBaja", "EXC", "IDCausaBaja", "EXCV")
        Dim info As RHOperarioExcedencia.ADDExcedenciaInfo = nueva()
        Assert.AreEqual(1, info.NumExcedencia)
        Dim x As DataRow = New RHOperarioExcedencia().SelOnPrimaryKey(info.IDOpExcedencia).Rows(0)
        Assert.AreEqual(#6/1/2024#, x("FechaInicio"), "the day after the contract's leave date")
        Assert.AreEqual(c, x("IDOpContrato"))
        Assert.IsTrue(CBool(x("Vigente")))

        ex = Assert.Catch(Of Exception)(Sub() nueva())
        StringAssert.Contains("El Operario ya está de excedencia.", Mensaje(ex))
    End Sub

    <Test()> Public Sub LasExcedenciasSeNumeranPorTrabajadorYSoloUnaVigentePorContrato()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Modificar(New RHOperarioContrato(), c, "IDEstado", "EXC", "FechaBaja", #5/31/2024#, "IDTipoBaja", "EXC", "IDCausaBaja", "EXCV")
        Dim bo As New RHOperarioExcedencia
        Guardar(bo, "IDOperario", op, "IDOpContrato", c, "IDEmpresa", Empresa, "IDExcedencia", "VOL", "NumExcedencia", 1, _
                "FechaInicio", #2/1/2023#, "FechaFinReal", #3/1/2023#, "Vigente", False)
        ' A leave in force where the others ended is accepted.
        Guardar(bo, "IDOperario", op, "IDOpContrato", c, "IDEmpresa", Empresa, "IDExcedencia", "VOL", "FechaInicio", #6/1/2024#, "Vigente", True)
        Dim info As BusinessData = bo.ApplyBusinessRule("IDOperario", op, New BusinessData, New BusinessData)
        Assert.AreEqual(2, info("NumExcedencia"), "numbered after the employee's highest")
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() _
            Guardar(bo, "IDOperario", op, "IDOpContrato", c, "IDEmpresa", Empresa, "IDExcedencia", "VOL", "FechaInicio", #7/1/2024#, "Vigente", True) _
        )
        StringAssert.Contains("Sólo puede haber una Excedencia vigente por Contrato.", Mensaje(ex))
    End Sub

    <Test()> Public Sub ElFinDeUnaExcedenciaSinReincorporacionDaDeBajaElContrato()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Modificar(New RHOperarioContrato(), c, "IDEstado", "EXC", "FechaBaja", #5/31/2024#, "IDTipoBaja", "EXC", "IDCausaBaja", "EXCV")
        Dim info As RHOperarioExcedencia.ADDExcedenciaInfo = Tarea(Of RHOperarioExcedencia.ADDExcedenciaInfo, RHOperarioExcedencia.ADDExcedenciaInfo)( _
            AddressOf RHOperarioExcedencia.ADDExcedencia, New RHOperarioExcedencia.ADDExcedenciaInfo(op, #6/1/2024#, "VOL"))
        Modificar(New RHOperarioExcedencia(), info.IDOpExcedencia, "FechaFinReal", #12/1/2024#, "Vigente", False)
        Dim fc As DataRow = FilaContrato(c)
        Assert.AreEqual("BAJA", fc("IDEstado"), "the default state of leave")
        Assert.AreEqual("FINEXC", fc("IDCausaBaja"), "the cause of the CBAJACONTR parameter")
        Assert.AreEqual("FIN", fc("IDTipoBaja"), "and its type of leave")
    End Sub

    <Test()> Public Sub LaReincorporacionVuelveAlAltaDesdeElDiaSiguiente()
        Dim op As String = Trabajador()
        Dim c As Integer = Contrato(op, #1/8/2024#)
        Modificar(New RHOperarioContrato(), c, "IDEstado", "EXC", "FechaBaja", #5/31/2024#, "IDTipoBaja", "EXC", "IDCausaBaja", "EXCV")
        Tarea(Of RHOperarioContrato.dataReincorporarOperario)(AddressOf RHOperarioContrato.Reincorporar, _
                                                             New RHOperarioContrato.dataReincorporarOperario(c, #11/30/2024#, Nothing, Nothing))
        Dim fc As DataRow = FilaContrato(c)
        Assert.AreEqual("ALTA", fc("IDEstado"))
        Assert.AreEqual(#12/1/2024#, fc("FechaIngreso"))
        Assert.IsTrue(fc.IsNull("FechaBaja"))
        Assert.IsTrue(fc.IsNull("IDCausaBaja"))
        Assert.AreEqual("ACT", FilaTrabajador(op)("IDSituacion"), "the employee is hired again")
    End Sub

    <Test()> Public Sub LosDiasDeITDeUnMesCuentanSusDosExtremos()
        Dim cerrada As String = Trabajador(), abierta As String = Trabajador()
        Contrato(cerrada, #1/8/2024#)
        Contrato(abierta, #1/8/2024#)
        Dim it As Integer = Baja(cerrada, #4/3/2024#)
        Modificar(New RHOperarioIT(), it, "FechaFinIT", #4/10/2024#, "IDTipoParte", "ALTA", "Abierta", False, "AltaIT", True)
        Baja(abierta, #3/20/2024#)

        Dim f As New Filter
        f.Add(New InListFilterItem("IDOperario", New String() {cerrada, abierta}, FilterType.String))
        Dim dt As DataTable = Tarea(Of RHOperarioIT.datainfoITs, DataTable)(AddressOf RHOperarioIT.GetITsMensuales, New RHOperarioIT.datainfoITs(4, 2024, f))
        Assert.AreEqual(8, dt.Select("IDOperario = '" & cerrada & "'")(0)("NumDiasMes"), "the 3rd to the 10th")
        Assert.AreEqual(30, dt.Select("IDOperario = '" & abierta & "'")(0)("NumDiasMes"), "still open: the whole past month")
    End Sub

    <Test()> Public Sub UnaITCerradaNoSeReabreSiElTrabajadorTieneOtraAbierta()
        Dim op As String = Trabajador()
        Contrato(op, #1/8/2024#)
        Dim primera As Integer = Baja(op, #2/1/2024#)
        Modificar(New RHOperarioIT(), primera, "FechaFinIT", #2/10/2024#, "IDTipoParte", "ALTA", "Abierta", False, "AltaIT", True)
        Baja(op, #4/2/2024#)
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Modificar(New RHOperarioIT(), primera, "Abierta", True))
        StringAssert.Contains("El Operario ya tiene una IT abierta.", Mensaje(ex))
        Assert.IsFalse(CBool(New RHOperarioIT().SelOnPrimaryKey(primera).Rows(0)("Abierta")))
    End Sub

End Class
