' 005 Bodega: the cellar operations (Bodega > Operaciones), opened from their menu items on the operation
' control. OP098-1 (98_005) racked T25 of D005A and T24 of D005C into D005B; OPP098-1 is to rack T25 of
' D005A into D005E.
Partial Public Class BodegaMaestrosTests

    Private Function AbrirOperacion(ByVal [alias] As String, ByVal clave As String) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir([alias]), FormBase)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {clave}))
        Return form
    End Function

    ''' <summary>The real operation shows its origins and destination, and a change of its text is saved.</summary>
    <Test()> Public Sub OperacionMuestraSusVinosYLaGuarda()
        Dim form As SimpleMnto = AbrirOperacion("BDGOPERCN", "OP098-1")
        Try
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion)(form, "BdgCtrlOperacion1")
            CollectionAssert.AreEquivalent(New String() {"D005A", "D005C"}, Pantallas.Columna(ctrl.GridOrigen, "IDDeposito"))
            CollectionAssert.AreEqual(New String() {"D005B"}, Pantallas.Columna(ctrl.GridDestino, "IDDeposito"))
            form.CurrentRow("Texto") = "Trasiego revisado"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Trasiego revisado", New Cyrinex.Expertis.Business.Bodega.BdgOperacion().SelOnPrimaryKey("OP098-1").Rows(0)("Texto"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The planned operation shows its origin and destination, and a change of its text is saved.</summary>
    <Test()> Public Sub OperacionPlanificadaMuestraSusVinosYLaGuarda()
        Dim form As SimpleMnto = AbrirOperacion("BDGOPERCNPL", "OPP098-1")
        Try
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion)(form, "BdgCtrlOperacion1")
            CollectionAssert.AreEqual(New String() {"D005A"}, Pantallas.Columna(ctrl.GridOrigen, "IDDeposito"))
            CollectionAssert.AreEqual(New String() {"D005E"}, Pantallas.Columna(ctrl.GridDestino, "IDDeposito"))
            form.CurrentRow("Texto") = "Trasiego previsto"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Trasiego previsto", New Cyrinex.Expertis.Business.Negocio.BdgOperacionPlan().SelOnPrimaryKey("OPP098-1").Rows(0)("Texto"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The wine's grids show the charges of the destination line selected: T26's helper's hour.</summary>
    <Test()> Public Sub LasImputacionesDelVinoSonLasDelDestinoSeleccionado()
        Dim form As SimpleMnto = AbrirOperacion("BDGOPERCN", "OP098-1")
        Try
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion)(form, "BdgCtrlOperacion1")
            ctrl.GridDestino.Row = 0
            Application.DoEvents()
            CollectionAssert.AreEqual(New String() {"OP098A"}, Pantallas.Columna(Pantallas.Control(Of Grid)(form, "GrdOperacionVinoMOD"), "IDOperario"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' A new racking (B098PAN, 98_005_BodegaOperacionPantalla) typed on BDGOPERCN: the origin line D098P
    ''' takes its wine T98P (600 l), the destination D098Q (empty) takes the 600 l; saved, both lines bear the
    ''' operation's number, the new wine stands in D098Q made of T98P, and D098P is left empty.
    ''' </summary>
    <Test()> Public Sub OperacionNuevaLlevaElVinoDelOrigenAlDestino()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGOPERCN"), SimpleMnto)
        Try
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion)(form, "BdgCtrlOperacion1")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "NewRow"))
            Dim tipo As AdvSearch = Pantallas.Control(Of AdvSearch)(form, "AdvIDTipoOperacion")
            tipo.Text = "B098PAN"
            Pantallas.SinMensajes(Sub() Pantallas.Salir(tipo))
            form.CurrentRow("Fecha") = New Date(2026, 3, 2, 10, 0, 0)
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(ctrl.GridOrigen, -1, "IDDeposito", "D098P"))
            Dim origen As DataRow = CType(ctrl.GridOrigen.DataSource, DataTable).Rows(0)
            Assert.AreEqual(New Guid("c0980000-0000-0000-0000-0000000000a1"), origen("IDVino"))
            Assert.AreEqual("T98P", origen("Lote"))
            Assert.AreEqual(600, CDbl(origen("Cantidad")))
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(ctrl.GridDestino, -1, "IDDeposito", "D098Q"))
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(ctrl.GridDestino, 0, "Cantidad", "600"))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))

            Dim destino As DataRow = CType(ctrl.GridDestino.DataSource, DataTable).Rows(0)
            ' Both lines, origin and destination, are saved under the operation's number.
            Dim lineas As DataTable = New DataEngine().Filter("tbBdgOperacionVino", New StringFilterItem("NOperacion", form.CurrentRow("NOperacion")))
            CollectionAssert.AreEquivalent(New String() {"D098P", "D098Q"}, (From r As DataRow In lineas.Rows Select CStr(r("IDDeposito"))).ToList())
            Assert.AreEqual(600, CDbl(New BdgDepositoVino().SelOnPrimaryKey("D098Q", destino("IDVino")).Rows(0)("Cantidad")))
            Assert.AreEqual(600, CDbl(New BdgDeposito().SelOnPrimaryKey("D098Q").Rows(0)("Ocupacion")))
            Dim estructura As DataTable = New DataEngine().Filter("tbBdgVinoEstructura", New GuidFilterItem("IDVino", destino("IDVino")))
            Assert.AreEqual(origen("IDVino"), estructura.Rows(0)("IDVinoComponente"))
            Assert.AreEqual(0, CDbl(New BdgDeposito().SelOnPrimaryKey("D098P").Rows(0)("Ocupacion")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>On a new racking (B098PAN), a second origin line of D093C (the same tank, item and lot: C933) is refused.</summary>
    <Test()> Public Sub OperacionNuevaRechazaUnOrigenRepetido()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGOPERCN"), SimpleMnto)
        Try
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion)(form, "BdgCtrlOperacion1")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "NewRow"))
            Dim tipo As AdvSearch = Pantallas.Control(Of AdvSearch)(form, "AdvIDTipoOperacion")
            tipo.Text = "B098PAN"
            Pantallas.SinMensajes(Sub() Pantallas.Salir(tipo))
            form.CurrentRow("Fecha") = New Date(2026, 3, 2, 10, 0, 0)
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(ctrl.GridOrigen, -1, "IDDeposito", "D093C"))
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Escribir(ctrl.GridOrigen, -1, "IDDeposito", "D093C"))
            CollectionAssert.Contains(textos, "Ya hay un Origen con este Depósito, Artículo y Lote.")
            Assert.AreEqual(1, CType(ctrl.GridOrigen.DataSource, DataTable).Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
