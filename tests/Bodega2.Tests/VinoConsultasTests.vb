' 005 Bodega: the wines' queries, opened from their menu items: the wines' history (Bodega > Depósitos), the
' treatments, the machines' time and the labour given to the wines and the treatments' tree (Bodega >
' Operaciones). T25 got a pump's 2 hours and 3 hours of labour in the racking OP005-1, T24 sulphur (lot SO2-25)
' in OP085-1; T26, made from T25 (150 l) and T24 (50 l), got 200 seals of lot PR085 (series R, 1000 to 1199).
Partial Public Class BodegaMaestrosTests

    Private Shared Function Consulta(ByVal [alias] As String) As CIMntoBase
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir([alias]), CIMntoBase)
        Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
        Return form
    End Function

    ''' <summary>The treatments show T24's sulphur; a seal number keeps the lot whose range holds it.</summary>
    <Test()> Public Sub TratamientosMuestranElMaterialYLaPrecintaDeSuRango()
        Try
            Dim form As CIMntoBase = Consulta("BDGCITRATAMIENTOS")
            Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "Grid")
            Assert.AreEqual("OP085-1", grid.GetRow(Pantallas.Fila(grid, "Lote", "SO2-25")).Cells("NOperacion").Value)
            Pantallas.Control(Of Control)(form, "ntxtNPrecinta").Text = "1100"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEqual(New String() {"PR085"}, Pantallas.Columna(grid, "Lote"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The machines' time shows the pump's 2 hours on T25 at 15 (30).</summary>
    <Test()> Public Sub CentrosPorVinoMuestranElCentroDelVino()
        Try
            Dim grid As Grid = Pantallas.Campo(Of Grid)(Consulta("BDGCIVINOCENTRO"), "Grid")
            Dim fila As Integer = Pantallas.Fila(grid, "IDCentro", "B085BOM")
            Assert.AreEqual("T25", grid.GetRow(fila).Cells("Lote").Value)
            Assert.AreEqual(30, CDbl(grid.GetRow(fila).Cells("Importe").Value))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The labour shows the vine grower's 3 hours on T25; the item and deposit kind chosen keep its rows.</summary>
    <Test()> Public Sub ManoDeObraPorVinoMuestraElOperarioDelVino()
        Try
            Dim form As CIMntoBase = Consulta("BDGCIVINOMOD")
            Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "Grid")
            Assert.AreEqual("T25", grid.GetRow(Pantallas.Fila(grid, "Operario", "B005OPE")).Cells("Lote").Value)
            Pantallas.SinMensajes(Sub() Pantallas.Control(Of AdvSearch)(form, "AdvArticulo").Text = "V005-TINTO")
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxTipoDep").Value = CInt(TipoDeposito.Deposito)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.Contains(Pantallas.Columna(grid, "Operario"), "B005OPE")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The history shows T23 with its origin; with the parameter BDGFUERAIN on, "Vino fuera de
    ''' Inventario" takes it out of the inventory.</summary>
    <Test()> Public Sub HistoricoDeVinosSacaElVinoDelInventario()
        Dim T23 As New Guid("c0050000-0000-0000-0000-000000000069")
        Dim par As New Cyrinex.Expertis.Business.General.Parametro
        Dim p As DataTable = par.AddNewForm()
        p.Rows(0)("IDParametro") = "BDGFUERAIN" : p.Rows(0)("DescParametro") = "Vinos fuera de inventario" : p.Rows(0)("Valor") = "S"
        par.Update(p)
        Try
            Dim form As CIMntoBase = Consulta("BDGCIHISTVINO")
            Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "Grid")
            grid.Row = Pantallas.Fila(grid, "Lote", "T23")
            Assert.AreEqual("Manual", grid.GetRow(grid.Row).Cells("Origen").Text)
            Dim fuera As Cyrinex.Expertis.Engine.UI.Action = grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Vino fuera de Inventario")
            Pantallas.SinMensajes(Sub() fuera.ActionSub.Invoke())
            Assert.IsTrue(CBool(New BdgVino().SelOnPrimaryKey(T23).Rows(0)("FueraInventario")))
            Assert.IsTrue(CBool(grid.GetRow(Pantallas.Fila(grid, "Lote", "T23")).Cells("FueraInventario").Value))
        Finally
            Pantallas.Cerrar()
            par.Delete(par.SelOnPrimaryKey("BDGFUERAIN"))
            Dim v As DataTable = New BdgVino().SelOnPrimaryKey(T23)
            v.Rows(0)("FueraInventario") = False
            Call New BdgVino().Update(v)
        End Try
    End Sub

    ''' <summary>The tree of lot T26 shows it whole, T25 (75%) and T24 (25%) below it and its seals.</summary>
    <Test()> Public Sub ArbolDeTratamientosMuestraElVinoSusOrigenesYMateriales()
        Try
            Dim form As Form = Pantallas.Abrir("TRAZATRATAMIENTOS")
            Pantallas.Control(Of Control)(form, "txtLoteVino").Text = "T26"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim arbol As TreeView = Pantallas.Campo(Of TreeView)(form, "tvwTratamientos")
            Assert.AreEqual(1, arbol.Nodes.Count)
            StringAssert.StartsWith("D005B - 100.0% - ", arbol.Nodes(0).Text)
            Dim hijos As List(Of String) = arbol.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToList
            Assert.IsTrue(hijos.Any(Function(t) t.StartsWith("D005A - 75.0% - ")), String.Join(" | ", hijos))
            Assert.IsTrue(hijos.Any(Function(t) t.StartsWith("D005C - 25.0% - ")), String.Join(" | ", hijos))
            Assert.IsTrue(hijos.Any(Function(t) t.StartsWith("B085-PREC - Precintas D.O. - ") AndAlso t.Contains("Lote PR085")), String.Join(" | ", hijos))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A material chooses the wines held now that got it or were made from one that did: the sulphur
    ''' given to T24 reaches T26; the seals given to T26 reach no other wine.</summary>
    <Test()> Public Sub ArbolDeTratamientosSigueElMaterialHastaLosVinosHechosDeEl()
        Dim T24 As New Guid("c0050000-0000-0000-0000-000000000002")
        Dim T26 As New Guid("c0050000-0000-0000-0000-000000000068")
        Dim azufre As New BdgVino.SetGetArbolTratamientosImpl("", "", "", "", "", "", "", "B005-SO2", "", 0, -1)
        CollectionAssert.AreEquivalent(New Guid() {T24, T26}, ExpertisApp.ExecuteTask(Of BdgVino.SetGetArbolTratamientosImpl, Guid())(AddressOf BdgVino.GetArbolTratamientosImpl, azufre))
        Dim precintas As New BdgVino.SetGetArbolTratamientosImpl("", "", "", "", "", "", "", "", "PR085", 0, -1)
        CollectionAssert.AreEqual(New Guid() {T26}, ExpertisApp.ExecuteTask(Of BdgVino.SetGetArbolTratamientosImpl, Guid())(AddressOf BdgVino.GetArbolTratamientosImpl, precintas))
        ' The wines below 30% of T26 are left out of its tree: T24 (25%).
        Dim ds As DataSet = ExpertisApp.ExecuteTask(Of BdgVino.StGetArbolTratamientoExpl, DataSet)(AddressOf BdgVino.GetArbolTratamientosExpl, New BdgVino.StGetArbolTratamientoExpl(T26, 30, 0, Date.MinValue))
        CollectionAssert.AreEqual(New String() {"T26", "T25"}, ds.Tables(0).AsEnumerable.Select(Function(r) CStr(r("Lote"))).ToArray)
    End Sub

End Class
