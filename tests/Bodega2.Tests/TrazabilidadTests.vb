' 005 Bodega: the wines' traceability (Bodega > Depósitos). The intake E-0089 made the wine T25 in the tank D005A;
' T25 (150 l) and D005C's T24 (50 l) made the barrels' lot T26, on which 200 seals of lot PR085 were put and of
' which the sales note AV-089 sold 50.
Partial Public Class BodegaMaestrosTests

    Private Shared Function Nodos(ByVal form As Form) As List(Of Object)
        Return DirectCast(Pantallas.Campo(Of Array)(form, "oos"), IEnumerable).Cast(Of Object)().ToList()
    End Function

    Private Shared Function Lotes(ByVal nodos As List(Of Object)) As List(Of String)
        Return nodos.Select(Function(n) CStr(DirectCast(n.GetType().GetField("Row").GetValue(n), DataRow)("Lote"))).ToList()
    End Function

    ''' <summary>The intakes by variety's "Abrir Trazabilidad" on E-0089 opens BDGCITR on it: the wines it reached in their
    ''' deposits (T25, and T26 made of it), T26's sale, T25's stock and the seals' lot put on T26.</summary>
    <Test()> Public Sub TrazabilidadDeUnaEntradaMuestraSusVinosVentasStockYLotes()
        Dim consulta As CIMnto = DirectCast(Pantallas.Abrir("BDGCIENTRADASVAR"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(consulta, "ExecuteQuery"))
            consulta.Grid.Row = Pantallas.Fila(consulta.Grid, "NEntrada", "E-0089")
            Dim a As Cyrinex.Expertis.Engine.UI.Action = consulta.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Abrir Trazabilidad")
            Pantallas.SinMensajes(Sub() a.ActionSub.Invoke())
            Dim traza As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) f.GetType().Name = "BdgCITrazabilidad")
            Dim vinos As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(Pantallas.Control(Of Control)(traza, "BdgOrigenVino1"), "grdVinos")
            CollectionAssert.AreEquivalent(New String() {"T25", "T26"}, Pantallas.Columna(vinos, "Lote"))
            Dim salidas As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(traza, "grdSalidas")
            CollectionAssert.AreEqual(New String() {"AV-089"}, Pantallas.Columna(salidas, "Documento"))
            Assert.AreEqual("E099CLI", CStr(salidas.GetRow(0).Cells("IDCliente").Value))
            CollectionAssert.AreEqual(New String() {"T25"}, Pantallas.Columna(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(traza, "grdStock"), "Lote"))
            CollectionAssert.AreEqual(New String() {"PR085"}, Pantallas.Columna(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(traza, "grdLotes"), "LoteMaterial"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>Opened by the deposits' query on D005A's T25, then asked for the lot T24: T24's wine, no longer T25's.</summary>
    <Test()> Public Sub TrazabilidadAbiertaConSuVinoSigueElLoteQueSePideDespues()
        Dim consulta As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDEPOSITOS"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(consulta, "ExecuteQuery"))
            consulta.Grid.Row = Pantallas.Fila(consulta.Grid, "IDDeposito", "D005A")
            Pantallas.SinMensajes(Sub() Pantallas.AccionDeRejilla(consulta.Grid, "Abrir Trazabilidad").Invoke())
            Dim traza As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) f.GetType().Name = "BdgCITrazabilidad")
            Dim vinos As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(Pantallas.Control(Of Control)(traza, "BdgOrigenVino1"), "grdVinos")
            CollectionAssert.AreEqual(New String() {"T25"}, Pantallas.Columna(vinos, "Lote"))
            Pantallas.Campo(Of Control)(traza, "txtLote").Text = "T24"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(traza, "ExecuteQuery"))
            CollectionAssert.AreEqual(New String() {"T24"}, Pantallas.Columna(vinos, "Lote"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>Opened from its menu, by a seal of the seals' lot PR085 (R, 1000 to 1199) put on T26: T26's sale.</summary>
    <Test()> Public Sub TrazabilidadPorPrecintaLlegaALaVentaDelVinoPrecintado()
        Dim form As Form = Pantallas.Abrir("BDGCITR")
        Try
            Pantallas.Campo(Of System.Windows.Forms.RadioButton)(form, "rbComponente").Checked = True
            Pantallas.SinMensajes(Sub() Pantallas.Campo(Of AdvSearch)(form, "advIDArticulo").Text = "B085-PREC")
            Pantallas.Campo(Of NumericTextBox)(form, "txtPrecinta").Text = "1050"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEqual(New String() {"AV-089"}, Pantallas.Columna(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "grdSalidas"), "Documento"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The wine's traceability (BDGTRAZVINO) on D005B: T26 chosen draws it with T25 and T24 under it.</summary>
    <Test()> Public Sub TrazabilidadDeVinoDibujaLosVinosDeLosQueSeHizo()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGTRAZVINO"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"D005B"}))
            Application.DoEvents()
            Dim vinos As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(Pantallas.Control(Of Control)(form, "BdgOrigenVino1"), "grdVinos")
            Pantallas.SinMensajes(Sub() vinos.Row = Pantallas.Fila(vinos, "Lote", "T26"))
            Application.DoEvents()
            Dim n As List(Of Object) = Nodos(form)
            CollectionAssert.AreEquivalent(New String() {"T26", "T25", "T24"}, Lotes(n))
            Dim t25 As Object = n(Lotes(n).IndexOf("T25"))
            Assert.AreEqual(75, CDbl(t25.GetType().GetField("Quantity").GetValue(t25)), 0.0001)
            ' Drawn one level right of T26; the mouse over it shows its lot in the tooltip.
            Dim caja As Drawing.Rectangle = CType(t25.GetType().GetField("Rect", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(t25), Drawing.Rectangle)
            Assert.AreEqual(190, caja.X)
            Dim panel As ScrollableControl = Pantallas.Control(Of ScrollableControl)(form, "pnlPaint")
            panel.GetType().GetMethod("OnMouseMove", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(panel, New Object() {New MouseEventArgs(MouseButtons.None, 0, caja.X + 10 + panel.AutoScrollPosition.X, caja.Y + 10 + panel.AutoScrollPosition.Y, 0)})
            StringAssert.Contains("Lote : T25", Pantallas.Campo(Of ToolTip)(form, "NodeTooltip").GetToolTip(panel))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A sales note lot's traceability (BDGTRAZVINOAV) on AV-089's lot T26: the note, the wine T26 and its wines.</summary>
    <Test()> Public Sub TrazabilidadDeLoteDeAlbaranDibujaElAlbaranYSusVinos()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGTRAZVINOAV"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {890001}))
            Application.DoEvents()
            Assert.AreEqual("E099CLI", CStr(form.CurrentRow("IDCliente")))
            Dim n As List(Of Object) = Nodos(form)
            CollectionAssert.AreEquivalent(New String() {"T26", "T26", "T25", "T24"}, Lotes(n))
            StringAssert.Contains("AV : AV-089", CStr(n(0).GetType().GetField("Text").GetValue(n(0))))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The wine's traceability's "Lanzar Análisis" on T26 (D005B): the new analysis dialog shows T26's tank and lot,
    ''' and accepted with the template B005AN it writes T26's analysis with its variable's line and opens it in BDGVA.</summary>
    <Test()> Public Sub LanzarAnalisisCreaElAnalisisDelVino()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGTRAZVINO"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"D005B"}))
            Dim origen As Control = Pantallas.Control(Of Control)(form, "BdgOrigenVino1")
            Dim vinos As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(origen, "grdVinos")
            Pantallas.SinMensajes(Sub() vinos.Row = Pantallas.Fila(vinos, "Lote", "T26"))
            Dim lote As String = Nothing
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Campo(Of Janus.Windows.UI.CommandBars.UICommand)(origen, "mnuLanzarAnalisis").PerformClick(),
                Function(f As Form, t As String) As DialogResult
                    lote = Pantallas.Campo(Of Control)(f, "txtDeposito").Text & "/" & Pantallas.Campo(Of Control)(f, "txtLote").Text
                    Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(f, "AdvIDAnalisis").Value = "B005AN"
                    Pantallas.Campo(Of System.Windows.Forms.Button)(f, "cmdAceptar").PerformClick()
                    Return DialogResult.OK
                End Function)
            CollectionAssert.AreEqual(New String() {"Nuevo Análisis"}, textos)
            Assert.AreEqual("D005B/T26", lote)
            Dim analisis As DataTable = New DataEngine().Filter("tbBdgVinoAnalisis", New GuidFilterItem("IDVino", VinoT26))
            Assert.AreEqual(1, analisis.Rows.Count)
            Assert.AreEqual(1, New DataEngine().Filter("tbBdgVinoVariable", New GuidFilterItem("IDVinoAnalisis", analisis.Rows(0)("IDVinoAnalisis"))).Rows.Count)
            Assert.IsTrue(ExpertisApp.IsFormOpen("BDGVA"))
        Finally
            Pantallas.Cerrar()
            Dim ba As New BdgVinoAnalisis
            For Each r As DataRow In ba.Filter(New GuidFilterItem("IDVino", VinoT26)).Rows
                Dim bv As New BdgVinoVariable
                bv.Delete(bv.Filter(New GuidFilterItem("IDVinoAnalisis", r("IDVinoAnalisis"))))
                ba.Delete(ba.SelOnPrimaryKey(r("IDVinoAnalisis")))
            Next
        End Try
    End Sub

    ''' <summary>A wine's traceability stops at a wine made by an operation of the type asked for: T26 made by
    ''' OP085-2 (B005TRA) shows alone; with no type it shows its wines in their shares (75% and 25%).</summary>
    <Test()> Public Sub ExplosionTrazabilidadSeDetieneEnElTipoDeOperacion()
        Dim bv As New BdgVino
        Dim dt As DataTable = bv.SelOnPrimaryKey(VinoT26)
        dt.Rows(0)("NOperacion") = "OP085-2"
        bv.Update(dt)
        Try
            Dim todo As DataTable = ExpertisApp.ExecuteTask(Of BdgVino.StExplosionTraza, DataTable)(AddressOf BdgVino.ExplosionTrazabilidad, New BdgVino.StExplosionTraza(VinoT26, ""))
            CollectionAssert.AreEqual(New Object() {100.0, 75.0, 25.0}, todo.AsEnumerable().Select(Function(r) CObj(Math.Round(CDbl(r("Prctj")), 4))).ToArray())
            CollectionAssert.AreEqual(New Object() {0, 1, 1}, todo.AsEnumerable().Select(Function(r) r("idpdr")).ToArray())
            Dim hasta As DataTable = ExpertisApp.ExecuteTask(Of BdgVino.StExplosionTraza, DataTable)(AddressOf BdgVino.ExplosionTrazabilidad, New BdgVino.StExplosionTraza(VinoT26, "B005TRA"))
            Assert.AreEqual(1, hasta.Rows.Count)
            Assert.AreEqual("OP085-2", hasta.Rows(0)("NOperacion"))
        Finally
            dt = bv.SelOnPrimaryKey(VinoT26)
            dt.Rows(0)("NOperacion") = DBNull.Value
            bv.Update(dt)
        End Try
    End Sub

End Class
