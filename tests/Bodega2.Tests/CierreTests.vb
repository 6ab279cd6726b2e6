' 005 Bodega: the buildings' stay cost history and the deposits at a date (Bodega > Costes), opened from their menu
' items. N095 (centre C095, 1 a day) charged N94B 20 days at 0.5 in its December 2025 run (10); on 31 January 2026
' the building N094 holds N94B (400 l, D094A) and N94C (600 l, D094B), and N94A no more.
Partial Public Class BodegaMaestrosTests

    ''' <summary>N095's December line shows its run's first day and cost; "Lanzar Coste" for January puts the run in
    ''' N095's history (31 days at 1).</summary>
    <Test()> Public Sub CosteEstanciaHistMuestraYLanzaElCosteDeLaNave()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCICOSTEESTANCIAHIST"), CIMnto)
        Dim hist As New BdgNaveHist
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "IDNave", "N095")
            Assert.AreEqual(10.0, CDbl(form.Grid.GetRow(fila).Cells("Coste").Value), 0.000001)
            Assert.AreEqual(#12/1/2025#, CDate(form.Grid.GetRow(fila).Cells("FechaInicioCosteNave").Value))

            form.Grid.Row = fila
            Dim accion = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Lanzar Coste Vino por estancia en Nave").ActionSub
            Dim textos As List(Of String) = Pantallas.Responder(Sub() accion.Invoke(),
                Function(f As Form, texto As String)
                    If f.GetType().Name <> "frmLanzarCosteVino" Then Return DialogResult.OK
                    Pantallas.Control(Of CalendarBox)(f, "cbxFechaHasta").Value = #1/31/2026#
                    Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "btnAceptar").PerformClick()
                    Return DialogResult.OK
                End Function)
            CollectionAssert.Contains(textos, "Operación realizada con éxito.")
            Assert.AreEqual(31.0, CDbl(hist.SelOnPrimaryKey("N095", #1/1/2026#).Rows(0)("Coste")), 0.000001)
        Finally
            Pantallas.Cerrar()
            Dim f As New Filter
            f.Add(New StringFilterItem("IDNave", "N095"))
            f.Add(New DateFilterItem("FechaDesde", FilterOperator.GreaterThan, #12/31/2025#))
            hist.Delete(hist.Filter(f))
        End Try
    End Sub

    ''' <summary>N094's deposits on 31 January 2026, valued: N94B and N94C, 1000 litres, worth N94B's stay cost (10).</summary>
    <Test()> Public Sub DepositosEnFechaMuestraLosVinosValoradosDeLaNave()
        Dim form As CIMnto = Nothing
        Try
            ' It opens asking for the date, as its query runs on opening.
            CollectionAssert.AreEqual(New String() {"Introduzca la Fecha de Inventario."}, Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGCIDEPOSITOSENFECHA"), CIMnto)))
            Pantallas.Control(Of CalendarBox)(form, "cbxFechaInventario").Value = #1/31/2026#
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxIDNave").Value = "N094"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxValorado").Value = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumSiNo.Si)
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "ExecuteQuery"), DialogResult.OK)
            StringAssert.StartsWith("Proceso finalizado", textos.Last())
            CollectionAssert.AreEquivalent(New String() {"N94B", "N94C"}, Pantallas.Columna(form.Grid, "Lote"))
            Assert.AreEqual(1000.0, CDbl(Pantallas.Control(Of NumericTextBox)(form, "ntbTotalLitros").Value), 0.000001)
            Assert.AreEqual(10.0, CDbl(Pantallas.Control(Of NumericTextBox)(form, "ntbTotalImporte").Value), 0.000001)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>Not valued, the rows are worth 0; a wine its deposit holds no more (N94A) is left out.</summary>
    <Test()> Public Sub DepositosEnFechaSinValorarNiVinosVacios()
        Dim f As New Filter
        f.Add(New StringFilterItem("IDNave", "N094"))
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of BdgVino.StDepositosEnFecha, DataTable)(AddressOf BdgVino.DepositosEnFecha, New BdgVino.StDepositosEnFecha(#1/31/2026#, f, False))
        CollectionAssert.AreEquivalent(New String() {"N94B", "N94C"}, dt.AsEnumerable().Select(Function(r) CStr(r("Lote"))).ToArray())
        Assert.AreEqual(0.0, dt.AsEnumerable().Sum(Function(r) CDbl(r("Importe"))), 0.000001)
    End Sub

End Class
