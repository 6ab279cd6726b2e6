' 005 Bodega: the cellar operations' analyses and wine movements and a wine's cost breakdown (BDGCOSTE). The racking
' O097 (2025-11-20) put 80 of Y971 into the barrel D097B as Y972, analysed that day (3.5 of AZUC116). The crianza C933
' (100 held) took 60 of J931 (its intake's 100 kg at 2) and 40 of J932 (200 kg at 1) and 5 of oak at 8 on 2025-11-10.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly VinoY972 As New Guid("c0970000-0000-0000-0000-000000000002")

    ''' <summary>Y972's sugar shows with its operation and type; a lower bound above its value leaves it out.</summary>
    <Test()> Public Sub ResultAnalisisMuestraLosValoresDeLasOperaciones()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIRESULTANALISISOP"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "NOperacion", "O097")
            Assert.AreEqual("AZUC116", CStr(form.Grid.GetRow(fila).Cells("IdVariable").Value))
            Assert.AreEqual(3.5, CDbl(form.Grid.GetRow(fila).Cells("ValorNumerico").Value), 0.000001)
            Assert.AreEqual("B005TRA", CStr(form.Grid.GetRow(fila).Cells("IDTipoOperacion").Value))

            Pantallas.Control(Of NumericTextBox)(form, "NTxtValorDesde").Value = 4
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "NOperacion"), "O097")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>O097 shows its origin Y971 and the wine it made, Y972 (80 each); "Ver Coste del Vino Detallado" on
    ''' Y972 opens its breakdown (BDGCOSTE) with the 80 it holds.</summary>
    <Test()> Public Sub MovimientosMuestraLaOperacionYAbreElCosteDelVino()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIMOVIMIENTOS"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "FwiNOperacionD").Text = "O097"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "FwiNOperacionH").Text = "O097"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"Y971", "Y972"}, Pantallas.Columna(form.Grid, "Lote"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "Lote", "Y972")
            Assert.IsTrue(CBool(form.Grid.GetRow(fila).Cells("Destino").Value))
            Assert.AreEqual(80.0, CDbl(form.Grid.GetRow(fila).Cells("Cantidad").Value), 0.000001)

            form.Grid.Row = fila
            Dim accion = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Ver Coste del Vino Detallado").ActionSub
            Pantallas.SinMensajes(Sub() accion.Invoke())
            Dim coste As SimpleMnto = Application.OpenForms.OfType(Of SimpleMnto)().First(Function(f) f.GetType().Name = "frmDesgloseCostes")
            Assert.AreEqual(VinoY972, CType(coste.CurrentRow("IDVino"), Guid))
            Assert.AreEqual(80.0, CDbl(Pantallas.Control(Of NumericTextBox)(coste, "FwiOcupacion").Value), 0.000001)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>An upper date typed without a time takes in its whole day: O097 (2025-11-20) is found up to that day.</summary>
    <Test()> Public Sub MovimientosFechaHastaTomaElDiaEntero()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIMOVIMIENTOS"), CIMnto)
        Try
            Dim hasta As CalendarBox = Pantallas.Control(Of CalendarBox)(form, "FwiFechaH")
            hasta.Value = #11/20/2025#
            Pantallas.Salir(hasta)
            Assert.AreEqual(#11/20/2025 11:59:59 PM#, CDate(hasta.Value))
            Pantallas.Control(Of CalendarBox)(form, "FwiFechaD").Value = #11/20/2025#
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "NOperacion"), "O097")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>C933's breakdown to 2025-12-31 (BDGCOSTE, the date as the deposits at a date give it): each intake by
    ''' the share that reached it (120 and 40), the oak (40); 200 in all, 2 a unit.</summary>
    <Test()> Public Sub DesgloseCostesMuestraElCosteDelVinoPorSusOrigenes()
        Try
            Dim ht As New Hashtable
            ht.Add("FechaHasta", #12/31/2025#)
            Pantallas.SinMensajes(Sub() ExpertisApp.OpenForm("BDGCOSTE", New GuidFilterItem("IDVino", FilterOperator.Equal, VinoC933), ht))
            Dim form As SimpleMnto = Application.OpenForms.OfType(Of SimpleMnto)().First(Function(f) f.GetType().Name = "frmDesgloseCostes")
            Dim num = Function(nombre As String) CDbl(Pantallas.Control(Of NumericTextBox)(form, nombre).Value)
            Assert.AreEqual(100.0, num("FwiOcupacion"), 0.000001)
            Assert.AreEqual(160.0, num("ntRTUva"), 0.000001)
            Assert.AreEqual(40.0, num("ntRTMat"), 0.000001)
            Assert.AreEqual(2.0, num("ntCosteUnit"), 0.000001)
            Assert.AreEqual(200.0, num("FwiImporteActual"), 0.000001)
            CollectionAssert.AreEquivalent(New String() {"120", "40"}, Pantallas.Columna(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "GridUvas"), "Importe"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>From 2025-11-11 the oak (2025-11-10) is left out: 160, 1.6 a unit as BdgCosteVino gives it; with no end
    ''' date the breakdown runs to today, given back in the request.</summary>
    <Test()> Public Sub CosteVinoDejaFueraLasLineasAntesDeLaFecha()
        Dim st As New BdgVino.StCoste(VinoC933, #11/11/2025#, Date.MinValue)
        Dim cv As CosteVino = ExpertisApp.ExecuteTask(Of BdgVino.StCoste, CosteVino)(AddressOf BdgVino.Coste, st)
        Assert.AreEqual(Date.Today, st.FHasta)
        Assert.AreEqual(0, cv.Materiales.Count)
        Assert.AreEqual(160.0, cv.Totales(0).CosteTotalAcum, 0.000001)
        Assert.AreEqual(1.6, cv.CosteUnitario, 0.000001)
    End Sub

End Class
