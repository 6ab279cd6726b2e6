' 045 OrdenFabricacion: the complete order report (MCTLPRODOFCOMP, MntCtlProdOFCompleta) and the structure
' control query (CIOFCTRLE, CIOFCtrlEstructura), opened from their menu items (Producción > Órdenes de
' fabricación) over the seeded order OF045-0004 (990480: 4 tables P045-MESA in A4ALM, one top
' P045-TAPA each with 5% waste, line 990481) and its report 990484 whose 2 tops (line 990485) have no
' stock movement yet (db/app/seed/52_045_OrdenFabricacion.sql).
<TestFixture()> Public Class OrdenFabricacionCompletaTests

    Private Const IDOrden As Integer = 990480
    Private Const IDMaterial As Integer = 990481

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Stock(ByVal articulo As String) As Double
        Return CDbl(New ArticuloAlmacen().SelOnPrimaryKey(articulo, "A4ALM").Rows(0)("StockFisico"))
    End Function

    ''' <summary>Gives the article a standard price; the one it had.</summary>
    Private Shared Function PrecioEstandar(ByVal articulo As String, ByVal precio As Object) As Object
        Dim art As New Articulo
        Dim dt As DataTable = art.SelOnPrimaryKey(articulo)
        Dim antes As Object = dt.Rows(0)("PrecioEstandarA")
        dt.Rows(0)("PrecioEstandarA") = precio
        art.Update(dt)
        Return antes
    End Function

    Private Shared Function Consumida() As Double
        Return CDbl(New OrdenEstructura().SelOnPrimaryKey(IDMaterial).Rows(0)("QConsumida"))
    End Function

    <Test()> Public Sub MntCtlProdOFCompletaDescuentaElMaterialYDaEntradaALasMesas()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MCTLPRODOFCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDOrden}))
            Assert.AreEqual("OF045-0004", form.CurrentRow("NOrden"))
            Assert.AreEqual("OF045-0004", Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "TxtNOrden").Text)
            CollectionAssert.AreEqual({"P045-TAPA"}, Pantallas.Columna(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "grxMateriales"), "IDComponente"))
            Dim tapas As Double = Stock("P045-TAPA")
            Dim mesas As Double = Stock("P045-MESA")
            Dim consumido As Double = Consumida()
            Dim fabricada As Double = CDbl(New OrdenFabricacion().SelOnPrimaryKey(IDOrden).Rows(0)("QFabricada"))

            ' 2 good tables: the top line is saved with 2 * 1 * 1.05 to discount.
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "ntbBuenas").Value = 2
            Pantallas.Accion(form, "Actualizar cantidad a descontar", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
            Assert.AreEqual(2.1, CDbl(New OrdenEstructura().SelOnPrimaryKey(IDMaterial).Rows(0)("QDescontar")), 0.0001)

            Dim textos As List(Of String) = Pantallas.Accion(form, "Actualizar OF. completa", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)

            Dim orden As DataRow = New OrdenFabricacion().SelOnPrimaryKey(IDOrden).Rows(0)
            Assert.AreEqual(fabricada + 2, CDbl(orden("QFabricada")), String.Join(" | ", textos))
            Assert.AreEqual(consumido + 2.1, Consumida(), 0.0001, "the tops consumed")
            Assert.AreEqual(tapas - 2.1, Stock("P045-TAPA"), 0.0001, "left the warehouse")
            Assert.AreEqual(mesas + 2, Stock("P045-MESA"), 0.0001, "and the tables entered it")
            Dim partes As DataTable = New OFControl().Filter(New NumberFilterItem("IDOrden", IDOrden))
            Dim completa As DataRow = partes.Select("ControlOFCompleta = true", "IDOFControl DESC")(0)
            Assert.AreEqual(2, CDbl(completa("QBuena")))
            Dim lineas As DataTable = New OFControlEstructura().Filter(New NumberFilterItem("IDOFControl", completa("IDOFControl")))
            CollectionAssert.AreEquivalent({-2.1, 2.0}, lineas.Rows.Cast(Of DataRow)().Select(Function(r) Math.Round(CDbl(r("QMovimiento")), 4)).ToList())
            Assert.IsTrue(lineas.Rows.Cast(Of DataRow)().All(Function(r) Not IsDBNull(r("IDLineaMovimiento"))), "each line keeps its movement")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' With the permanent inventory (INVPERMAN) and the articles priced (standard: the top 10, the table
    ''' 30), the complete report of 2 tables writes the tops' exit and the tables' entry at those prices
    ''' (the stock code values a movement handed none) and posts them: the consumption of 2.1 tops (21)
    ''' and the output of 2 tables (60), each on the stock account (MovtoOutput, 300000001) against the
    ''' variation of stocks (610000001; db/app/seed/70_073_ContabilizacionStocks.sql).
    ''' </summary>
    <Test()> Public Sub MntCtlProdOFCompletaContabilizaSusMovimientosValoradosConElInventarioPermanente()
        Dim tapa As Object = PrecioEstandar("P045-TAPA", 10)
        Dim mesa As Object = PrecioEstandar("P045-MESA", 30)
        Try
            ConParametro("INVPERMAN", "1",
                Sub()
                    Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MCTLPRODOFCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
                    Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDOrden}))
                    Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "ntbBuenas").Value = 2
                    Pantallas.Accion(form, "Actualizar cantidad a descontar", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
                    Pantallas.Accion(form, "Actualizar OF. completa", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
                End Sub)

            Dim parte As DataRow = New OFControl().Filter(New NumberFilterItem("IDOrden", IDOrden), "IDOFControl DESC").Rows(0)
            Dim lineas As Object() = New OFControlEstructura().Filter(New NumberFilterItem("IDOFControl", parte("IDOFControl"))).Rows.Cast(Of DataRow)().Select(Function(r) r("IDLineaMovimiento")).ToArray()
            Dim movimientos As DataTable = New HistoricoMovimiento().Filter(New InListFilterItem("IDLineaMovimiento", lineas, FilterType.Numeric))
            Dim tapas As DataRow = movimientos.Select("IDArticulo = 'P045-TAPA'").Single()
            Dim mesas As DataRow = movimientos.Select("IDArticulo = 'P045-MESA'").Single()
            Assert.AreEqual(10, CDbl(tapas("PrecioA")), 0.0001)
            Assert.AreEqual(30, CDbl(mesas("PrecioA")), 0.0001)

            Dim apuntes As DataTable = New DataEngine().Filter("tbDiarioContable", New InListFilterItem("IDDocumento", lineas, FilterType.Numeric))
            Dim consumo As DataRow() = apuntes.Select("IDDocumento = " & tapas("IDLineaMovimiento"), "DH")
            Dim salida As DataRow() = apuntes.Select("IDDocumento = " & mesas("IDLineaMovimiento"), "DH")
            CollectionAssert.AreEqual({"610000001 D 21", "300000001 H 21"}, consumo.Select(Function(r) r("IDCContable") & " " & r("DH") & " " & Math.Round(CDbl(r("ImpDebeA")) + CDbl(r("ImpHaberA")), 2)).ToList())
            CollectionAssert.AreEqual({"300000001 D 60", "610000001 H 60"}, salida.Select(Function(r) r("IDCContable") & " " & r("DH") & " " & Math.Round(CDbl(r("ImpDebeA")) + CDbl(r("ImpHaberA")), 2)).ToList())
            Assert.AreEqual(1, consumo.Select(Function(r) r("NAsiento")).Distinct().Count(), "the consumption is one entry")
            Assert.AreEqual(1, salida.Select(Function(r) r("NAsiento")).Distinct().Count(), "the output is one entry")
        Finally
            PrecioEstandar("P045-TAPA", tapa)
            PrecioEstandar("P045-MESA", mesa)
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' Two complete reports of one day with the permanent inventory (the table's standard price 45), of 3
    ''' tables and then of 1: each output is posted on the stock account by its own tables, 135 and then
    ''' 45, not with the day's earlier entries again.
    ''' </summary>
    <Test()> Public Sub UnSegundoParteCompletoDelDiaContabilizaSoloSusMesas()
        Dim tapa As Object = PrecioEstandar("P045-TAPA", 12)
        Dim mesa As Object = PrecioEstandar("P045-MESA", 45)
        Dim salidas As New List(Of String)
        Try
            ConParametro("INVPERMAN", "1",
                Sub()
                    Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MCTLPRODOFCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
                    For Each buenas As Integer In {3, 1}
                        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDOrden}))
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "ntbBuenas").Value = buenas
                        Pantallas.Accion(form, "Actualizar cantidad a descontar", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
                        Pantallas.Accion(form, "Actualizar OF. completa", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)
                        Dim parte As DataRow = New OFControl().Filter(New NumberFilterItem("IDOrden", IDOrden), "IDOFControl DESC").Rows(0)
                        Dim lineas As Object() = New OFControlEstructura().Filter(New NumberFilterItem("IDOFControl", parte("IDOFControl"))).Rows.Cast(Of DataRow)().Select(Function(r) r("IDLineaMovimiento")).ToArray()
                        Dim entrada As DataRow = New HistoricoMovimiento().Filter(New InListFilterItem("IDLineaMovimiento", lineas, FilterType.Numeric)).Select("IDArticulo = 'P045-MESA'").Single()
                        Dim apunte As DataRow = New DataEngine().Filter("tbDiarioContable", New NumberFilterItem("IDDocumento", entrada("IDLineaMovimiento"))).Select("DH = 'D'").Single()
                        salidas.Add(apunte("IDCContable") & " " & Math.Round(CDbl(apunte("ImpDebeA")), 2))
                    Next
                End Sub)
            CollectionAssert.AreEqual({"300000001 135", "300000001 45"}, salidas)
        Finally
            PrecioEstandar("P045-TAPA", tapa)
            PrecioEstandar("P045-MESA", mesa)
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' "Reimprimir etiquetas" of OF045-0001 (990450): its selection of work reports (the view
    ''' vRptEtiquetasEmpaquetado) shows the report 990454, whose 5 good tables at 2 a box make labels of 2, 2 and 1.
    ''' </summary>
    <Test()> Public Sub ReimprimirEtiquetasHaceLasDelParteElegido()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MCTLPRODOFCOMP"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {990450}))
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.NumericTextBox)(form, "NtbPiezasCaja").Value = 2
            Dim partes As List(Of String) = Nothing
            Pantallas.Accion(form, "Reimprimir etiquetas", Function(f As System.Windows.Forms.Form, texto As String)
                                                                 Dim g As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "grid")
                                                                 partes = Pantallas.Columna(g, "IDOFControl")
                                                                 g.CheckAllRecords()
                                                                 Pantallas.Campo(Of System.Windows.Forms.Button)(f, "cmdOk").PerformClick()
                                                                 Return System.Windows.Forms.DialogResult.OK
                                                             End Function)
            CollectionAssert.AreEqual({"990454"}, partes)
            Dim etiquetas As DataTable = Ayudas.Informe()
            CollectionAssert.AreEqual({2, 2, 1}, etiquetas.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("Cantidad"))).ToList())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaOrdenSinRutaNoAdmiteElParteCompleto()
        ' OF045-0003 (990470) has no operation.
        Dim datos As New OFControl.DataActualizarOFCompleta
        datos.IDOrden = 990470
        datos.Fecha = Today
        datos.QBuena = 1
        Dim antes As Double = CDbl(New OrdenFabricacion().SelOnPrimaryKey(990470).Rows(0)("QFabricada"))
        Dim ex As Exception = Assert.Catch(Sub() Call New DataEngine().ExecuteTask(GetType(OFControl), "ActualizarOFCompleta", datos))
        StringAssert.Contains("Ruta", ex.ToString())
        Assert.AreEqual(antes, CDbl(New OrdenFabricacion().SelOnPrimaryKey(990470).Rows(0)("QFabricada")))
        Assert.AreEqual(0, New OFControl().Filter(New NumberFilterItem("IDOrden", 990470)).Rows.Count)
    End Sub

    <Test()> Public Sub CIOFCtrlEstructuraDaSalidaALaLineaMarcadaSinMovimiento()
        Try
            Dim form As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CIOFCTRLE"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "IDOFControlEstructura"), "990485")
            Dim tapas As Double = Stock("P045-TAPA")
            Dim consumido As Double = Consumida()

            Pantallas.Marcar(form, "IDOFControlEstructura", "990485")
            Pantallas.Accion(form, "Actualizar Stock", Function(f As System.Windows.Forms.Form, texto As String) System.Windows.Forms.DialogResult.OK)

            Dim linea As DataRow = New OFControlEstructura().SelOnPrimaryKey(990485).Rows(0)
            Assert.IsFalse(IsDBNull(linea("IDLineaMovimiento")), "the line keeps its movement")
            Assert.AreEqual(-2, CDbl(linea("QMovimiento")))
            Assert.AreEqual(tapas - 2, Stock("P045-TAPA"), 0.0001)
            Assert.AreEqual(consumido + 2, Consumida(), 0.0001)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

End Class
