' 005 Bodega: the buildings (Bodega > Depósitos > Naves) and their diagram of deposits (Diagrama de Naves), opened
' from their menu items; the building's cost spread over the wines that stood in its deposits. N094 (centre C094,
' 10 a day): N94A (600 l) stood in the tank D094A from 1 January 2026 until it made N94C in the barrels D094B on the
' 21st; N94B (400 l) has stood in D094A since the 11th.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly VinoN94A As New Guid("c0940000-0000-0000-0000-000000000001")
    Private Shared ReadOnly VinoN94B As New Guid("c0940000-0000-0000-0000-000000000002")
    Private Shared ReadOnly VinoN94C As New Guid("c0940000-0000-0000-0000-000000000003")

    ''' <summary>N094 shows with its centre and its description is saved; its history shows December's run, and "Lanzar
    ''' Coste" from the day after it to 31 January spreads 31 days of C094 (310) over the wines by litres and days:
    ''' N94A 600 l x 20, N94B 400 l x 21, N94C 600 l x 11; the run joins the history.</summary>
    <Test()> Public Sub NaveMuestraGuardaYReparteSuCoste()
        Dim bo As New BdgNave
        Dim lineas As New BdgVinoCentro
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGNAVE"), GridMnto)
        Try
            Dim fila As Integer = Pantallas.Fila(form.Grid, "IDNave", "N094")
            Assert.AreEqual("C094", CStr(form.Grid.GetRow(fila).Cells("IDCentro").Value))
            Pantallas.Escribir(form.Grid, fila, "DescNave", "Nave de crianza en barrica")
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Nave de crianza en barrica", bo.SelOnPrimaryKey("N094").Rows(0)("DescNave"))

            form.Grid.Row = Pantallas.Fila(form.Grid, "IDNave", "N094")
            Dim accion = Function(nombre As String) form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre).ActionSub
            Dim costes As New List(Of String)
            Pantallas.Responder(Sub() accion("Histórico de Coste Vino por estancia en Nave").Invoke(),
                                Function(f As Form, texto As String)
                                    costes = Pantallas.Columna(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(f, "Grid1"), "Coste")
                                    Return DialogResult.Cancel
                                End Function)
            CollectionAssert.AreEqual(New String() {"310"}, costes)

            Dim textos As List(Of String) = Pantallas.Responder(Sub() accion("Lanzar Coste Vino por estancia en Nave").Invoke(),
                Function(f As Form, texto As String)
                    If f.GetType().Name <> "frmLanzarCosteVino" Then Return DialogResult.OK
                    Assert.AreEqual(#1/1/2026#, CDate(Pantallas.Control(Of CalendarBox)(f, "cbxFechaDesde").Value))
                    Pantallas.Control(Of CalendarBox)(f, "cbxFechaHasta").Value = #1/31/2026#
                    Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "btnAceptar").PerformClick()
                    Return DialogResult.OK
                End Function)
            CollectionAssert.Contains(textos, "Operación realizada con éxito.")
            Dim dt As DataTable = lineas.Filter(New StringFilterItem("IDCentro", "C094"))
            Dim importe = Function(v As Guid) dt.AsEnumerable().Where(Function(r) v.Equals(r("IDVino"))).Sum(Function(r) CDbl(r("Tiempo")) * CDbl(r("Tasa")))
            Assert.AreEqual(3, dt.Rows.Count)
            Assert.AreEqual(310 * 12000 / 27000, importe(VinoN94A), 0.0001)
            Assert.AreEqual(310 * 8400 / 27000, importe(VinoN94B), 0.0001)
            Assert.AreEqual(310 * 6600 / 27000, importe(VinoN94C), 0.0001)
            Assert.AreEqual(11, CDbl(dt.AsEnumerable().First(Function(r) VinoN94C.Equals(r("IDVino")))("Tiempo")))
            Assert.AreEqual(1, New BdgNaveHist().SelOnPrimaryKey("N094", #1/1/2026#).Rows.Count)
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("N094")
            dt.Rows(0)("DescNave") = "Nave de crianza"
            bo.Update(dt)
            lineas.Delete(lineas.Filter(New StringFilterItem("IDCentro", "C094")))
            Dim h As New BdgNaveHist
            h.Delete(h.Filter(New DateFilterItem("FechaDesde", FilterOperator.GreaterThan, #12/31/2025#)))
        End Try
    End Sub

    ''' <summary>The diagram draws N094's tank with the wine it holds and its stack of barrels; a deposit moved on the plan
    ''' keeps its place; its cost launch is for N094; the filter by lot and kind draws only the deposits holding it, and cleared, all.</summary>
    <Test()> Public Sub DgrmNaveDibujaSusDepositosYGuardaSuSitio()
        Dim bo As New BdgDeposito
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDGRMNAVE"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"N094"}))
            Application.DoEvents()
            Dim panel As ScrollableControl = Pantallas.Control(Of ScrollableControl)(form, "PaintPanel")
            CollectionAssert.AreEquivalent(New String() {"D094A", "D094B"}, panel.Controls.Cast(Of Control)().Select(Function(c) c.Name).ToArray())
            Dim tanque As Control = panel.Controls("D094A")
            StringAssert.Contains("o: 400", tanque.Text)
            StringAssert.Contains("N94B", tanque.Text)
            Assert.AreEqual("CtrlPilaBarricas", panel.Controls("D094B").GetType().Name)

            tanque.Left = 40 + panel.AutoScrollPosition.X
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(40, CInt(bo.SelOnPrimaryKey("D094A").Rows(0)("PosX")))

            ' Its "Lanzar Coste" offers the building shown (the dialog's building can't be chosen there).
            Dim nave As String = Nothing
            Pantallas.Accion(form, "Lanzar Coste Vino por estancia en Nave", Function(f As Form, texto As String)
                                                                                  nave = CStr(Pantallas.Control(Of AdvSearch)(f, "advIDNave").Value)
                                                                                  Return DialogResult.Cancel
                                                                              End Function)
            Assert.AreEqual("N094", nave)

            Pantallas.Comando(form, "ShowFilterCriteria1")
            Pantallas.Control(Of Control)(form, "txtLote").Text = "N94C"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxTipoDep").Value = CInt(TipoDeposito.Barrica)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteFilter1"))
            CollectionAssert.AreEqual(New String() {"D094B"}, panel.Controls.Cast(Of Control)().Select(Function(c) c.Name).ToArray())
            ' Cleared, the filter draws them all again.
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ClearFilter1"))
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteFilter1"))
            Assert.AreEqual(2, panel.Controls.Count)
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("D094A")
            dt.Rows(0)("PosX") = 10
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>A wine stands in its deposit from its date until the first wine made from it, or to the end of the
    ''' dates; its quantity is what went into the wines made from it and what its deposit holds.</summary>
    <Test()> Public Sub EstanciasEnNaveDesdeSuFechaHastaElVinoHechoDeEl()
        Dim dias = Function(desde As Date, hasta As Date) ExpertisApp.ExecuteTask(Of BdgNave.StCrearVinosCentro, List(Of BdgNave.EstanciaVino))(AddressOf BdgNave.EstanciasEnNave, New BdgNave.StCrearVinosCentro("N094", desde, hasta)).ToDictionary(Function(e) e.IDVino, Function(e) e.Dias & "x" & e.Cantidad)
        Dim enero As Dictionary(Of Guid, String) = dias(#1/15/2026#, #1/25/2026#)
        Assert.AreEqual("6x600", enero(VinoN94A))
        Assert.AreEqual("11x400", enero(VinoN94B))
        Assert.AreEqual("5x600", enero(VinoN94C))
        CollectionAssert.AreEquivalent(New Guid() {VinoN94B, VinoN94C}, dias(#2/1/2026#, #2/10/2026#).Keys)
    End Sub

End Class
