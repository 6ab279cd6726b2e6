' 005 Bodega: the grape cost of the intakes (Bodega > Costes > Coste de Entradas de Uva) and the vineyard
' projects (Bodega > Campo > Obras de Fincas), opened from their menu items: vineyard F087's project B087OBRA
' (real cost 1200) over the 3000 kg its vineyard delivered in 2025 (E-8701, E-8702) gives 0.4 per kg.
Partial Public Class BodegaMaestrosTests

    Private Shared Sub PonerCosteKg(ByVal IDEntrada As Integer, ByVal Coste As Double, ByVal Calculada As Boolean)
        Dim be As New BdgEntrada
        Dim dt As DataTable = be.SelOnPrimaryKey(IDEntrada)
        dt.Rows(0)("CosteKgUva") = Coste
        dt.Rows(0)("CosteKgUvaCalculada") = Calculada
        be.Update(dt)
    End Sub

    Private Shared Function CosteKg(ByVal IDEntrada As Integer) As Object()
        Dim r As DataRow = New BdgEntrada().SelOnPrimaryKey(IDEntrada).Rows(0)
        Return New Object() {CDbl(r("CosteKgUva")), CBool(r("CosteKgUvaCalculada"))}
    End Function

    Private Shared Sub RestaurarCostesKg()
        PonerCosteKg(908701, 0, False)
        PonerCosteKg(908702, 0.9, True)
        PonerCosteKg(908703, 0, False)
    End Sub

    ''' <summary>B087OBRA ticked, "Calcular Coste por Kg. de Uva": its 2025 intakes get 0.4 as calculated, the 2024 one nothing.</summary>
    <Test()> Public Sub ObraFincaCalculaElCosteKgDeSusEntradas()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIOBRAFINCA"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Assert.AreEqual(3000, CDbl(form.Grid.GetRow(Pantallas.Fila(form.Grid, "NObra", "B087OBRA")).Cells("Kilos").Value))
            Pantallas.Marcar(form, "NObra", "B087OBRA")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Calcular Coste por Kg. de Uva", Function(f As Form, t As String) DialogResult.OK)
            StringAssert.StartsWith("Proceso finalizado correctamente.", textos.Single())
            CollectionAssert.AreEqual(New Object() {0.4, True}, CosteKg(908701))
            CollectionAssert.AreEqual(New Object() {0.4, True}, CosteKg(908702))
            CollectionAssert.AreEqual(New Object() {0.0, False}, CosteKg(908703))
        Finally
            Pantallas.Cerrar()
            RestaurarCostesKg()
        End Try
    End Sub

    ''' <summary>The latest harvest's intakes; E-8701 and E-8702 ticked, "Modificación Automática" with 0.55: the calculated E-8702 keeps its cost.</summary>
    <Test()> Public Sub CosteEntradaUvaAutomaticaNoCambiaLasCalculadas()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCICOSTEENTRADAUVA"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.DoesNotContain(Pantallas.Columna(form.Grid, "NEntrada"), "E-8703")
            Pantallas.Marcar(form, "NEntrada", "E-8701")
            Pantallas.Marcar(form, "NEntrada", "E-8702")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Modificación Automática",
                Function(f As Form, t As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmCosteKg Then Pantallas.Control(Of NumericTextBox)(f, "nbxCoste").Value = 0.55
                    Return DialogResult.OK
                End Function)
            Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
            StringAssert.StartsWith("Proceso finalizado correctamente. Algunos registros no se han actualizado", textos(1))
            CollectionAssert.AreEqual(New Object() {0.55, False}, CosteKg(908701))
            CollectionAssert.AreEqual(New Object() {0.9, True}, CosteKg(908702))
        Finally
            Pantallas.Cerrar()
            RestaurarCostesKg()
        End Try
    End Sub

    ''' <summary>A typed cost changes only calculated intakes; undone, E-8702 gets back its project's 0.4.</summary>
    <Test()> Public Sub CosteEntradaUvaDeshacerVuelveAlCosteDeLaObra()
        Dim dt As New DataTable
        dt.Columns.Add("IDEntrada", GetType(Integer))
        dt.Columns.Add("CosteKgUvaCalculada", GetType(Boolean))
        dt.Columns.Add("CantidadMarca1", GetType(Double))
        dt.Rows.Add(908701, False, 0.7)
        dt.Rows.Add(908702, True, 0.8)
        Try
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf BdgEntrada.TratarEntradaUvaManualEntradasCalculadas, dt)
            CollectionAssert.AreEqual(New Object() {0.0, False}, CosteKg(908701))
            CollectionAssert.AreEqual(New Object() {0.8, True}, CosteKg(908702))
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf BdgEntrada.TratarEntradaUvaDeshacerManualEntradasCalculadas, dt)
            CollectionAssert.AreEqual(New Object() {0.0, False}, CosteKg(908701))
            CollectionAssert.AreEqual(New Object() {0.4, True}, CosteKg(908702))
        Finally
            RestaurarCostesKg()
        End Try
    End Sub

End Class
