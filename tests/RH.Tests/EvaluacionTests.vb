' Rules of the evaluation of the employees, their training and their medical file (082): a grouping
' given to a company brings down to it its factor types, their factors and the factors' values; an
' employee's evaluation gets a line for each value of the company and is numbered per employee; a
' training action takes its order within its group and year and adds up its costs; an employee has one
' medical file.
<TestFixture()> Public Class EvaluacionTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub UnaAgrupacionDadaAUnaEmpresaLeCopiaSusFactoresYValores()
        Dim agrup As String = NuevoCodigo("G", 4), tipo As String = NuevoCodigo("TF"), factor As String = NuevoCodigo("F")
        Dim empresa As String = NuevoCodigo("EM")
        Insertar(New RHEmpresa(), "IDEmpresa", empresa, "DescEmpresa", "Empresa " & empresa)
        Guardar(New RHEvalAgrup(), "IDEvalAgrup", agrup, "DescEvalAgrup", "Competencias", "Orden", 1)
        Guardar(New RHEvalTipoFactor(), "IDTipoFactor", tipo, "IDEvalAgrup", agrup, "DescTipoFactor", "Técnicos", "Orden", 1)
        Guardar(New RHEvalFactor(), "IDFactor", factor, "IDTipoFactor", tipo, "DescFactor", "Calidad", "Orden", 1)
        Guardar(New RHEvalValor(), "IDFactor", factor, "DescValor", "Bajo", "Orden", 1, "Factor", 1)
        Guardar(New RHEvalValor(), "IDFactor", factor, "DescValor", "Alto", "Orden", 2, "Factor", 3)

        Guardar(New RHEvalAgrupEmpresa(), "IDEmpresa", empresa, "IDEvalAgrup", agrup)

        Dim deEmpresa As New StringFilterItem("IDEmpresa", empresa)
        Assert.AreEqual(1, New RHEvalTipoFactorEmpresa().Filter(deEmpresa).Rows.Count)
        Assert.AreEqual(factor, New RHEvalFactorEmpresa().Filter(deEmpresa).Rows(0)("IDFactor"))
        Assert.AreEqual(2, New RHEvalValorEmpresa().Filter(deEmpresa).Rows.Count)

        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(New RHEvalAgrupEmpresa(), "IDEmpresa", empresa, "IDEvalAgrup", agrup))
        StringAssert.Contains("Ya existe esa Agrupación, con esa Empresa, en la base de datos.", Mensaje(ex))

        Dim op As String = Trabajador()
        Dim primera As New RHEvalOperario.dataNuevaEvaluacion(op, empresa, Seccion)
        Tarea(Of RHEvalOperario.dataNuevaEvaluacion)(AddressOf RHEvalOperario.NuevaEvaluacion, primera)
        Tarea(Of RHEvalOperario.dataNuevaEvaluacion)(AddressOf RHEvalOperario.NuevaEvaluacion, New RHEvalOperario.dataNuevaEvaluacion(op, empresa, Seccion))
        Dim evs As DataTable = New RHEvalOperario().Filter(New StringFilterItem("IDOperario", op), "NEvaluacion")
        Assert.AreEqual(2, evs.Rows.Count)
        Assert.AreEqual(1, evs.Rows(0)("NEvaluacion"))
        Assert.AreEqual(2, evs.Rows(1)("NEvaluacion"), "numbered after the employee's earlier ones")
        Assert.AreEqual(2, New RHEvalOperarioLinea().Filter(New NumberFilterItem("IDEvaluacion", evs.Rows(0)("IDEvaluacion"))).Rows.Count, _
                        "a line per value of the company")

        Dim bo As New RHEvalAgrupEmpresa
        bo.Delete(bo.SelOnPrimaryKey(empresa, agrup))
        Assert.AreEqual(0, New RHEvalTipoFactorEmpresa().Filter(deEmpresa).Rows.Count, "taking the grouping away takes its copies")
        Assert.AreEqual(0, New RHEvalValorEmpresa().Filter(deEmpresa).Rows.Count)
    End Sub

    <Test()> Public Sub UnaAccionFormativaTomaSuOrdenEnElGrupoYAñoYSumaSusCostes()
        Dim grupo As String = NuevoCodigo("GF")
        Insertar(New RHGrupoFormacion(), "IdGrupoFormacion", grupo, "DescGrupoFormacion", "Grupo " & grupo)
        Dim bo As New RHAccionFormacion
        Guardar(bo, "IdGrupoFormacion", grupo, "Año", 2024, "DescAccion", "Primera")
        Guardar(bo, "IdGrupoFormacion", grupo, "Año", 2024, "DescAccion", "Segunda")
        Guardar(bo, "IdGrupoFormacion", grupo, "Año", 2025, "DescAccion", "Otro año")
        Dim dt As DataTable = bo.Filter(New StringFilterItem("IdGrupoFormacion", grupo), "Año, IdOrden")
        CollectionAssert.AreEqual(New Integer() {1, 2, 1}, dt.AsEnumerable().Select(Function(r) CInt(r("IdOrden"))).ToArray())

        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(bo, "IdGrupoFormacion", grupo, "DescAccion", "Sin año"))
        StringAssert.Contains("El año es un dato obligatorio", Mensaje(ex))

        Dim fila As New BusinessData
        fila = bo.ApplyBusinessRule("CosteFormador", 100.0, fila, New BusinessData)
        fila = bo.ApplyBusinessRule("CosteMateriales", 50.0, fila, New BusinessData)
        Assert.AreEqual(150, fila("CosteTotal"), "an empty cost counts as 0")
    End Sub

    <Test()> Public Sub UnTrabajadorTieneUnaSolaFichaMedica()
        Dim op As String = Trabajador()
        Guardar(New RHFichaMedica(), "IDOperario", op, "GrupoSanguineo", "0-")
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() Guardar(New RHFichaMedica(), "IDOperario", op))
        StringAssert.Contains("ya tiene creada la ficha médica.", Mensaje(ex))
    End Sub


    <Test()> Public Sub CopiarLaEvaluacionDeOtroOficioNoLaMezclaConLaQueTenia()
        Dim origen As String = NuevoCodigo("O", 6), destino As String = NuevoCodigo("D", 6)
        For Each oficio As String In {origen, destino}
            Dim rev As Integer = NuevoID()
            Insertar(New RHEvaluacionOficioRevision(), "IDEvaluacionRev", rev, "IDEmpresa", Empresa, "IDSeccion", Seccion, "IDOficio", oficio, "NumRev", 1)
            Insertar(New RHEvaluacionOficioDetalle(), "IDEvaluacionDetalle", NuevoID(), "IDEvaluacionRev", rev, "Descripcion", "Riesgo de " & oficio)
            Insertar(New RHSeccionOficio(), "IDEmpresa", Empresa, "IDSeccion", Seccion, "IDOficio", oficio, "IDEvalRevUltima", rev)
        Next

        Tarea(Of ProcesosEvaluacionRiesgos.dataCopiarRevision)(AddressOf ProcesosEvaluacionRiesgos.CopiarRevision, _
            New ProcesosEvaluacionRiesgos.dataCopiarRevision(Empresa, Seccion, origen, Empresa, Seccion, destino, 2))
        Dim ultima As Object = New RHSeccionOficio().GetItemRow(Empresa, Seccion, destino)("IDEvalRevUltima")
        Dim riesgos As DataTable = New RHEvaluacionOficioDetalle().Filter(New NumberFilterItem("IDEvaluacionRev", ultima))
        CollectionAssert.AreEqual({"Riesgo de " & origen}, riesgos.AsEnumerable().Select(Function(r) CStr(r("Descripcion"))).ToArray())
    End Sub
End Class
