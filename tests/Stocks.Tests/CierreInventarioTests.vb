' 014 CierreInventario: the inventory closings opened from their menu items (Stocks > Cierre de
' Inventario): the closings list, the closing screen with its proposal (the stock of each article in
' each warehouse valued at the period's closing date), closing, undoing and unposting, and the stock
' regularisation's screens.
<TestFixture()> Public Class CierreInventarioTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>
    ''' The closing screen on a year and period, queried. Opened from its menu it queries at once, before
    ''' a year and period are chosen, and says so.
    ''' </summary>
    Private Shared Function AbrirCierre(ByVal ejercicio As String, ByVal periodo As Integer, ByVal fechaCierre As Date) As CIMnto
        Dim form As CIMnto = Nothing
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("CINV"), CIMnto), DialogResult.OK)
        Assert.AreEqual(New String() {"Para ejecutar este acción debe seleccionar un Ejercicio y un Período"}, textos.ToArray())
        Ayudas.Control(Of AdvSearch)(form, "AdvEjercicio").Text = ejercicio
        Ayudas.Control(Of AdvSearch)(form, "AdvPeriodo").Text = CStr(periodo)
        Ayudas.Control(Of System.Windows.Forms.Control)(form, "ULblPeriodo").Text = CStr(fechaCierre)
        Ayudas.SinMensajes(Sub() form.Execute())
        Return form
    End Function

    Private Shared Function Cierre(ByVal ejercicio As String, ByVal periodo As Integer) As DataRow
        Dim dt As DataTable = New CierreInventario().SelOnPrimaryKey(ejercicio, periodo)
        Return If(dt.Rows.Count > 0, dt.Rows(0), Nothing)
    End Function

    Private Shared Function Linea(ByVal ejercicio As String, ByVal periodo As Integer, ByVal articulo As String, ByVal almacen As String) As DataRow
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", ejercicio))
        f.Add(New NumberFilterItem("IDMesCierre", periodo))
        f.Add(New StringFilterItem("IDArticulo", articulo))
        f.Add(New StringFilterItem("IDAlmacen", almacen))
        Dim dt As DataTable = New CierreInventarioDetalle().Filter(f)
        Return If(dt.Rows.Count > 0, dt.Rows(0), Nothing)
    End Function

    <Test()> Public Sub CICierreInvMuestraElCierreYRecalculaElStockDeUnaLinea()
        Dim form As CIMnto = AbrirCierre("2026", 10, New Date(2026, 10, 31))
        Assert.AreEqual(New String() {"A4-MESA"}, Ayudas.Columna(form.Grid, "IDArticulo").ToArray())
        ' The seeded line says 0: the stock at 31 October is what the movements up to it leave (5 - 2 - 1).
        Ayudas.Marcar(form, "IDArticulo", "A4-MESA")
        Dim textos As List(Of String) = Ayudas.Accion(form, "Recalcular Stock a Fecha", Function(t As String) DialogResult.OK)
        Assert.AreEqual(New String() {"Proceso finalizado."}, textos.ToArray())
        Dim dr As DataRow = Linea("2026", 10, "A4-MESA", "A4ALM")
        Assert.AreEqual(2.0, CDbl(dr("StockFisico")))
        Assert.AreEqual(12.0, CDbl(dr("StockActual")))
        Assert.AreEqual(200.0, CDbl(dr("ValorA")))
    End Sub

    <Test()> Public Sub CerrarLaVentanaDelNuevoCriterioDeValoracionNoCambiaNada()
        Dim form As CIMnto = AbrirCierre("2026", 10, New Date(2026, 10, 31))
        Ayudas.Marcar(form, "IDArticulo", "A4-MESA")
        ' The user closes the criterion window with its close box, choosing nothing.
        Dim textos As List(Of String) = Ayudas.Accion(form, "Nuevo Criterio de Valoración", Function(t As String) DialogResult.OK, Sub(f As Form) f.Close())
        Assert.IsEmpty(textos)
        Assert.AreEqual(0, CInt(Linea("2026", 10, "A4-MESA", "A4ALM")("CriterioValoracion")))
    End Sub

    <Test()> Public Sub LaPropuestaValoraElStockALaFechaYElCierreSeCierraYSeDeshace()
        Dim form As CIMnto = AbrirCierre("2026", 3, New Date(2026, 3, 31))
        Dim textos As List(Of String) = Ayudas.Accion(form, "Propuesta de Cierre", Function(t As String) DialogResult.OK)
        Assert.AreEqual(New String() {"Propuesta de Cierre", "Proceso finalizado correctamente."}, textos.ToArray())
        Assert.IsTrue(CBool(Cierre("2026", 3)("PropuestaCorrecta")))
        ' At 31 March the table has 5 in, 2 and 1 out; valued at its standard price, its FIFO price the entry's.
        Dim dr As DataRow = Linea("2026", 3, "A4-MESA", "A4ALM")
        Assert.AreEqual(2.0, CDbl(dr("StockFisico")))
        Assert.AreEqual(100.0, CDbl(dr("PrecioAlmacenA")))
        Assert.AreEqual(20.0, CDbl(dr("PrecioFIFOFechaA")))
        Assert.AreEqual(200.0, CDbl(dr("ValorA")))
        ' A movement of November is not in March's stock.
        Assert.AreEqual(0.0, CDbl(Linea("2026", 3, "S206-TUERCA", "A206C")("StockFisico")))
        Assert.Greater(Ayudas.Columna(form.Grid, "IDArticulo").Count, 1)

        textos = Ayudas.Accion(form, "Cierre de Inventario", Function(t As String) DialogResult.OK)
        Assert.AreEqual(New String() {"Cierre de Inventario", "El Cierre de Inventario ha finalizado."}, textos.ToArray())
        Assert.IsTrue(CBool(Cierre("2026", 3)("Cerrado")))

        textos = Ayudas.Accion(form, "Deshacer Cierre", Function(t As String) If(t.Contains("Desea Continuar"), DialogResult.Yes, DialogResult.OK))
        Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
        Assert.IsFalse(CBool(Cierre("2026", 3)("Cerrado")))

        textos = Ayudas.Accion(form, "Eliminar Propuesta de Cierre", Function(t As String) If(t.Contains("Desea continuar"), DialogResult.Yes, DialogResult.OK))
        Assert.IsNull(Cierre("2026", 3))
        Assert.IsNull(Linea("2026", 3, "A4-MESA", "A4ALM"))
    End Sub

    <Test()> Public Sub UnaPropuestaConStockNegativoNoEsCorrectaYNoSeCierra()
        Dim data As New CierreInventario.DataCierre("2026", 11)
        Dim resultado As Integer = ExpertisApp.ExecuteTask(Of CierreInventario.DataCierre, Integer)(AddressOf CierreInventario.PropuestaCierre, data)
        ' On 2 November ten nuts left warehouse A206C, where none had entered.
        Assert.AreEqual(CInt(enumstkResultadoCierre.stkRCStockNegativo), resultado)
        Assert.AreEqual(-10.0, CDbl(Linea("2026", 11, "S206-TUERCA", "A206C")("StockFisico")))
        Assert.IsFalse(CBool(Cierre("2026", 11)("PropuestaCorrecta")))
        Assert.IsFalse(ExpertisApp.ExecuteTask(Of CierreInventario.DataCierre, Boolean)(AddressOf CierreInventario.ConfirmacionCierre, data))
        Assert.IsFalse(CBool(Cierre("2026", 11)("Cerrado")))
        ' A period without closing date gives no proposal.
        Assert.AreEqual(CInt(enumstkResultadoCierre.stkRCError), ExpertisApp.ExecuteTask(Of CierreInventario.DataCierre, Integer)(AddressOf CierreInventario.PropuestaCierre, New CierreInventario.DataCierre("2026", 13)))
        Assert.IsNull(Cierre("2026", 13))
    End Sub

    <Test()> Public Sub DescontabilizarQuitaElAsientoDelCierreDelDiario()
        ' September's closing was posted under entry 9014.
        Dim data As New CierreInventario.DataCierre("2026", 9)
        Assert.IsTrue(ExpertisApp.ExecuteTask(Of CierreInventario.DataCierre, Boolean)(AddressOf CierreInventario.DescontabilizarCierre, data))
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", "2026"))
        f.Add(New NumberFilterItem("NAsiento", 9014))
        Assert.AreEqual(0, New Cyrinex.Expertis.Business.Financiero.DiarioContable().Filter(f).Rows.Count)
        Assert.IsFalse(CBool(Cierre("2026", 9)("Contabilizado")))
        Assert.IsTrue(IsDBNull(Cierre("2026", 9)("NAsiento")))
        ' Not posted any more: nothing to unpost.
        Assert.IsFalse(ExpertisApp.ExecuteTask(Of CierreInventario.DataCierre, Boolean)(AddressOf CierreInventario.DescontabilizarCierre, data))
    End Sub

    <Test()> Public Sub MntoCierreInvMuestraLosCierresDelEjercicioYGuardaSusObservaciones()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("MCIERREINV"), CIMnto)
        Ayudas.Fila(form.Grid, "IDMesCierre", "10")
        ' What its observations box leaves in the closing's row.
        Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
        dt.Select("IDMesCierre = 10")(0)("Observaciones") = "Revisado"
        Ayudas.SinMensajes(Sub() form.UpdateData())
        Assert.AreEqual("Revisado", CStr(Cierre("2026", 10)("Observaciones")))
    End Sub

    <Test()> Public Sub RegExParamMuestraLasCuentasYGuardaUnaNueva()
        Dim form As GridMnto = DirectCast(Ayudas.Abrir("REGEXPARAM"), GridMnto)
        Assert.Contains("300", Ayudas.Columna(form.Grid, "CCOrigen"))
        Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
        Dim dr As DataRow = dt.NewRow
        dr("CCOrigen") = "310"
        dr("CCDestino") = "611"
        dt.Rows.Add(dr)
        Dim textos As List(Of String) = Ayudas.Responder(Sub() form.UpdateData(), DialogResult.OK)
        Dim oRegEx As New Cyrinex.Expertis.Business.Financiero.RegularizacionExistencias
        Dim guardada As DataTable = oRegEx.SelOnPrimaryKey("310")
        Assert.AreEqual(1, guardada.Rows.Count, String.Join(" | ", textos))
        Assert.AreEqual("611", CStr(guardada.Rows(0)("CCDestino")))
        oRegEx.Delete(guardada)
    End Sub

    <Test()> Public Sub RegExOfreceLosCierresDelEjercicio()
        Dim form As Form = Ayudas.Abrir("REGEX")
        Ayudas.SinMensajes(Sub() Ayudas.Valor(form, "cmbEjercicio", "2026"))
        ' The closings of the year it offers to regularise, the newest first.
        Dim cierres As DataTable = Ayudas.Campo(Of DataTable)(form, "mdtCierre")
        Assert.AreEqual(New Integer() {10, 9}, (From dr As DataRow In cierres.Rows Select CInt(dr("IDMesCierre"))).ToArray())
    End Sub

    ''' <summary>
    ''' CINV "Contabilizar Cierre" on October's closing opens the regularisation (REGEX) on it: its
    ''' calculation carries the chairs' stock account (120 posted in the year, db/app/seed of 073
    ''' ContabilizacionStocks) to the variation of stocks of the same family, and its "Contabilizar
    ''' Cierre" writes the regularisation's entry: the opening stock out of the stock account into the
    ''' variation, the closing stock back.
    ''' </summary>
    <Test()> Public Sub ContabilizarCierreRegularizaLasExistenciasContraSuVariacion()
        Dim cinv As CIMnto = AbrirCierre("2026", 10, New Date(2026, 10, 31))
        Assert.AreEqual(New String() {"Contabilizar Cierre"}, Ayudas.Accion(cinv, "Contabilizar Cierre", Function(t As String) DialogResult.OK).ToArray())
        Dim regex As FormBase = ShellSession.Shell.MdiChildren.OfType(Of FormBase)().Last(Function(c) TypeOf c Is Cyrinex.Expertis.Application.ERP.CierreInventario.RegEx)
        ' Without warehouse valuation every period up to October is listed first, and accepted.
        Dim textos As List(Of String) = Ayudas.Accion(regex, "Cálculo Regularización", Function(t As String) If(t = "Situación de Cierres de Inventario", DialogResult.Yes, DialogResult.OK))
        Assert.AreEqual(New String() {"Situación de Cierres de Inventario", "Proceso finalizado."}, textos.ToArray())
        Dim linea As DataRow = CType(Pantallas.Campo(Of GridEX)(regex, "Grid").DataSource, DataTable).Select("IDCCOrigen = '300000073'")(0)
        Assert.AreEqual("610000073", CStr(linea("IDCCDestino")))
        Assert.AreEqual(120.0, CDbl(linea("ExistenciasInicialesA")))
        Assert.AreEqual(120.0, CDbl(linea("ExistenciasFinalesA")))

        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", "2026"))
        f.Add(New NumberFilterItem("IDTipoApunte", 21))
        Dim diario As New Cyrinex.Expertis.Business.Financiero.DiarioContable
        Try
            ' A stock account posted only after October (a work report's stock, today, with the permanent
            ' inventory) comes with 0 and 0: the screen asks before leaving it out.
            Assert.AreEqual(New String() {"Proceso finalizado."}, Ayudas.Accion(regex, "Contabilizar Cierre", Function(t As String) DialogResult.Yes).Where(Function(t) Not t.StartsWith("Los registros con Existencias Iniciales y Finales a 0")).ToArray())
            Dim asiento As DataTable = diario.Filter(f)
            Assert.AreEqual(4, asiento.Rows.Count)
            Assert.AreEqual(1, asiento.AsEnumerable().Select(Function(r) CInt(r("NAsiento"))).Distinct().Count())
            For Each cuenta As String In New String() {"300000073", "610000073"}
                Dim c As String = cuenta
                Assert.AreEqual(120.0, asiento.AsEnumerable().Where(Function(r) CStr(r("IDCContable")) = c).Sum(Function(r) CDbl(r("ImpDebeA"))), 0.001, cuenta)
                Assert.AreEqual(120.0, asiento.AsEnumerable().Where(Function(r) CStr(r("IDCContable")) = c).Sum(Function(r) CDbl(r("ImpHaberA"))), 0.001, cuenta)
            Next
            Dim salida As DataRow = asiento.Select("IDCContable = '610000073' AND DH = 'D'")(0)
            Assert.AreEqual(120.0, CDbl(salida("ImpApunteA")))
        Finally
            diario.Delete(diario.Filter(f))
        End Try
    End Sub

    <Test()> Public Sub ElDetalleDeUnaLineaDeLaListaOrdenadaEsElDeSuArticulo()
        Dim form As CIMnto = AbrirCierre("2026", 3, New Date(2026, 3, 31))
        Ayudas.Accion(form, "Propuesta de Cierre", Function(t As String) DialogResult.OK)
        Try
            ' The user sorts the list by article, last first, and opens the detail of its first line.
            form.Grid.RootTable.SortKeys.Clear()
            form.Grid.RootTable.SortKeys.Add(New Janus.Windows.GridEX.GridEXSortKey(form.Grid.RootTable.Columns("IDArticulo"), Janus.Windows.GridEX.SortOrder.Descending))
            Application.DoEvents()
            Dim articulos As List(Of String) = Ayudas.Columna(form.Grid, "IDArticulo")
            Assert.AreNotEqual(articulos(0), CStr(CType(form.Grid.DataSource, DataTable).Rows(0)("IDArticulo")))
            form.Grid.Row = 0
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Mostrar Detalle Stock a Fecha")
            Dim articulo As String = Nothing
            Dim textos As List(Of String) = Ayudas.Responder(Sub() accion.ActionSub.Invoke(), Function(t As String) DialogResult.OK,
                                                             Sub(f As Form)
                                                                 articulo = Ayudas.Control(Of System.Windows.Forms.Control)(f, "txtIDArticulo").Text
                                                                 f.DialogResult = DialogResult.Cancel
                                                                 f.Close()
                                                             End Sub)
            Assert.AreEqual(articulos(0), articulo, String.Join(" | ", textos))
        Finally
            Ayudas.Accion(form, "Eliminar Propuesta de Cierre", Function(t As String) If(t.Contains("Desea continuar"), DialogResult.Yes, DialogResult.OK))
        End Try
        Assert.IsNull(Cierre("2026", 3))
    End Sub

    <Test()> Public Sub ElDetalleDeStockAFechaMuestraLosMovimientosDelPeriodo()
        Dim form As CIMnto = AbrirCierre("2026", 10, New Date(2026, 10, 31))
        form.Grid.Row = Ayudas.Fila(form.Grid, "IDArticulo", "A4-MESA")
        Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Mostrar Detalle Stock a Fecha")
        Dim fechas As New List(Of Date)
        Dim titulo As String = Nothing
        Dim enPeriodo As Integer = -1
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                       If Not f.Modal OrElse Not f.Visible Then Continue For
                                       If TypeOf f Is Cyrinex.Expertis.Application.ERP.CierreInventario.frmDetalleMvto Then
                                           Dim grid As Janus.Windows.GridEX.GridEX = Ayudas.Control(Of Janus.Windows.GridEX.GridEX)(f, "GridMovimiento")
                                           enPeriodo = grid.RowCount
                                           ' From the start of the year, as the user widens the dates and filters again.
                                           Ayudas.Valor(f, "cbxFechaMovimientoD", New Date(2026, 1, 1))
                                           Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmdFiltrarMovtos").PerformClick()
                                           fechas.AddRange(From i As Integer In Enumerable.Range(0, grid.RowCount) Select CDate(grid.GetRow(i).Cells("FechaDocumento").Value))
                                           f.DialogResult = DialogResult.Cancel
                                       Else
                                           titulo = f.Text
                                           f.DialogResult = DialogResult.OK
                                       End If
                                       f.Close()
                                   Next
                               End Sub
        timer.Start()
        Try
            accion.ActionSub.Invoke()
            Application.DoEvents()
        Finally
            timer.Dispose()
        End Try
        Assert.IsNull(titulo)
        ' October's period holds none of the table's movements; the year holds its three (January and March).
        Assert.AreEqual(0, enPeriodo)
        Assert.AreEqual(New Date() {New Date(2026, 1, 10), New Date(2026, 3, 4), New Date(2026, 3, 5)}, fechas.ToArray())
    End Sub

End Class
