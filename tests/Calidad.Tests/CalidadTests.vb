' Quality (067 Calidad): a supplier incident (its number, its costs and demerits as it starts, the
' demerits it passes to the ratings of its purchase delivery line), the acceptance of an inspected
' delivery line by the bands of its criterion (within a band its demerit, above the last one
' rejected; accepted or rejected by hand), the criteria themselves, and the calibration of an
' instrument (the report's number, the next calibration due by its period when the last report was
' accepted, at once when it was not).
<TestFixture()> Public Class CalidadTests

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        MonedaInterna()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    ''' <summary>A criterion of the kind, its bands (Hasta, demerit) and its demerits for accepted and rejected.</summary>
    Private Function Criterio(ByVal tipo As enumCriteriosCalidad, ByVal correcto As Integer, ByVal incorrecto As Integer, ByVal ParamArray bandas() As Double) As Integer
        Dim id As Integer = NuevoID()
        Insertar(New CriterioValoracion(), "IDCriterio", id, "DescCriterio", "Criterio " & id, "TipoCriterio", tipo, "Sistema", False, _
                 "IDDemeritoCorrecto", correcto, "IDDemeritoIncorrecto", incorrecto)
        ' AsignarValoresVacios makes every new criterion undefined; the kind is given after.
        Dim dt As DataTable = New CriterioValoracion().SelOnPrimaryKey(id)
        dt.Rows(0)("TipoCriterio") = tipo
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
        For i As Integer = 0 To bandas.Length - 1 Step 2
            Insertar(New CriterioValoracionLinea(), "IDLineaCriterio", NuevoID(), "IDCriterio", id, "Hasta", bandas(i), "IDDemerito", CInt(bandas(i + 1)))
        Next
        Return id
    End Function

    ''' <summary>A purchase delivery line of the supplier.</summary>
    Private Function LineaAlbaranCompra(ByVal proveedor As String) As Integer
        Dim alb As Integer = NuevoID()
        Insertar(New AlbaranCompraCabecera(), "IDAlbaran", alb, "NAlbaran", "AC" & alb, "FechaAlbaran", Today, "IDProveedor", proveedor, "IDMoneda", Moneda)
        Dim lin As Integer = NuevoID()
        Insertar(New AlbaranCompraLinea(), "IDLineaAlbaran", lin, "IDAlbaran", alb, "IDArticulo", "X", "QServida", 10)
        Return lin
    End Function

    Private Function Valoracion(ByVal linea As Integer, ByVal criterio As Integer) As Integer
        Dim id As Integer = NuevoID()
        Insertar(New Cyrinex.Expertis.Business.Calidad.AlbaranCompraValoracion(), "IDValoracion", id, "IDLineaAlbaran", linea, "IDCriterio", criterio)
        Return id
    End Function

    <Test()> Public Sub UnaIncidenciaNuevaEmpiezaSinCostesEnSuLocalizacionYConElDemeritoMinimo()
        Dim dt As DataTable = Ficha(New IncidenciaProveedor())
        Dim r As DataRow = dt.Rows(0)
        Assert.AreEqual("INC", r("IDContador"), "the default counter")
        Assert.AreEqual("ALM", r("IDLocalizacion"), "the default localization (CALDEFLOC)")
        Assert.AreEqual(Today, r("FechaIncidencia"))
        For Each coste As String In New String() {"QPieza", "PrecioPieza", "QTiempoRecuperacion", "PrecioRecuperacion", "QTiempoSeleccion", _
                                                 "PrecioSeleccion", "CosteTransporte", "OtrosCostes"}
            Assert.AreEqual(0, r(coste), coste)
        Next
        Assert.AreEqual(1, r("IDDemerito"), "the least demerit (CALDEM)")
        Assert.AreEqual(1, r("IDDemeritoReactividad"))
    End Sub

    <Test()> Public Sub UnaIncidenciaTomaSuNumeroYPasaSusDemeritosALasValoracionesDeSuLinea()
        Dim proveedor As String = NuevoCodigo("P")
        Insertar(New Proveedor(), "IDProveedor", proveedor, "DescProveedor", "Proveedor " & proveedor, "IDMoneda", Moneda)
        Dim linea As Integer = LineaAlbaranCompra(proveedor)
        Dim valor As Integer = Valoracion(linea, Criterio(enumCriteriosCalidad.Valoracion, 1, 20))
        Dim reactividad As Integer = Valoracion(linea, Criterio(enumCriteriosCalidad.Reactividad, 1, 20))
        Dim otra As Integer = Valoracion(linea, Criterio(enumCriteriosCalidad.Demerito, 1, 20))

        Dim dt As DataTable = Ficha(New IncidenciaProveedor(), "IDProveedor", proveedor, "IDLineaAlbaran", linea, "IDDemerito", 10, "IDDemeritoReactividad", 5, _
                                    "QRechazada", 4, "PrecioPieza", 12.5, "QPieza", 4)
        GuardarTabla(GetType(IncidenciaProveedor).Name, dt)

        Dim inc As DataTable = New IncidenciaProveedor().Filter(New StringFilterItem("IDProveedor", proveedor))
        Assert.AreEqual(1, inc.Rows.Count)
        StringAssert.StartsWith("INC", CStr(inc.Rows(0)("IDIncidencia")), "numbered by the incidents' counter")
        Assert.AreEqual(12.5, inc.Rows(0)("PrecioPieza"))
        Dim acv As New Cyrinex.Expertis.Business.Calidad.AlbaranCompraValoracion
        Assert.AreEqual(10, acv.SelOnPrimaryKey(valor).Rows(0)("IDDemerito"), "the valuation's demerit")
        Assert.AreEqual(5, acv.SelOnPrimaryKey(reactividad).Rows(0)("IDDemerito"), "the reactivity's")
        Assert.IsTrue(IsDBNull(acv.SelOnPrimaryKey(otra).Rows(0)("IDDemerito")), "other criteria are left alone")
    End Sub

    <Test()> Public Sub LaDiferenciaInspeccionadaCaeEnUnaBandaOQuedaRechazada()
        Dim criterio As Integer = Me.Criterio(enumCriteriosCalidad.CriterioManual, 1, 20, 5, 1, 10, 5, 20, 10)
        Dim bo As New Cyrinex.Expertis.Business.Calidad.AlbaranCompraValoracion
        Dim fila = Function(diferencia As Double) As BusinessData
                       Dim b As New BusinessData
                       b("IDCriterio") = criterio
                       b("IDDemerito") = DBNull.Value
                       b("Correcto") = DBNull.Value
                       b("Diferencia") = diferencia
                       Return bo.ApplyBusinessRule("Diferencia", diferencia, b, New BusinessData)
                   End Function
        Assert.AreEqual(1, fila(3)("IDDemerito"), "below the first band: the first")
        Assert.AreEqual(1, fila(7)("IDDemerito"), "from 5 up to 10: the first band's")
        Assert.AreEqual(5, fila(12)("IDDemerito"), "from 10 up to 20: the second's")
        Assert.AreEqual(10, fila(20)("IDDemerito"), "the last band's limit itself")
        Assert.IsTrue(CBool(fila(12)("Correcto")), "accepted")
        Dim rechazada As BusinessData = fila(25)
        Assert.AreEqual(20, rechazada("IDDemerito"), "above the last band: the rejected demerit")
        Assert.IsFalse(CBool(rechazada("Correcto")))
    End Sub

    <Test()> Public Sub UnaDiferenciaNuevaDaSuBandaAunqueLaFilaTrajeraOtra()
        Dim criterio As Integer = Me.Criterio(enumCriteriosCalidad.CriterioManual, 1, 20, 5, 1, 10, 5)
        Dim b As New BusinessData
        b("IDCriterio") = criterio
        b("IDDemerito") = DBNull.Value
        b("Correcto") = DBNull.Value
        b("Diferencia") = 3
        b = New Cyrinex.Expertis.Business.Calidad.AlbaranCompraValoracion().ApplyBusinessRule("Diferencia", 25, b, New BusinessData)
        Assert.AreEqual(20, b("IDDemerito"), "the band of the new difference, not of the one the row had")
        Assert.IsFalse(CBool(b("Correcto")))
    End Sub

    <Test()> Public Sub AceptarORechazarAManoDaElDemeritoDelCriterio()
        Dim criterio As Integer = Me.Criterio(enumCriteriosCalidad.CriterioManual, 1, 20)
        Dim bo As New Cyrinex.Expertis.Business.Calidad.AlbaranCompraValoracion
        Dim b As New BusinessData
        b("IDCriterio") = criterio
        b("IDDemerito") = DBNull.Value
        b = bo.ApplyBusinessRule("Correcto", False, b, New BusinessData)
        Assert.AreEqual(20, b("IDDemerito"))
        b = bo.ApplyBusinessRule("Correcto", True, b, New BusinessData)
        Assert.AreEqual(1, b("IDDemerito"))
    End Sub

    <Test()> Public Sub UnCriterioNuevoEstaSinDefinirYUnoDelSistemaNoSeModifica()
        Dim id As Integer = NuevoID()
        Guardar(New CriterioValoracion(), "IDCriterio", id, "DescCriterio", "Criterio " & id, "TipoCriterio", enumCriteriosCalidad.Valoracion, "Sistema", False)
        Dim dt As DataTable = New CriterioValoracion().SelOnPrimaryKey(id)
        Assert.AreEqual(enumCriteriosCalidad.SinDefinir, CType(dt.Rows(0)("TipoCriterio"), enumCriteriosCalidad))
        dt.Rows(0)("Sistema") = True
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
        dt = New CriterioValoracion().SelOnPrimaryKey(id)
        dt.Rows(0)("DescCriterio") = "Otro"
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() GuardarTabla(GetType(CriterioValoracion).Name, dt))
        StringAssert.Contains("No es posible modificar un registro del sistema", Mensaje(ex))
    End Sub

    <Test()> Public Sub BorrarUnaPautaCierraElHuecoConLasDeDetras()
        Dim articulo As String = NuevoCodigo("A")
        Dim ids(2) As Integer
        For i As Integer = 0 To 2
            ids(i) = NuevoID()
            Insertar(New PautaCalidad(), "IDPauta", ids(i), "IDArticulo", articulo, "IDRutaOp", 1, "Secuencia", 10 * (i + 1), "TipoPauta", enumTipoPautaCalidad.Recepcion)
        Next
        Dim bo As New PautaCalidad
        bo.Delete(bo.SelOnPrimaryKey(ids(1)))
        Assert.AreEqual(10, bo.SelOnPrimaryKey(ids(0)).Rows(0)("Secuencia"), "the one before stays")
        Assert.AreEqual(20, bo.SelOnPrimaryKey(ids(2)).Rows(0)("Secuencia"), "the one after moves into the gap")
    End Sub

    <Test()> Public Sub BorrarUnaRecepcionLiberaTodasSusLineasDeAlbaran()
        Dim proveedor As String = NuevoCodigo("P")
        Insertar(New Proveedor(), "IDProveedor", proveedor, "DescProveedor", "Proveedor " & proveedor, "IDMoneda", Moneda)
        Dim rec As Integer = NuevoID()
        Insertar(New Cyrinex.Expertis.Business.Calidad.RecepcionCabecera(), "IDRecepcion", rec, "FechaRecepcion", Today, "IDProveedor", proveedor, "IDArticulo", "X")
        Dim lineas(1) As Integer
        For i As Integer = 0 To 1
            lineas(i) = LineaAlbaranCompra(proveedor)
            Dim dt As DataTable = New AlbaranCompraLinea().SelOnPrimaryKey(lineas(i))
            dt.Rows(0)("IDRecepcion") = rec
            Using TestSession.EnterCall()
                BusinessHelper.UpdateTable(dt)
            End Using
        Next
        Dim bo As New Cyrinex.Expertis.Business.Calidad.RecepcionCabecera
        bo.Delete(bo.SelOnPrimaryKey(rec))
        For Each lin As Integer In lineas
            Assert.IsTrue(IsDBNull(New AlbaranCompraLinea().SelOnPrimaryKey(lin).Rows(0)("IDRecepcion")), "line " & lin & " can be received again")
        Next
    End Sub

    ''' <summary>An instrument calibrated every so many months.</summary>
    Private Function Equipo(ByVal meses As Integer) As String
        Dim id As String = NuevoCodigo("E")
        Guardar(New CalibracionEquipo(), "IDCalibracionEquipo", id, "DescCalibracionEquipo", "Calibre " & id, "PeriodoCalibracion", meses)
        Return id
    End Function

    Private Sub Informe(ByVal equipo As String, ByVal fecha As Date, ByVal aceptado As Boolean)
        GuardarFichaInforme(equipo, fecha, aceptado, Nothing)
    End Sub

    Private Sub GuardarFichaInforme(ByVal equipo As String, ByVal fecha As Date, ByVal aceptado As Boolean, ByVal numero As String)
        Dim dt As DataTable = Ficha(New CalibracionInforme(), "IDCalibracionEquipo", equipo, "Fecha", fecha, "Aceptado", aceptado)
        If numero IsNot Nothing Then
            ' A number typed by hand, as the report's rule leaves it: without counter.
            dt.Rows(0)("NCalibracionInforme") = numero
            dt.Rows(0)("IDContador") = DBNull.Value
        End If
        GuardarTabla(GetType(CalibracionInforme).Name, dt)
    End Sub

    <Test()> Public Sub LaProximaCalibracionVencePorSuPeriodoSiElUltimoInformeSeAcepto()
        Dim equipo As String = Me.Equipo(12)
        Informe(equipo, #1/15/2026#, True)
        Dim proxima As Date = Tarea(GetType(CalibracionEquipo), "ObtenerProximaCalibracion", equipo)
        Assert.AreEqual(#1/15/2027#, proxima, "12 months after the last accepted report")
        Informe(equipo, #3/1/2026#, False)
        proxima = Tarea(GetType(CalibracionEquipo), "ObtenerProximaCalibracion", equipo)
        Assert.AreEqual(#3/1/2026#, proxima, "a rejected last report is due again at once")
    End Sub

    <Test()> Public Sub UnInformeTomaSuNumeroDelContadorYNoSeRepite()
        Dim equipo As String = Me.Equipo(6)
        Informe(equipo, Today, True)
        Dim dt As DataTable = New CalibracionInforme().Filter(New StringFilterItem("IDCalibracionEquipo", equipo))
        Dim numero As String = dt.Rows(0)("NCalibracionInforme")
        StringAssert.StartsWith("CAL", numero, "from the reports' default counter")
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() GuardarFichaInforme(equipo, Today, True, numero))
        StringAssert.Contains("El Informe de Calibración indicado ya existe en el sistema", Mensaje(ex))
        ex = Assert.Catch(Of Exception)(Sub() Informe("NOEXISTE" & numero, Today, True))
        StringAssert.Contains("no se encuentra registrado", Mensaje(ex))
    End Sub

End Class
