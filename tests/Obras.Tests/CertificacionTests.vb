' Certifications of a project (ObraCertificacionTrabajo, ObraCertificacion): whichever of the quantity of
' the period, its percentage, the quantity to date or the percentage to date is typed gives the other
' three over the job's planned quantity and what the earlier certifications of the job certified; the
' total multiplies the quantity by its measures; a certification is accepted in order, goes back to
' pending only while no later one is accepted, and is deleted only while pending; a new certification
' has a line for each job with what was certified before it.
<TestFixture()> Public Class CertificacionTests

    Private Obra As Integer
    Private Trab As Integer
    Private CertAnterior As Integer
    Private CertActual As Integer

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    ''' <summary>A job with 200 planned and an earlier certification of 50 of it; the current certification after it.</summary>
    <SetUp()> Public Sub Preparar()
        Obra = Datos.Obra()
        Trab = Trabajo(Obra, 200)
        CertAnterior = Certificacion(Obra, 1)
        LineaCertificacion(CertAnterior, Obra, Trab, 200, 50)
        CertActual = Certificacion(Obra, 2)
    End Sub

    Private Function Linea() As BusinessData
        Dim fila As New BusinessData
        fila("IDObra") = Obra
        fila("IDTrabajo") = Trab
        fila("IDCertificacion") = CertActual
        fila("QPI") = DBNull.Value
        fila("PIPorc") = DBNull.Value
        fila("PIOrigen") = DBNull.Value
        fila("PIPorcOrigen") = DBNull.Value
        fila("Largo") = DBNull.Value
        fila("Alto") = DBNull.Value
        fila("Ancho") = DBNull.Value
        fila("Total") = DBNull.Value
        Return fila
    End Function

    Private Function Contexto(Optional ByVal qPrev As Double = 200) As BusinessData
        Dim ctx As New BusinessData
        ctx("QPrev") = qPrev
        Return ctx
    End Function

    <Test()> Public Sub LaCantidadDelPeriodoDaSuPorcentajeYLoCertificadoAOrigen()
        Dim fila As BusinessData = New ObraCertificacionTrabajo().ApplyBusinessRule("QPI", 30, Linea(), Contexto())
        Assert.AreEqual(30, CDbl(fila("QPI")))
        Assert.AreEqual(15, CDbl(fila("PIPorc")), 0.000001, "30 of 200")
        Assert.AreEqual(80, CDbl(fila("PIOrigen")), 0.000001, "50 before and 30 now")
        Assert.AreEqual(40, CDbl(fila("PIPorcOrigen")), 0.000001)
        Assert.AreEqual(30, CDbl(fila("Total")), 0.000001, "no measures: the quantity")
    End Sub

    <Test()> Public Sub ElPorcentajeDelPeriodoDaLaCantidad()
        Dim fila As BusinessData = New ObraCertificacionTrabajo().ApplyBusinessRule("PIPorc", 15, Linea(), Contexto())
        Assert.AreEqual(30, CDbl(fila("QPI")), 0.000001)
        Assert.AreEqual(80, CDbl(fila("PIOrigen")), 0.000001)
        Assert.AreEqual(40, CDbl(fila("PIPorcOrigen")), 0.000001)
    End Sub

    <Test()> Public Sub ElPorcentajeAOrigenDaLaCantidadDelPeriodoMenosLoCertificadoAntes()
        Dim fila As BusinessData = New ObraCertificacionTrabajo().ApplyBusinessRule("PIPorcOrigen", 40, Linea(), Contexto())
        Assert.AreEqual(80, CDbl(fila("PIOrigen")), 0.000001)
        Assert.AreEqual(30, CDbl(fila("QPI")), 0.000001)
        Assert.AreEqual(15, CDbl(fila("PIPorc")), 0.000001)
        Assert.AreEqual(30, CDbl(fila("Total")), 0.000001)
    End Sub

    <Test()> Public Sub LaCantidadAOrigenDaLaDelPeriodoYLosPorcentajes()
        Dim fila As BusinessData = New ObraCertificacionTrabajo().ApplyBusinessRule("PIOrigen", 80, Linea(), Contexto())
        Assert.AreEqual(30, CDbl(fila("QPI")), 0.000001)
        Assert.AreEqual(15, CDbl(fila("PIPorc")), 0.000001)
        Assert.AreEqual(40, CDbl(fila("PIPorcOrigen")), 0.000001)
    End Sub

    <Test()> Public Sub SoloCuentanLasCertificacionesAnterioresDelTrabajoYConTipoLasDeSuTipo()
        ' Before the one being typed: a production certification of the job (20) and another job's
        ' line (7); after it, a client certification of the job (100).
        Dim deProduccion As Integer = Certificacion(Obra, 1, 2)
        LineaCertificacion(deProduccion, Obra, Trab, 200, 20, 2)
        LineaCertificacion(CertAnterior, Obra, Trabajo(Obra, 10), 10, 7)
        Dim actual As Integer = Certificacion(Obra, 3)
        Dim posterior As Integer = Certificacion(Obra, 4)
        LineaCertificacion(posterior, Obra, Trab, 200, 100)

        Dim bo As New ObraCertificacionTrabajo
        Dim fila As BusinessData = Linea()
        fila("IDCertificacion") = actual
        fila = bo.ApplyBusinessRule("QPI", 10, fila, Contexto())
        Assert.AreEqual(80, CDbl(fila("PIOrigen")), 0.000001, "without a type: 50 + 20 before, and 10 now")

        Dim ctx As BusinessData = Contexto()
        ctx("IDTipoCertificacion") = 1
        fila = Linea()
        fila("IDCertificacion") = actual
        fila = bo.ApplyBusinessRule("QPI", 10, fila, ctx)
        Assert.AreEqual(60, CDbl(fila("PIOrigen")), 0.000001, "the client certifications only: 50 before, and 10 now")
    End Sub

    <Test()> Public Sub UnValorBorradoNoTocaLoDemas()
        Dim bo As New ObraCertificacionTrabajo
        Dim fila As BusinessData = bo.ApplyBusinessRule("QPI", 30, Linea(), Contexto())
        fila = bo.ApplyBusinessRule("QPI", DBNull.Value, fila, Contexto())
        Assert.IsTrue(IsDBNull(fila("QPI")), "the value typed, empty")
        Assert.AreEqual(15, CDbl(fila("PIPorc")), 0.000001, "kept")
        Assert.AreEqual(80, CDbl(fila("PIOrigen")), 0.000001, "kept")
        Assert.AreEqual(30, CDbl(fila("Total")), 0.000001, "kept")
    End Sub

    <Test()> Public Sub LasMedidasMultiplicanElTotalYUnaVaciaOCeroCuentaComoUno()
        Dim fila As BusinessData = Linea()
        fila("Largo") = 2
        fila("Ancho") = 0.5
        fila("Alto") = 0
        fila = New ObraCertificacionTrabajo().ApplyBusinessRule("QPI", 3, fila, Contexto())
        Assert.AreEqual(3, CDbl(fila("Total")), 0.000001, "3 x 2 x 1 x 0.5")
    End Sub

    <Test()> Public Sub UnaMedidaTecleadaEnLaMedicionMultiplicaSuTotal()
        Dim fila As BusinessData = Linea()
        fila("QPI") = 30
        fila = New ObraCertificacionMedicion().ApplyBusinessRule("Largo", 2, fila, Contexto())
        Assert.AreEqual(60, CDbl(fila("Total")), 0.000001, "30 x 2 x 1 x 1")
    End Sub

    <Test()> Public Sub SinCantidadPrevistaNoSeCalculaNada()
        Dim fila As BusinessData = New ObraCertificacionTrabajo().ApplyBusinessRule("QPI", 30, Linea(), Contexto(0))
        Assert.AreEqual(30, CDbl(fila("QPI")), "the value typed")
        Assert.IsTrue(IsDBNull(fila("PIPorc")))
        Assert.IsTrue(IsDBNull(fila("PIOrigen")))
        Assert.IsTrue(IsDBNull(fila("Total")))
    End Sub

    <Test()> Public Sub UnaCertificacionSeAceptaSoloConLasAnterioresAceptadas()
        Dim bo As New ObraCertificacion
        Dim dt As DataTable = bo.SelOnPrimaryKey(CertActual)
        dt.Rows(0)("Estado") = enumEstadoCertificacion.enCertAceptada
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() bo.Validate(dt))
        StringAssert.Contains("Primero debe aceptar las certificaciones anteriores", Mensaje(ex))

        Dim anterior As DataTable = bo.SelOnPrimaryKey(CertAnterior)
        anterior.Rows(0)("Estado") = enumEstadoCertificacion.enCertAceptada
        bo.Validate(anterior)
        bo.Update(anterior)
        bo.Validate(dt)
    End Sub

    <Test()> Public Sub NoVuelveAPendienteConOtraPosteriorAceptada()
        Dim bo As New ObraCertificacion
        Dim anterior As DataTable = bo.SelOnPrimaryKey(CertAnterior)
        anterior.Rows(0)("Estado") = enumEstadoCertificacion.enCertAceptada
        bo.Update(anterior)
        Dim actual As DataTable = bo.SelOnPrimaryKey(CertActual)
        actual.Rows(0)("Estado") = enumEstadoCertificacion.enCertAceptada
        bo.Update(actual)

        anterior = bo.SelOnPrimaryKey(CertAnterior)
        anterior.Rows(0)("Estado") = enumEstadoCertificacion.enCertPendiente
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() bo.Validate(anterior))
        StringAssert.Contains("Existen Certificaciones posteriores aceptadas", Mensaje(ex))
        ' The last one can go back.
        actual.Rows(0)("Estado") = enumEstadoCertificacion.enCertPendiente
        bo.Validate(actual)
    End Sub

    <Test()> Public Sub SoloSeBorraUnaCertificacionPendienteYSeLlevaSusLineas()
        Dim bo As New ObraCertificacion
        Dim aceptada As Integer = Certificacion(Obra, 5, 1, enumEstadoCertificacion.enCertAceptada)
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() bo.Delete(bo.SelOnPrimaryKey(aceptada)))
        StringAssert.Contains("Sólo se pueden borrar Certificaciones en estado Pendiente", Mensaje(ex))

        bo.Delete(bo.SelOnPrimaryKey(CertAnterior))
        Assert.AreEqual(0, bo.SelOnPrimaryKey(CertAnterior).Rows.Count)
        Assert.AreEqual(0, New ObraCertificacionTrabajo().Filter(New NumberFilterItem("IDCertificacion", CertAnterior)).Rows.Count)
        Assert.AreEqual(1, bo.SelOnPrimaryKey(aceptada).Rows.Count)
    End Sub

    <Test()> Public Sub UnaCertificacionNuevaTieneUnaLineaPorTrabajoConLoCertificadoAntes()
        Dim otro As Integer = Trabajo(Obra, 10)
        Dim datos As New ObraCertificacion.dataNuevaCertificacion(Obra, 3, Today, "Certificación 3", enumEstadoCertificacion.enCertPendiente, 1)
        Tarea(Of ObraCertificacion.dataNuevaCertificacion)(AddressOf ObraCertificacion.NuevaCertificacion, datos)

        Dim f As New Filter
        f.Add(New NumberFilterItem("IDObra", Obra))
        f.Add(New NumberFilterItem("NCertificacion", 3))
        Dim cab As DataTable = New ObraCertificacion().Filter(f)
        Assert.AreEqual(1, cab.Rows.Count)
        Assert.AreEqual(CInt(enumEstadoCertificacion.enCertPendiente), CInt(cab.Rows(0)("Estado")))
        Dim lineas As DataTable = New ObraCertificacionTrabajo().Filter(New NumberFilterItem("IDCertificacion", cab.Rows(0)("IDCertificacion")), "IDTrabajo")
        Assert.AreEqual(2, lineas.Rows.Count)
        Dim l As DataRow = lineas.Select("IDTrabajo = " & Trab)(0)
        Assert.AreEqual(0, CDbl(l("QPI")))
        Assert.AreEqual(200, CDbl(l("QPrev")))
        Assert.AreEqual(50, CDbl(l("PIOrigen")), 0.000001)
        Assert.AreEqual(25, CDbl(l("PIPorcOrigen")), 0.000001)
        Assert.AreEqual(0, CDbl(lineas.Select("IDTrabajo = " & otro)(0)("PIOrigen")))
    End Sub

End Class
