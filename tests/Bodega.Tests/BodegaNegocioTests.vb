' 064 Bodega and 065 BodegaModelos (business): the vintage split of a wine entry (its vintage must
' exist; a share given as a percentage or as a quantity of the entry's quantity gives the other), a
' declaration line's movement type gives its class of movement, and the alcoholic strength assigned
' to the models' items is kept under the characteristic the winery's parameters name.
<TestFixture()> Public Class BodegaNegocioTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    <Test()> Public Sub LaAnadaDeUnaEntradaEsObligatoriaYDebeExistir()
        Dim bo As New BdgEntradaVinoAnada
        Dim validar = Sub(idAnada As Object)
                          Dim dt As DataTable = bo.AddNew()
                          Dim r As DataRow = dt.NewRow
                          r("NEntrada") = 1
                          r("IDAnada") = idAnada
                          dt.Rows.Add(r)
                          bo.Validate(dt)
                      End Sub
        Dim ex As Exception = Assert.Catch(Sub() validar(DBNull.Value))
        StringAssert.Contains("Introduce la añada", ex.Message)
        ex = Assert.Catch(Sub() validar("1899"))
        StringAssert.Contains("1899", ex.Message)
        Assert.DoesNotThrow(Sub() validar("2024"))
    End Sub

    <Test()> Public Sub ElPorcentajeYLaCantidadDeUnaAnadaSeRepartenSobreLaCantidadDeLaEntrada()
        Dim bo As New BdgEntradaVinoAnada
        Dim entrada As New BusinessData
        entrada("Cantidad") = 1000
        Dim linea As New BusinessData
        linea("IDAnada") = "2024"
        linea("Porcentaje") = 0
        linea("Cantidad") = 0
        linea = bo.ApplyBusinessRule("Porcentaje", 25, linea, entrada)
        Assert.AreEqual(250, CDbl(linea("Cantidad")), "25 % of 1000")
        linea = bo.ApplyBusinessRule("Cantidad", 400, linea, entrada)
        Assert.AreEqual(40, CDbl(linea("Porcentaje")), "400 of 1000")
    End Sub

    <Test()> Public Sub ElTipoDeMovimientoDeUnaLineaDeDeclaracionDaSuClaseDeMovimiento()
        Dim bo As New Cyrinex.Expertis.Business.BodegaModelos.BdgDeclaracionLineaRegEntradasSalidasVino
        Dim linea As New BusinessData
        linea("IDModelo") = "M550"
        linea("IDModeloTipoMovimiento") = DBNull.Value
        linea("ClaseMovimiento") = DBNull.Value
        linea = bo.ApplyBusinessRule("IDModeloTipoMovimiento", "S01", linea, New BusinessData)
        Assert.AreEqual(1, CInt(linea("ClaseMovimiento")))
    End Sub

    <Test()> Public Sub ElGradoAlcoholicoSeGuardaEnLaCaracteristicaDeLosParametros()
        Dim articulo As String = "V65" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Dim asignar = Function(grado As Double) As LogProcess
                          Return Cyrinex.Expertis.Business.BodegaModelos.BdgArticuloModelo.AsignarGradoAlcoholico( _
                              New Cyrinex.Expertis.Business.BodegaModelos.BdgArticuloModelo.DataAsignarGradoAlcoholico(grado, New List(Of Object) From {articulo}), New ServiceProvider)
                      End Function
        Dim log As LogProcess = asignar(12.5)
        Assert.AreEqual(0, log.Errors.Length)
        Dim dt As DataTable = New ArticuloCaracteristica().SelOnPrimaryKey(articulo, "GRADO")
        Assert.AreEqual(12.5, CDbl(dt.Rows(0)("Valor")))
        log = asignar(13)
        Assert.AreEqual(0, log.Errors.Length, "an item that has it already gets it changed")
        Assert.AreEqual(13, CDbl(New ArticuloCaracteristica().SelOnPrimaryKey(articulo, "GRADO").Rows(0)("Valor")))
        Dim sinGrado As LogProcess
        Using TestSession.EnterCall()
            sinGrado = Cyrinex.Expertis.Business.BodegaModelos.BdgArticuloModelo.AsignarGradoAlcoholico( _
            New Cyrinex.Expertis.Business.BodegaModelos.BdgArticuloModelo.DataAsignarGradoAlcoholico(0, New List(Of Object)), New ServiceProvider)
        End Using
        Assert.AreEqual(1, sinGrado.Errors.Length, "no items: refused")
    End Sub

End Class
