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

End Class
