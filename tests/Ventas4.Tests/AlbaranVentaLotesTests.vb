' 002 AlbaranVenta, the note lines' lots and serial numbers (MALB): a new note of customer V002CLI
' gets a line of an article managed by lots or with serial numbers, is saved, and a click on the
' line's Desglose cell opens the lots or serial numbers dialog, where the user chooses them
' (db/app/seed/60_002_AlbaranVenta.sql: V002-LOT with lots L-V002-A and L-V002-B, V002-SER with
' serials NS-V002-1 to 3, in warehouse V002ALM); then the note's stock update.
<TestFixture()> Public Class AlbaranVentaLotesTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>A new note of V002CLI with a line of the article, saved and shown again.</summary>
    Private Shared Function NotaConLinea(ByVal articulo As String, ByVal cantidad As Double) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MALB"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.GetType().GetMethod("AddNewRecord", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing))
        form.CurrentRow("IDCliente") = "V002CLI"
        form.CurrentRow("IDTipoAlbaran") = "V002V"
        Dim dtLin As DataTable = DirectCast(Pantallas.Campo(Of Grid)(form, "GridLineaAlbaran").DataSource, DataTable)
        Dim lin As DataRow = dtLin.NewRow()
        lin("IDAlbaran") = form.CurrentRow("IDAlbaran")
        lin("IDArticulo") = articulo
        lin("IDAlmacen") = "V002ALM"
        lin("IDUdMedida") = "V002U"
        lin("QServida") = cantidad
        lin("Precio") = 3
        dtLin.Rows.Add(lin)
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Dim id As Integer = CInt(form.CurrentRow("IDAlbaran"))
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
        Return form
    End Function

    ''' <summary>The user's click on the Desglose cell of the first line (the mouse over it).</summary>
    Private Shared Sub ClicDesglose(ByVal lineas As Grid)
        Dim dgv As DataGridView = lineas.Controls.OfType(Of DataGridView)().First()
        Dim col As DataGridViewColumn = dgv.Columns.Cast(Of DataGridViewColumn)().First(Function(c) c.Tag Is lineas.RootTable.Columns("Desglose"))
        lineas.Row = 0
        dgv.CurrentCell = dgv(col.Index, 0)
        Application.DoEvents()
        Dim r As Drawing.Rectangle = dgv.GetCellDisplayRectangle(col.Index, 0, False)
        Cursor.Position = dgv.PointToScreen(New Drawing.Point(r.X + r.Width \ 2, r.Y + r.Height \ 2))
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(lineas, New Object() {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The rows of the dialog's grid (the lots or serials it offers).</summary>
    Private Shared Function Filas(ByVal dialogo As Form) As DataTable
        Return DirectCast(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(dialogo, "Grid").DataSource, DataTable)
    End Function

    Private Shared Function LotesDeLaLinea(ByVal lineas As Grid) As DataTable
        Return New AlbaranVentaLote().Filter(New NumberFilterItem("IDLineaAlbaran", lineas.GetValue("IDLineaAlbaran")), "Lote")
    End Function

    <Test()> Public Sub LosLotesElegidosSeGuardanEnLaLineaYSalenDelStockDeCadaLote()
        Dim form As SimpleMnto = NotaConLinea("V002-LOT", 6)
        Dim lineas As Grid = Pantallas.Campo(Of Grid)(form, "GridLineaAlbaran")
        Dim textos As List(Of String) = Pantallas.Responder(Sub() ClicDesglose(lineas),
            Function(f As Form, texto As String)
                Filas(f).Select("Lote = 'L-V002-A'")(0)("Cantidad") = 2
                Filas(f).Select("Lote = 'L-V002-B'")(0)("Cantidad") = 4
                Pantallas.Campo(Of System.Windows.Forms.Button)(f, "btnAceptar").PerformClick()
                Return DialogResult.OK
            End Function)
        CollectionAssert.AreEqual({"ALBARAN DE VENTA"}, textos, "the lots dialog only")
        Dim lotes As DataTable = LotesDeLaLinea(lineas)
        CollectionAssert.AreEqual({"L-V002-A", "L-V002-B"}, From r As DataRow In lotes.Rows Select CStr(r("Lote")))
        CollectionAssert.AreEqual({2.0, 4.0}, From r As DataRow In lotes.Rows Select CDbl(r("QInterna")))

        ' The note's stock update takes each lot out of its own stock at its location.
        ExpertisApp.ExecuteTask(Of Integer, StockUpdateData())(AddressOf AlbaranVentaCabecera.ActualizarStockAlbaran, CInt(form.CurrentRow("IDAlbaran")))
        Dim lote As New Filter
        lote.Add(New StringFilterItem("IDArticulo", "V002-LOT"))
        CollectionAssert.AreEqual({3.0, 6.0}, From r As DataRow In New ArticuloAlmacenLote().Filter(lote, "Lote").Rows Select CDbl(r("StockFisico")))
    End Sub

    <Test()> Public Sub UnosLotesQueNoSumanLaCantidadDeLaLineaNoSeAceptan()
        Dim form As SimpleMnto = NotaConLinea("V002-LOT", 6)
        Dim lineas As Grid = Pantallas.Campo(Of Grid)(form, "GridLineaAlbaran")
        Dim avisos As New List(Of String)
        ' The user gives 1 of the 6 served and accepts; told why, the user cancels the dialog.
        Pantallas.Responder(Sub() ClicDesglose(lineas),
            Function(f As Form, texto As String)
                Filas(f).Select("Lote = 'L-V002-B'")(0)("Cantidad") = 1
                avisos = Pantallas.Responder(Sub() Pantallas.Campo(Of System.Windows.Forms.Button)(f, "btnAceptar").PerformClick(),
                                             Function(g As Form, t As String) If(g Is f, DialogResult.Cancel, DialogResult.OK))
                Return DialogResult.Cancel
            End Function)
        CollectionAssert.AreEqual({"La cantidad desglosada (1) no coincide con la cantidad de la línea (6)."}, avisos.Where(Function(t) t <> "ALBARAN DE VENTA"))
        Assert.AreEqual(0, LotesDeLaLinea(lineas).Rows.Count)
    End Sub

    <Test()> Public Sub LosNumerosDeSerieElegidosDanUnaLineaPorSerieQueSaleDelStock()
        Dim form As SimpleMnto = NotaConLinea("V002-SER", 2)
        Dim lineas As Grid = Pantallas.Campo(Of Grid)(form, "GridLineaAlbaran")
        Dim ofrecidas As New List(Of String)
        Dim textos As List(Of String) = Pantallas.Responder(Sub() ClicDesglose(lineas),
            Function(f As Form, texto As String)
                ofrecidas.AddRange(From r As DataRow In Filas(f).Rows Select CStr(r("NSerie")))
                Filas(f).Select("NSerie = 'NS-V002-1'")(0)("Seleccion") = True
                Filas(f).Select("NSerie = 'NS-V002-3'")(0)("Seleccion") = True
                Pantallas.Campo(Of System.Windows.Forms.Button)(f, "btnAceptar").PerformClick()
                Return DialogResult.OK
            End Function)
        CollectionAssert.AreEqual({"ALBARAN DE VENTA"}, textos, "the serial numbers dialog only")
        CollectionAssert.AreEqual({"NS-V002-1", "NS-V002-2", "NS-V002-3"}, ofrecidas, "the units available in the warehouse")
        Pantallas.SinMensajes(Sub() form.UpdateData())

        Dim id As Integer = CInt(form.CurrentRow("IDAlbaran"))
        Dim guardadas As DataTable = New AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", id), "Lote")
        CollectionAssert.AreEqual({"NS-V002-1", "NS-V002-3"}, From r As DataRow In guardadas.Rows Select CStr(r("Lote")))
        CollectionAssert.AreEqual({1.0, 1.0}, From r As DataRow In guardadas.Rows Select CDbl(r("QServida")))

        ' The stock update takes each unit out: the serials sold are no longer available.
        ExpertisApp.ExecuteTask(Of Integer, StockUpdateData())(AddressOf AlbaranVentaCabecera.ActualizarStockAlbaran, id)
        Assert.AreEqual(1, CDbl(New ArticuloAlmacen().SelOnPrimaryKey("V002-SER", "V002ALM").Rows(0)("StockFisico")), 0.0001)
        Dim series As DataTable = New ArticuloNSerie().Filter(New StringFilterItem("IDArticulo", "V002-SER"), "NSerie")
        CollectionAssert.AreEqual({False, True, False}, From r As DataRow In series.Rows Select CBool(r("Disponible")))
    End Sub

End Class
