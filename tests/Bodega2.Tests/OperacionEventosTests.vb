' 005 Bodega: what the operation control's grids do on their events (BdgCtrlOperacion.EventosGrids.vb), on the real
' operation OP098-1 (98_005) opened from BDGOPERCN: its destination line T26 (D005B, 200 l) and charges added
' to it in memory, never saved.
Partial Public Class BodegaMaestrosTests

    Private Shared Function Linea(ByVal g As Grid, ByVal ParamArray valores() As Object) As DataRow
        Dim dt As DataTable = CType(g.DataSource, DataTable)
        Dim dr As DataRow = dt.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
        dt.Rows.Add(dr)
        Return dr
    End Function

    Private Shared Sub ClickDerecho(ByVal g As Grid)
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0)})
    End Sub

    ''' <summary>
    ''' A wine's material searches its warehouse among its article's; the right-click menus offer what the line
    ''' has: the seals' query on a material that is a seal, the work order on a destination line that has one.
    ''' </summary>
    <Test()> Public Sub OperacionGridMaterialBuscaAlmacenDeSuArticuloYLosMenusOfrecenLoDeLaLinea()
        Dim form As SimpleMnto = AbrirOperacion("BDGOPERCN", "OP098-1")
        Try
            Dim g As Grid = Pantallas.Control(Of Grid)(form, "GrdOperacionVinoMaterial")
            Dim dr As DataRow = Linea(g, "IDVinoMaterial", Guid.NewGuid, "IDVino", VinoT26, "NOperacion", "OP098-1", "IDArticulo", "B005-SO2", "Precinta", False)
            g.Row = Pantallas.Fila(g, "IDArticulo", "B005-SO2")

            Dim args As New GridAdvSearchFilterEventArgs(New Filter, "IDAlmacen")
            GetType(GridBase).GetMethod("OnAdvSearchSetPredefinedFilter", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, New Object() {args})
            StringAssert.Contains("B005-SO2", args.Filter.Compose(New AdoFilterComposer))

            Dim precintas As Janus.Windows.UI.CommandBars.UICommand = g.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Abrir Consulta Precintas")
            ClickDerecho(g)
            Assert.IsFalse(precintas.IsVisible)
            dr("Precinta") = True
            ClickDerecho(g)
            Assert.IsTrue(precintas.IsVisible)

            Dim destino As Grid = Pantallas.Control(Of Grid)(form, "GrdOperacionDestino")
            Dim orden As Janus.Windows.UI.CommandBars.UICommand = destino.UiCommandManager1.ContextMenus("LinesContextMenu").Commands("Abrir Orden de Fabricación")
            destino.Row = 0
            ClickDerecho(destino)
            Assert.IsFalse(orden.IsVisible)
            CType(destino.GetRow().DataRow, DataRowView).Row("IDOrden") = 1
            ClickDerecho(destino)
            Assert.IsTrue(orden.IsVisible)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' T26's quantity from 200 to 300 l: its material marked to follow it goes from 10 to 15 and its centre charged
    ''' by quantity takes 300; another line's charges stay as they were.
    ''' </summary>
    <Test()> Public Sub OperacionGridDestinoArrastraSusImputacionesConSuCantidad()
        Dim form As SimpleMnto = AbrirOperacion("BDGOPERCN", "OP098-1")
        Try
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacion)(form, "BdgCtrlOperacion1")
            Dim material As Grid = Pantallas.Control(Of Grid)(form, "GrdOperacionVinoMaterial")
            Dim centro As Grid = Pantallas.Control(Of Grid)(form, "GrdOperacionVinoCentro")
            Dim otro As Guid = Guid.NewGuid
            Dim mT26 As DataRow = Linea(material, "IDVinoMaterial", Guid.NewGuid, "IDVino", VinoT26, "NOperacion", "OP098-1", "IDArticulo", "B005-SO2", "Cantidad", 10, "RecalcularMaterial", True)
            Dim mOtro As DataRow = Linea(material, "IDVinoMaterial", Guid.NewGuid, "IDVino", otro, "NOperacion", "OP098-1", "IDArticulo", "B005-SO2", "Cantidad", 10, "RecalcularMaterial", True)
            Dim cT26 As DataRow = Linea(centro, "IDVinoCentro", Guid.NewGuid, "IDVino", VinoT26, "NOperacion", "OP098-1", "IDCentro", "B085BOM", "Cantidad", 200, "PorCantidad", True)
            Dim cOtro As DataRow = Linea(centro, "IDVinoCentro", Guid.NewGuid, "IDVino", otro, "NOperacion", "OP098-1", "IDCentro", "B085BOM", "Cantidad", 200, "PorCantidad", True)

            Pantallas.SinMensajes(Sub() Pantallas.Escribir(ctrl.GridDestino, 0, "Cantidad", "300"))

            Assert.AreEqual(15, CDbl(mT26("Cantidad")))
            Assert.AreEqual(300, CDbl(cT26("Cantidad")))
            Assert.AreEqual(10, CDbl(mOtro("Cantidad")))
            Assert.AreEqual(200, CDbl(cOtro("Cantidad")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' A global sundry line dated after the operation (15/01/2026) is not changed; dated before it, it is.
    ''' </summary>
    <Test()> Public Sub OperacionGridVariosPosteriorALaOperacionNoSeCambia()
        Dim form As SimpleMnto = AbrirOperacion("BDGOPERCN", "OP098-1")
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "ChkImputacionVarios").Checked = True
            Dim g As Grid = Pantallas.Control(Of Grid)(form, "GrdOperacionVarios")
            Dim dr As DataRow = Linea(g, "IDOperacionVarios", Guid.NewGuid, "NOperacion", "OP098-1", "IDVarios", "B098VAR", "Fecha", New Date(2026, 2, 20), "Cantidad", 1)
            dr.AcceptChanges()

            Pantallas.SinMensajes(Sub() Pantallas.Escribir(g, 0, "Cantidad", "5"))
            Assert.IsFalse(g.UpdateData())

            g.SetValue("Fecha", New Date(2026, 1, 10))
            Assert.IsTrue(g.UpdateData())
            Assert.AreEqual(5, CDbl(dr("Cantidad")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
