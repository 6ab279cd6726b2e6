' 125 CosteStd: the standard cost query (Stocks > Costes > Coste Estándar) and the article's standard
' cost record (Ficha de Coste Estándar), opened from their menu items; the last cost worked out down the
' structure and its pass to standard; the record's print of the cost's breakdowns.
<TestFixture()> Public Class CosteStdTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
        Dim ace As New ArticuloCosteEstandar
        Dim dt As DataTable = ace.Filter(New LikeFilterItem("IDArticulo", "C125-%"))
        If dt.Rows.Count > 0 Then ace.Delete(dt)
        Dim art As New Articulo
        Dim mesa As DataTable = art.SelOnPrimaryKey("C125-MESA")
        mesa.Rows(0)("PrecioEstandarA") = 45
        art.Update(mesa)
    End Sub

    <Test()> Public Sub CosteEstandarCalculaElCosteUltimoYLoPasaAEstandar()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CICOSTESTD"), CIMnto)
        Ayudas.Valor(form, "AdvArticulo", "C125-MESA")
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDArticulo", "C125-MESA")
        Assert.AreEqual(45.0, CDbl(form.Grid.GetRow(i).Cells("PrecioEstandarA").Value))

        Ayudas.Marcar(form, "IDArticulo", "C125-MESA")
        Dim textos As List(Of String) = Ayudas.Accion(form, "Cálculo Coste Ultimo", Function(t As String) If(t.StartsWith("Se procederá"), DialogResult.Yes, DialogResult.OK))
        Assert.AreEqual(50.88, CDbl(New ArticuloCosteEstandar().SelOnPrimaryKey("C125-MESA").Rows(0)("CosteUltimoA")), 0.000001, String.Join(" | ", textos))

        Ayudas.Marcar(form, "IDArticulo", "C125-MESA")
        Ayudas.Accion(form, "Paso de Coste Ultimo a Coste Estándar", Function(t As String) If(t.StartsWith("Se pasarán"), DialogResult.Yes, DialogResult.OK))
        Dim coste As DataRow = New ArticuloCosteEstandar().SelOnPrimaryKey("C125-MESA").Rows(0)
        Assert.AreEqual(50.88, CDbl(coste("CosteStdA")), 0.000001)
        Assert.AreEqual(Today, CDate(coste("FechaEstandar")))
        Assert.AreEqual(50.88, CDbl(New Articulo().SelOnPrimaryKey("C125-MESA").Rows(0)("PrecioEstandarA")), 0.000001)
    End Sub

    <Test()> Public Sub FichaCosteEstandarMuestraElDesgloseDelCalculo()
        ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf ArticuloCosteEstandar.CosteEstandarArticulo, "C125-MESA")
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MCSTD"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.GotoRecord(DataProviderActions.Filter, New StringFilterItem("IDArticulo", "C125-MESA")))
        Dim materiales As Janus.Windows.GridEX.GridEX = Ayudas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridMaterialUlt")
        ' The table, its top and frame (level 1) and the frame's legs and screws (level 2).
        Assert.AreEqual(New String() {"C125-MESA", "C125-ARMAZON", "C125-PATA", "C125-TORNILLO", "C125-TABLERO"},
                        Ayudas.Columna(materiales, "IDComponente").ToArray())
        Dim tornillo As Integer = Ayudas.Fila(materiales, "IDComponente", "C125-TORNILLO")
        Assert.AreEqual(8.8, CDbl(materiales.GetRow(tornillo).Cells("CantidadAcumulada").Value), 0.000001)
        Assert.AreEqual(20.88, CDbl(materiales.GetRow(Ayudas.Fila(materiales, "IDComponente", "C125-ARMAZON")).Cells("CosteStdA").Value), 0.000001)
    End Sub

    ''' <summary>
    ''' The record prints the breakdowns of today's calculation: at the first level the article's cost with
    ''' its top and frame (level 1) as materials, multilevel every component of the calculation.
    ''' </summary>
    <Test()> Public Sub FichaCosteEstandarImprimeLosDesglosesDelCalculo()
        ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf ArticuloCosteEstandar.CosteEstandarArticulo, "C125-MESA")
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MCSTD"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.GotoRecord(DataProviderActions.Filter, New StringFilterItem("IDArticulo", "C125-MESA")))
        For Each [alias] As String In New String() {"CSTDPN", "CULTPN"}
            Assert.IsEmpty(Ayudas.Imprimir(form, [alias]))
            Dim d As CrystalDecisions.CrystalReports.Engine.ReportDocument = Ayudas.Documento()
            Assert.AreEqual("C125-MESA", CStr(Ayudas.Informe().Rows.Cast(Of DataRow)().Single()("IDArticulo")))
            StringAssert.Contains("PRIMER NIVEL", Ayudas.Formula(d, "TituloPagina"))
            CollectionAssert.AreEquivalent(New String() {"C125-ARMAZON", "C125-TABLERO"},
                DirectCast(d.Subreports("CosteMatPrimerNivel").Database.Tables(0).DataSource, DataSet).Tables(0).Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("IDComponente"))).ToArray())
        Next
        StringAssert.Contains("1", Ayudas.Formula(Ayudas.Documento(), "EstandarOUltimo"))
        For Each [alias] As String In New String() {"CSTDMN", "CULTMN"}
            Assert.IsEmpty(Ayudas.Imprimir(form, [alias]))
            Assert.AreEqual(5, Ayudas.Informe().Rows.Count)
            StringAssert.Contains("MULTI NIVEL", Ayudas.Formula(Ayudas.Documento(), "TituloPagina"))
        Next
    End Sub

    <Test()> Public Sub PasoAEstandarDeUnArticuloSinCalcularEsUnError()
        Dim log As ArticuloCosteEstandar.DataCosteUltimoACosteStdLog =
            ExpertisApp.ExecuteTask(Of ArticuloCosteEstandar.DataCosteUltimoACosteStd, ArticuloCosteEstandar.DataCosteUltimoACosteStdLog)(
                AddressOf ArticuloCosteEstandar.CosteUltimoACosteStd, New ArticuloCosteEstandar.DataCosteUltimoACosteStd("C125-SILLA", ""))
        Assert.AreEqual(0, log.ArticulosActualizados.Count)
        Assert.AreEqual("C125-SILLA", log.Errores.Single().Elements)
        Assert.AreEqual(20.0, CDbl(New Articulo().SelOnPrimaryKey("C125-SILLA").Rows(0)("PrecioEstandarA")))
    End Sub

End Class
