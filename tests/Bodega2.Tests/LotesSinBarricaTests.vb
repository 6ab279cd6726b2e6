' 005 Bodega: the lots without a barrel (Bodega > Depósitos > Lotes sin Barrica), opened from its menu item:
' the barrel pile D084B holds a wine (lot T25B) without its barrel and one in barrel B005B001 with its old
' lot T24B; a wine no longer held there has the lot B005B001 and no barrel.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly VinoSinBarrica As New Guid("00000084-0000-0000-0000-000000000001")
    Private Shared ReadOnly VinoHistorico As New Guid("00000084-0000-0000-0000-000000000002")
    Private Shared ReadOnly VinoConBarrica As New Guid("00000084-0000-0000-0000-000000000003")

    Private Shared Sub PonerVino(ByVal IDVino As Guid, ByVal Lote As String, ByVal IDBarrica As Object)
        Dim bv As New BdgVino
        Dim dt As DataTable = bv.SelOnPrimaryKey(IDVino)
        dt.Rows(0)("Lote") = Lote
        dt.Rows(0)("IDBarrica") = IDBarrica
        bv.Update(dt)
    End Sub

    ''' <summary>The barrel typed for the wine without one is saved and the wine moves to the lots to update;
    ''' ticked there, its lot becomes the barrel's code.</summary>
    <Test()> Public Sub LotesSinBarricaAsignaLaBarricaYActualizaElLote()
        Dim form As Form = Pantallas.Abrir("BDGLOTESSINBARRICA")
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim historicos As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridVinosHistoricos")
            Dim sin As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridVinosActualesSinBarrica")
            Dim con As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridVinosActualesConBarrica")
            Pantallas.Fila(historicos, "Lote", "B005B001")
            Pantallas.Fila(con, "Lote", "T24B")

            Pantallas.Escribir(sin, Pantallas.Fila(sin, "Lote", "T25B"), "IDBarrica", "B005B001")
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmbUpdateVinosActualesSinBarrica").PerformClick())
            Assert.AreEqual("Barricas actualizadas.", textos(0).Split(ChrW(10))(0).Trim())
            Assert.AreEqual("B005B001", New BdgVino().SelOnPrimaryKey(VinoSinBarrica).Rows(0)("IDBarrica"))
            CollectionAssert.DoesNotContain(Pantallas.Columna(sin, "Lote"), "T25B")

            con.CheckRecord(Pantallas.Fila(con, "Lote", "T25B"))
            Pantallas.Responder(Sub() Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmbUpdateVinosActualesConBarrica").PerformClick())
            Assert.AreEqual("B005B001", New BdgVino().SelOnPrimaryKey(VinoSinBarrica).Rows(0)("Lote"))
            Assert.AreEqual("T24B", New BdgVino().SelOnPrimaryKey(VinoConBarrica).Rows(0)("Lote"))
            CollectionAssert.AreEqual(New String() {"T24B"}, Pantallas.Columna(con, "Lote"))
        Finally
            Pantallas.Cerrar()
            PonerVino(VinoSinBarrica, "T25B", DBNull.Value)
        End Try
    End Sub

    ''' <summary>A historic wine takes as its barrel its lot only where the lot is a barrel's code.</summary>
    <Test()> Public Sub LotesSinBarricaHistoricosTomanLaBarricaDeSuLote()
        Try
            Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgVino.UpdateVinosHistoricosSinBarrica, New Object())
            CollectionAssert.AreEqual(New Object() {VinoHistorico}, dt.AsEnumerable().Select(Function(r) r("IDVino")).ToArray())
            Assert.AreEqual("B005B001", New BdgVino().SelOnPrimaryKey(VinoHistorico).Rows(0)("IDBarrica"))
            Assert.AreEqual("T23B", ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BdgVino.GetVinosHistoricos, New Object()).Rows(0)("Lote"))
        Finally
            PonerVino(VinoHistorico, "B005B001", DBNull.Value)
        End Try
    End Sub

End Class
