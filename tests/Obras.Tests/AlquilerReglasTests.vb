' The rules a rental's screen (003 OBALQUILER) calls as it calls them, with the context it gives them
' (TipoMnto 1): a work order ended only once nothing is left to ship or to come back; a project closed
' with its warehouse only once the warehouse holds no stock; a rate line's article with how it is
' rented. And a promotion unit's retained term (043 OBPROFICHA's payment schedule): what was given back
' of its advances when its sale was cancelled.
<TestFixture()> Public Class AlquilerReglasTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    ''' <summary>A delivery note of the rental's type (deposit A078DEP, return A078RET: db/app/seed/70_078_Alquiler.sql) with one line of the job.</summary>
    Private Shared Function Albaran(ByVal tipo As String, ByVal fecha As Date, ByVal idObra As Integer, ByVal idTrabajo As Integer, ByVal cantidad As Double) As Integer
        Dim id As Integer = NuevoID()
        Fila(New AlbaranVentaCabecera(), "IDAlbaran", id, "NAlbaran", "AV078-" & id, "FechaAlbaran", fecha, "IDTipoAlbaran", tipo, _
             "IDCliente", Cliente, "IDMoneda", "EUR", "CambioA", 1, "CambioB", 1, "Estado", 0)
        Fila(New AlbaranVentaLinea(), "IDLineaAlbaran", NuevoID(), "IDAlbaran", id, "IDObra", idObra, "IDTrabajo", idTrabajo, _
             "IDArticulo", "ALQ-AND", "DescArticulo", "Andamio tubular (alquiler)", "QServida", cantidad, "Precio", 4.5, "FechaAlquiler", fecha)
        Return id
    End Function

    ''' <summary>The delivery notes gone again, so that what the customer's rentals have to bill stays what the seeds give.</summary>
    Private Shared Sub BorrarAlbaranes(ByVal ids As List(Of Integer))
        If ids.Count = 0 Then Return
        Dim lista As String = String.Join(",", ids)
        Using TestSession.EnterCall()
            AdminData.Execute("DELETE FROM tbAlbaranVentaLinea WHERE IDAlbaran IN (" & lista & ")", ExecuteCommand.ExecuteNonQuery)
            AdminData.Execute("DELETE FROM tbAlbaranVentaCabecera WHERE IDAlbaran IN (" & lista & ")", ExecuteCommand.ExecuteNonQuery)
        End Using
    End Sub

    Private Shared Sub Guardar(ByVal dt As DataTable)
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
    End Sub

    <Test()> Public Sub UnaOrdenDeAlquilerNoTerminaConMaterialPorServirOPorVolver()
        Dim idObra As Integer = Obra(1)
        Dim idTrabajo As Integer = Trabajo(idObra, 1)
        Dim linea As Integer = NuevoID()
        Fila(New ObraMaterial(), "IDLineaMaterial", linea, "IDObra", idObra, "IDTrabajo", idTrabajo, "IDMaterial", "ALQ-AND", _
             "DescMaterial", "Andamio tubular (alquiler)", "QPrev", 5, "QServida", 3, "Estado", CInt(enumomEstado.omPendiente))
        Dim bo As New ObraTrabajo
        Dim contexto As New BusinessData
        contexto("TipoMnto") = CInt(enumTipoObra.Alquiler)
        Dim terminar As Func(Of DataRow) = Function() bo.ApplyBusinessRule("Estado", enumotEstado.Estado_Ejecutado, FilaTrabajo(idTrabajo), contexto)

        ' 2 of the 5 scaffolds not shipped yet.
        StringAssert.Contains("Materiales Pendientes de Servir o de ser Devueltos", Mensaje(Assert.Catch(Of Exception)(Sub() terminar())))

        ' All 5 shipped on a deposit note, and 3 back: 2 still out.
        Dim m As New ObraMaterial
        Dim dt As DataTable = m.SelOnPrimaryKey(linea)
        dt.Rows(0)("QServida") = 5
        Guardar(dt)
        Dim albaranes As New List(Of Integer)
        Try
            albaranes.Add(Albaran("A078DEP", #5/2/2024#, idObra, idTrabajo, 5))
            albaranes.Add(Albaran("A078RET", #5/9/2024#, idObra, idTrabajo, 3))
            StringAssert.Contains("Materiales Pendientes de Servir o de ser Devueltos", Mensaje(Assert.Catch(Of Exception)(Sub() terminar())))

            ' The last 2 back: the order ends.
            albaranes.Add(Albaran("A078RET", #5/10/2024#, idObra, idTrabajo, 2))
            Assert.AreEqual(CInt(enumotEstado.Estado_Ejecutado), CInt(terminar()("Estado")))
        Finally
            BorrarAlbaranes(albaranes)
        End Try
    End Sub

    <Test()> Public Sub UnProyectoSeCierraConSuAlmacenSoloSiNoTieneStock()
        Dim almacen As String = NuevoCodigo("A")
        Fila(New Almacen(), "IDAlmacen", almacen, "DescAlmacen", "Almacén de obra " & almacen, "Activo", True)
        Fila(New ArticuloAlmacen(), "IDArticulo", "ALQ-AND", "IDAlmacen", almacen, "StockFisico", 4)
        Dim idObra As Integer = Obra(1)
        Dim o As New ObraCabecera
        Dim dt As DataTable = o.SelOnPrimaryKey(idObra)
        dt.Rows(0)("IDAlmacen") = almacen
        Guardar(dt)

        StringAssert.Contains("todavía tiene Stock Físico", Mensaje(Assert.Catch(Of Exception)(Sub() o.ApplyBusinessRule("Estado", enumocEstado.enumClosed, FilaObra(idObra)))))
        Assert.IsTrue(CBool(New Almacen().SelOnPrimaryKey(almacen).Rows(0)("Activo")))

        ' The 4 units gone: closing dates the project and puts the warehouse out of use.
        Dim aa As New ArticuloAlmacen
        Dim st As DataTable = aa.Filter(New StringFilterItem("IDAlmacen", almacen))
        st.Rows(0)("StockFisico") = 0
        Guardar(st)
        Dim cerrado As DataRow = o.ApplyBusinessRule("Estado", enumocEstado.enumClosed, FilaObra(idObra))
        Assert.AreEqual(Today, cerrado("FechaFin"))
        Assert.IsFalse(CBool(New Almacen().SelOnPrimaryKey(almacen).Rows(0)("Activo")))
    End Sub

    <Test()> Public Sub UnaLineaDeTarifaTomaDelArticuloComoSeAlquila()
        Dim bo As New ObraTarifaAlquiler
        Dim dt As DataTable = bo.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDObra") = 97800200
        dr("Tipo") = CInt(otaTipo.Articulo)
        dt.Rows.Add(dr)
        ' The rental's customer and date, as its screen hands them to the rate lines' rules.
        Dim contexto As New BusinessData
        contexto("IDCliente") = Cliente
        contexto("Fecha") = #4/1/2024#
        contexto("TipoMnto") = CInt(enumTipoObra.Alquiler)
        Dim linea As BusinessData = bo.ApplyBusinessRule("IDArticulo", "ALQ-AND", New BusinessData(dr), contexto)
        Assert.AreEqual("Andamio tubular (alquiler)", linea("DescArticulo"))
        Assert.AreEqual(CInt(enumTipoFacturacionAlquiler.enumTFADiasNaturales), CInt(linea("TipoFactAlquiler")), "billed per natural day, as the article")
        Assert.IsFalse(CBool(linea("Especial")))
        Assert.IsFalse(CBool(linea("SinDtoEnAlquiler")))
        StringAssert.Contains("no existe", Mensaje(Assert.Catch(Of Exception)(Sub() bo.ApplyBusinessRule("IDArticulo", "NO-EXISTE-078", New BusinessData(dr), contexto))))
    End Sub

    <Test()> Public Sub UnPlazoRetenidoRetieneLoDevueltoDeLosAnticiposDelLocal()
        ' The seeded unit 4300301 (db/app/seed/50_043_ObraPromo.sql), its sale cancelled: 18000 of its
        ' advances given back on an invoiced cancellation due date.
        Dim clase As Integer = NuevoID()
        Fila(New ObraPromoClaseVencimiento(), "IDPromoClaseVencimiento", clase, "DescClaseVencimiento", "Anulación " & clase, "TipoVencimiento", CInt(enumcvTipoVencimiento.cvAnulacion))
        Dim vto As Integer = NuevoID()
        Fila(New ObraPromoLocalVencimiento(), "IDLocalVencimiento", vto, "IDObra", 4300100, "IDLocal", 4300301, "IDPromoClaseVencimiento", clase, _
             "DescVencimiento", "Anulación", "IDCliente", Cliente, "ImpVencimientoA", -18000, "Facturado", True)
        Try
            Dim bo As New ObraPromoVencimiento
            Dim dt As DataTable = bo.AddNew()
            Dim dr As DataRow = dt.NewRow()
            dr("IDLocal") = 4300301
            dr("TipoVencimiento") = CInt(enumcvTipoVencimiento.Retenido)
            dr("ImporteA") = 0
            dt.Rows.Add(dr)
            dr = bo.ApplyBusinessRule("IDPromoClaseVencimiento", clase, dr)
            Assert.AreEqual(18000, CDbl(dr("ImporteA")))
        Finally
            Dim v As New ObraPromoLocalVencimiento
            Dim dt As DataTable = v.SelOnPrimaryKey(vto)
            dt.Rows(0)("Facturado") = False
            Guardar(dt)
            v.Delete(v.SelOnPrimaryKey(vto))
        End Try
    End Sub

    <Test()> Public Sub UnLocalNuevoVendidoTomaLosCompradoresDelCliente()
        ' A new unit of the seeded promotion 4300100 sold to the client whose buyer is 4300401
        ' (db/app/seed/50_043_ObraPromo.sql), as its saving (ProcesoObraPromo.GenerarContratantes) treats it.
        Dim idLocal As Integer = NuevoID()
        Dim compradores As DataRow() = EnLlamada(Function(s)
                                                     Dim doc As New DocumentoObraPromo(4300100)
                                                     Dim dr As DataRow = doc.dtVentaLocal.NewRow()
                                                     dr("IDLocal") = idLocal
                                                     dr("IDCliente") = Cliente
                                                     doc.dtVentaLocal.Rows.Add(dr)
                                                     ProcessServer.ExecuteTask(Of DataDocRow)(AddressOf ProcesoObraPromo.GenerarContratantes, New DataDocRow(doc, dr), s)
                                                     Return doc.dtVentaClienteComprador.Select("IDLocal = " & idLocal)
                                                 End Function)
        Assert.AreEqual(1, compradores.Length)
        Assert.AreEqual(4300401, CInt(compradores(0)("IDComprador")))
    End Sub

End Class
