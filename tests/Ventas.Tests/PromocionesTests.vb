' 105 PromocionCurso and 222 Promocion: the promotions in force for every customer (MntoPromocionCurso,
' Ventas > Promociones > Promociones en curso) and a promotion with its articles, gifts and customers
' (MntoPromocion, Ventas > Promociones > Promociones).
<TestFixture()> Public Class PromocionesTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Promocion(ByVal id As String) As DataRow
        Return New PromocionCabecera().SelOnPrimaryKey(id).Rows(0)
    End Function

    ''' <summary>Leaves a promotion as the seed has it: in force for every customer or not, in its order.</summary>
    Private Shared Sub Restaurar(ByVal id As String, ByVal general As Boolean, ByVal orden As Integer)
        Dim bo As New PromocionCabecera
        Dim dt As DataTable = bo.SelOnPrimaryKey(id)
        dt.Rows(0)("PromocionGeneral") = general
        dt.Rows(0)("Orden") = orden
        bo.Update(dt)
    End Sub

    <Test()> Public Sub MntoPromocionCursoListaLasPromocionesEnCursoYAñadeUna()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("PROMOCIONCURSO"), GridMnto)
        Try
            Dim ids As List(Of String) = Pantallas.Columna(form.Grid, "IDPromocion")
            CollectionAssert.Contains(ids, "CUR105")
            CollectionAssert.DoesNotContain(ids, "NUE105")

            ' A promotion chosen on the new row shows its data and goes after the last one (Orden 2); the
            ' save marks it general in that order.
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(form.Grid, -1, "IDPromocion", "NUE105"))
            Dim i As Integer = Pantallas.Fila(form.Grid, "IDPromocion", "NUE105")
            Assert.AreEqual("Promoción de primavera", form.Grid.GetRow(i).Cells("DescPromocion").Value)
            Assert.AreEqual(2, CInt(form.Grid.GetRow(i).Cells("Orden").Value))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))

            Dim guardada As DataRow = Promocion("NUE105")
            Assert.IsTrue(CBool(guardada("PromocionGeneral")))
            Assert.AreEqual(2, CInt(guardada("Orden")))
            ' The list is read again from what was stored.
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDPromocion"), "NUE105")
        Finally
            Restaurar("NUE105", False, 0)
        End Try
    End Sub

    <Test()> Public Sub QuitarUnaPromocionDeLaListaNoLaBorraSoloDejaDeEstarEnCurso()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("PROMOCIONCURSO"), GridMnto)
        Try
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            data.Select("IDPromocion = 'CUR105'")(0).Delete()
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))

            Dim quitada As DataRow = Promocion("CUR105")
            Assert.IsFalse(CBool(quitada("PromocionGeneral")))
            Assert.AreEqual(0, CInt(quitada("Orden")))
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "IDPromocion"), "CUR105")
        Finally
            Restaurar("CUR105", True, 1)
        End Try
    End Sub

    <Test()> Public Sub ElegirUnaPromocionQueYaEstaEnCursoLoAvisa()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("PROMOCIONCURSO"), GridMnto)
        Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Escribir(form.Grid, -1, "IDPromocion", "CUR105"), DialogResult.OK)
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        StringAssert.Contains("CUR105", textos(0))
        StringAssert.Contains("ya es una Promoción en Curso", textos(0))
        DirectCast(form.Grid.DataSource, DataTable).RejectChanges()
    End Sub

    <Test()> Public Sub MntoPromocionMuestraSusArticulosRegalosYClientesYGuarda()
        Dim form As SimpleMnto = Nothing
        Pantallas.SinMensajes(Sub() form = DirectCast(ExpertisApp.OpenForm("PROM", New StringFilterItem("IDPromocion", "PRO222")), SimpleMnto))
        Application.DoEvents()
        Try
            Assert.AreEqual("PRO222", form.CurrentRow("IDPromocion"))
            Dim articulos As Grid = Pantallas.Campo(Of Grid)(form, "GridArticulos")
            Dim clientes As Grid = Pantallas.Campo(Of Grid)(form, "GridClientes")
            Dim regalos As Grid = Pantallas.Campo(Of Grid)(form, "GridArticuloRegalo")
            Assert.AreEqual(New String() {"P222ART"}, Pantallas.Columna(articulos, "IDArticulo").ToArray())
            Assert.AreEqual(New String() {"P222CLI"}, Pantallas.Columna(clientes, "IDCliente").ToArray())
            ' The gifts shown are those of the article line the user stands on.
            articulos.Row = 0
            Application.DoEvents()
            Assert.AreEqual(New String() {"P222REG"}, Pantallas.Columna(regalos, "IDArticuloRegalo").ToArray())

            form.CurrentRow("DescPromocion") = "Promoción de tornillería y herrajes"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Promoción de tornillería y herrajes", Promocion("PRO222")("DescPromocion"))
        Finally
            Dim bo As New PromocionCabecera
            Dim dt As DataTable = bo.SelOnPrimaryKey("PRO222")
            dt.Rows(0)("DescPromocion") = "Promoción de tornillería"
            bo.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub UnaPromocionNuevaTomaSuNumeroDelContadorYBorrarUnaLineaBorraSusRegalos()
        Dim cab As New PromocionCabecera
        Dim dt As DataTable = cab.AddNewForm()
        dt.Rows(0)("DescPromocion") = "Promoción sin contador"
        cab.Update(dt)
        Dim id As String = CStr(dt.Rows(0)("IDPromocion"))
        Assert.IsNotEmpty(id)
        Assert.IsFalse(CBool(dt.Rows(0)("PromocionGeneral")))

        Dim lin As New PromocionLinea
        Dim dtLinea As DataTable = lin.AddNew()
        dtLinea.Rows.Add(dtLinea.NewRow())
        dtLinea.Rows(0)("IDPromocion") = id
        dtLinea.Rows(0)("IDArticulo") = "P222ART"
        lin.Update(dtLinea)
        Dim idLinea As Integer = CInt(dtLinea.Rows(0)("IDPromocionLinea"))

        Dim reg As New PromocionRegalo
        Dim dtRegalo As DataTable = reg.AddNew()
        dtRegalo.Rows.Add(dtRegalo.NewRow())
        dtRegalo.Rows(0)("IDPromocionLinea") = idLinea
        dtRegalo.Rows(0)("IDArticuloRegalo") = "P222REG"
        dtRegalo.Rows(0)("QRegalo") = 2
        reg.Update(dtRegalo)
        Assert.AreEqual(1, reg.Filter(New NumberFilterItem("IDPromocionLinea", idLinea)).Rows.Count)

        lin.Delete(lin.SelOnPrimaryKey(idLinea))
        Assert.AreEqual(0, reg.Filter(New NumberFilterItem("IDPromocionLinea", idLinea)).Rows.Count)
        cab.Delete(cab.SelOnPrimaryKey(id))
    End Sub

End Class
