' 111 ActualizacionAlbaranCompra: the stock update of purchase delivery notes by note (AcAlbaranC,
' Compras > Albaranes) and by line (ActAlbaranCLinea), opened from their menu items in the Shell, over
' the seeded note AC-A111 (db/app/seed/50_111_ActualizacionAlbaranCompra.sql) and notes each test
' receives from an order of its own.
<TestFixture()> Public Class ActualizacionAlbaranCompraTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Sub Accion(ByVal form As Cyrinex.Expertis.Engine.UI.CIMnto, ByVal nombre As String)
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
        Pantallas.Responder(Sub() a.ActionSub.Invoke())
    End Sub

    ''' <summary>A note received from a new order of 6 units of the seeded article; its line.</summary>
    Private Shared Function NuevoAlbaran() As DataRow
        Dim log As AlbaranLogProcess = Recibir(NuevoPedido("A111PROV", "A111-ART", "A111ALM", "A111U", 6, 0.3), 6)
        Return New AlbaranCompraLinea().Filter(New NumberFilterItem("IDAlbaran", log.CreateData.CreatedElements(0).IDElement)).Rows(0)
    End Function

    <Test()> Public Sub AcAlbaranCMuestraLosAlbaranesSinActualizarYActualizaElStockDelMarcado()
        Dim linea As DataRow = NuevoAlbaran()
        Dim antes As Double = StockFisico("A111-ART", "A111ALM")
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("ACTALBC"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim albaranes As List(Of String) = Pantallas.Columna(form.Grid, "IDAlbaran")
            CollectionAssert.Contains(albaranes, "991111")
            form.Grid.CheckRecord(albaranes.IndexOf(CStr(linea("IDAlbaran"))))
            Accion(form, "Actualizar Stock")

            Assert.AreEqual(CInt(enumaclEstadoStock.aclActualizado), CInt(New AlbaranCompraLinea().SelOnPrimaryKey(linea("IDLineaAlbaran")).Rows(0)("EstadoStock")))
            Assert.AreEqual(antes + 6, StockFisico("A111-ART", "A111ALM"), 0.000001)
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDAlbaran"), CStr(linea("IDAlbaran")))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub ActAlbaranCLineaMuestraLasLineasSinActualizarYActualizaLaMarcada()
        Dim linea As DataRow = NuevoAlbaran()
        Dim antes As Double = StockFisico("A111-ART", "A111ALM")
        Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("ACTALBCLIN"), Cyrinex.Expertis.Engine.UI.CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Dim lineas As List(Of String) = Pantallas.Columna(form.Grid, "IDLineaAlbaran")
            CollectionAssert.Contains(lineas, "991112")
            form.Grid.CheckRecord(lineas.IndexOf(CStr(linea("IDLineaAlbaran"))))
            Accion(form, "Actualizar Stock")

            Assert.AreEqual(CInt(enumaclEstadoStock.aclActualizado), CInt(New AlbaranCompraLinea().SelOnPrimaryKey(linea("IDLineaAlbaran")).Rows(0)("EstadoStock")))
            Assert.AreEqual(antes + 6, StockFisico("A111-ART", "A111ALM"), 0.000001)
            Assert.AreEqual(CInt(enumaclEstadoStock.aclNoActualizado), CInt(New AlbaranCompraLinea().SelOnPrimaryKey(991112).Rows(0)("EstadoStock")), "Las no marcadas siguen sin actualizar")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
