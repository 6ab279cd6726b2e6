' 005 Bodega: the deposits' screen (Bodega > Depósitos > Depósitos), opened from its menu item, with
' the wines each deposit holds (its origin tree, BdgOrigenVino): the barrel stack D005B holds T26
' (made of 150 l of the tank D005A's T25 and 50 l of D005C's T24) and T23; D005E is empty.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly VinoT25 As New Guid("c0050000-0000-0000-0000-000000000001")
    Private Shared ReadOnly VinoT26 As New Guid("c0050000-0000-0000-0000-000000000068")

    Private Shared Function Deposito(ByVal id As String) As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDEPOSITO"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The stack shows its wines, its barrels and its name in the wines' panel; its description changed is saved.</summary>
    <Test()> Public Sub DepositoMuestraLosVinosQueContieneYSeGuarda()
        Dim bo As New BdgDeposito
        Dim form As SimpleMnto = Deposito("D005B")
        Try
            Dim origen As Control = Pantallas.Control(Of Control)(form, "BdgVinoOrigen1")
            Dim vinos As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(origen, "grdVinos")
            CollectionAssert.AreEquivalent(New String() {"T26", "T23"}, Pantallas.Columna(vinos, "Lote"))
            Assert.AreEqual("DEPÓSITO:D005B - Pila de barricas", Pantallas.Campo(Of Control)(origen, "LblDescDeposito").Text)
            Assert.AreEqual("6", Pantallas.Campo(Of Control)(form, "NBars").Text)

            form.CurrentRow("DescDeposito") = "Pila de barricas nave 1"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Pila de barricas nave 1", bo.SelOnPrimaryKey("D005B").Rows(0)("DescDeposito"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("D005B")
            dt.Rows(0)("DescDeposito") = "Pila de barricas"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>The tank's wine shows its last analysis; T26 takes that of T25, which most of it was made of.</summary>
    <Test()> Public Sub ElUltimoAnalisisDeUnVinoEsElDeLosVinosDeLosQueSeHizo()
        Dim form As SimpleMnto = Deposito("D005A")
        Try
            Dim origen As Control = Pantallas.Control(Of Control)(form, "BdgVinoOrigen1")
            Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(origen, "GrdUltimoAnalisis")
            Assert.AreEqual("Rubí", Pantallas.Columna(grid, "Valor")(Pantallas.Fila(grid, "IDVariable", "B005COL")))
        Finally
            Pantallas.Cerrar()
        End Try
        Dim st As New BdgVinoAnalisis.StGetAnalisisTraza("B005AN", New Filter, "", "", True, Date.MinValue, Date.MinValue, "", -1, "", "", "", "", "", "", "")
        st.IDVino = VinoT26
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of BdgVinoAnalisis.StGetAnalisisTraza, DataTable)(AddressOf BdgVinoAnalisis.getAnalisisTrazabilidad, st)
        Assert.AreEqual(VinoT25, dt.Rows(0)("IDVinoPadre"))
        Assert.AreEqual("Rubí", dt.Rows(0)("B005COL"))
    End Sub

    ''' <summary>A wine's origins are those of the wines it was made of, in their share: T26 is 3/4 Tempranillo 2025 and 1/4 Garnacha 2024.</summary>
    <Test()> Public Sub LosOrigenesDeUnVinoSonLosDeLosVinosDeLosQueSeHizo()
        Dim r As DataExplosionVinoResult = ExpertisApp.ExecuteTask(Of DataExplosionVino, DataExplosionVinoResult)(AddressOf BdgExplosionVino.OrigenesVino, New DataExplosionVino(VinoT26))
        Dim variedades As Dictionary(Of String, Double) = r.Variedades.ToDictionary(Function(o) o.Codigo, Function(o) o.Porcentaje)
        Assert.AreEqual(75, variedades("TEMP"), 0.0001)
        Assert.AreEqual(25, variedades("GARN"), 0.0001)
        Assert.AreEqual(50, r.Añadas.Single(Function(o) o.Codigo = "2024").Cantidad, 0.0001)
    End Sub

    ''' <summary>An empty deposit has no wine to charge a processing cost to.</summary>
    <Test()> Public Sub UnDepositoVacioNoLanzaElCosteDeElaboracion()
        Dim form As SimpleMnto = Deposito("D005E")
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Lanzar Coste de Elaboración", Function(f As Form, t As String) DialogResult.OK)
            CollectionAssert.AreEqual(New String() {"El depósito está vacío"}, textos)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The processing cost launched on the tank is charged to its wine for all it holds, and its history shows it.</summary>
    <Test()> Public Sub ElCosteDeElaboracionSeCargaAlVinoDelDepositoYSeVeEnSuHistorico()
        Dim form As SimpleMnto = Deposito("D005A")
        Try
            Pantallas.Accion(form, "Lanzar Coste de Elaboración",
                Function(f As Form, t As String)
                    If f.Name = "frmLanzarCosteVendimiaAgrup" Then
                        CallByName(f, "IDArticulo", CallType.Let, "B005-SO2")
                        CallByName(f, "CosteUnitario", CallType.Let, 0.25)
                        Pantallas.Campo(Of System.Windows.Forms.Button)(f, "btnAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Dim lineas As DataTable = New BdgVinoMaterial().Filter(New GuidFilterItem("IDVino", VinoT25))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual(3000, CDbl(lineas.Rows(0)("Cantidad")))
            Assert.AreEqual(0.25, CDbl(lineas.Rows(0)("Precio")))
            Dim importes As List(Of String) = Nothing
            Pantallas.Accion(form, "Ver Histórico del Coste de Elaboración",
                Function(f As Form, t As String)
                    importes = Pantallas.Columna(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(f, "Grid"), "Importe")
                    Return DialogResult.OK
                End Function)
            CollectionAssert.AreEqual(New String() {"750"}, importes.Select(Function(i) CDbl(i).ToString()).ToList())
        Finally
            Pantallas.Cerrar()
            Dim bm As New BdgVinoMaterial
            bm.Delete(bm.Filter(New GuidFilterItem("IDVino", VinoT25)))
        End Try
    End Sub

End Class
