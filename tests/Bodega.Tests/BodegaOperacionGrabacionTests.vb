' 064 Bodega: saving a cellar operation (ProcesoBdgOperacion) and the checks the operation control asks
' for; 077's planned operations' state change. Seed db/app/seed/86_005_BodegaOperacionGrabacion.sql:
' W861 (100 l of L86A in D086A), W862 (50 l of L86B in D086B), the type T086, the plan OPP086, the
' saved operation OP086 that made W863 (30 l of L86C in D086D).
<TestFixture()> Public Class BodegaOperacionGrabacionTests

    Private Shared ReadOnly W861 As New Guid("c0860000-0000-0000-0000-000000000001")
    Private Shared ReadOnly W862 As New Guid("c0860000-0000-0000-0000-000000000002")

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Shared Function Lote(ByVal lt As String, ByVal ubicacion As String) As Double
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", "V086-VINO"))
        f.Add(New StringFilterItem("Lote", lt))
        f.Add(New StringFilterItem("Ubicacion", ubicacion))
        Dim dt As DataTable = New DataEngine().Filter("tbArticuloAlmacenLote", f)
        Return If(dt.Rows.Count = 0, 0, CDbl(dt.Rows(0)("StockFisico")))
    End Function

    Private Shared Function EnDeposito(ByVal IDDeposito As String) As DataTable
        Return New DataEngine().Filter("tbBdgDepositoVino", New StringFilterItem("IDDeposito", IDDeposito))
    End Function

    ''' <summary>
    ''' A new trasiego: 60 of W861 (2 lost) into D086B as lot L86N, the line naming the wine it makes,
    ''' with 2 of sulphur on the whole operation shared globally. The operation takes its counter's
    ''' number; W861 keeps 60 less; the new wine holds the 58 and W862's 50 (which leave D086B into it) with
    ''' that structure; deposits' occupation and the lots' stock follow; the sulphur is charged to it.
    ''' </summary>
    <Test()> Public Sub GrabarUnaOperacionHaceElVinoDeDestino()
        Dim antes As Double = CDbl(New BdgDepositoVino().GetItemRow("D086A", W861)("Cantidad"))
        Dim cab As DataTable = New BdgOperacion().AddNew()
        Dim c As DataRow = cab.NewRow
        c("Fecha") = New Date(2025, 11, 5) : c("IDTipoOperacion") = "T086" : c("ImputacionRealMaterial") = True
        cab.Rows.Add(c)
        Dim lineas As DataTable = New BdgOperacionVino().AddNew()
        Dim nuevo As Guid = Guid.NewGuid
        lineas.Rows.Add(lineas.NewRow) : lineas.Rows.Add(lineas.NewRow)
        Dim o As DataRow = lineas.Rows(0), d As DataRow = lineas.Rows(1)
        o("IDVino") = W861 : o("IDDeposito") = "D086A" : o("Cantidad") = 60 : o("Merma") = 2 : o("Destino") = False
        d("IDVino") = nuevo : d("IDDeposito") = "D086B" : d("IDArticulo") = "V086-VINO" : d("Lote") = "L86N" : d("Cantidad") = 58 : d("Destino") = True
        Dim globales As DataTable = New BdgOperacionMaterial().AddNew()
        Dim m As DataRow = globales.NewRow
        m("IDArticulo") = "M086-SO2" : m("Cantidad") = 2
        globales.Rows.Add(m)

        Dim datos As New ProcesoBdgOperacion.DataActualizarVinos(c)
        datos.Lineas.Add(lineas)
        datos.Globales.Add(New ProcesoBdgOperacion.DataImputacionGlobal(globales, "BdgVinoMaterial", "ImputacionRealMaterial", "IDVinoMaterial", New String() {"Cantidad"}))
        ExpertisApp.ExecuteTask(Of ProcesoBdgOperacion.DataActualizarVinos)(AddressOf ProcesoBdgOperacion.ActualizarVinos, datos)

        StringAssert.StartsWith("OP", CStr(c("NOperacion")))
        Assert.AreEqual(antes - 60, CDbl(New BdgDepositoVino().GetItemRow("D086A", W861)("Cantidad")), 0.000001)
        Dim b As DataTable = EnDeposito("D086B")
        Assert.AreEqual(1, b.Rows.Count)
        Assert.AreEqual(nuevo, b.Rows(0)("IDVino"))
        Assert.AreEqual(108.0, CDbl(b.Rows(0)("Cantidad")), 0.000001)
        Dim estructura As DataTable = New DataEngine().Filter("tbBdgVinoEstructura", New GuidFilterItem("IDVino", nuevo))
        Assert.AreEqual(58.0, CDbl(estructura.Select("IDVinoComponente = '" & W861.ToString & "'")(0)("Cantidad")), 0.000001)
        Assert.AreEqual(50.0, CDbl(estructura.Select("IDVinoComponente = '" & W862.ToString & "'")(0)("Cantidad")), 0.000001)
        Dim vino As DataRow = New BdgVino().GetItemRow(nuevo)
        Assert.AreEqual("A086", vino("IDAlmacen")) : Assert.AreEqual("D086B", vino("IDDeposito")) : Assert.AreEqual(c("NOperacion"), vino("NOperacion"))
        Assert.AreEqual(antes - 60, CDbl(New BdgDeposito().GetItemRow("D086A")("Ocupacion")), 0.000001)
        Assert.AreEqual(108.0, CDbl(New BdgDeposito().GetItemRow("D086B")("Ocupacion")), 0.000001)
        Assert.AreEqual(antes - 60, Lote("L86A", "D086A"), 0.000001)
        Assert.AreEqual(0.0, Lote("L86B", "D086B"), 0.000001)
        Assert.AreEqual(108.0, Lote("L86N", "D086B"), 0.000001)
        Dim cargado As DataTable = New BdgVinoMaterial().Filter(New GuidFilterItem("IDVino", nuevo))
        Assert.AreEqual("M086-SO2", cargado.Rows(0)("IDArticulo"))
        Assert.AreEqual(2.0, CDbl(cargado.Rows(0)("Cantidad")), 0.000001)
        Assert.AreEqual(c("NOperacion"), cargado.Rows(0)("NOperacion"))
    End Sub

    ''' <summary>
    ''' OP086's W863 moves from D086D to D086E (its 30 l, its lot's stock, the wine's and the line's
    ''' deposit, both occupations); then its lot becomes L86D (the stock follows).
    ''' </summary>
    <Test()> Public Sub ElVinoDeDestinoCambiaDeDepositoYDeLote()
        Dim W863 As New Guid("c0860000-0000-0000-0000-000000000003")
        ExpertisApp.ExecuteTask(Of BdgOperacionVino.DataModificarOperacionVinoDestino)(AddressOf BdgOperacionVino.ModificarOperacionVinoDestino,
            New BdgOperacionVino.DataModificarOperacionVinoDestino(W863, "OP086", "D086E"))
        Assert.AreEqual(0, EnDeposito("D086D").Rows.Count)
        Assert.AreEqual(30.0, CDbl(EnDeposito("D086E").Rows(0)("Cantidad")), 0.000001)
        Assert.AreEqual("D086E", New BdgVino().GetItemRow(W863)("IDDeposito"))
        Assert.AreEqual("D086E", New BdgOperacionVino().Filter(New StringFilterItem("NOperacion", "OP086")).Rows(0)("IDDeposito"))
        Assert.AreEqual(0.0, CDbl(New BdgDeposito().GetItemRow("D086D")("Ocupacion")), 0.000001)
        Assert.AreEqual(30.0, CDbl(New BdgDeposito().GetItemRow("D086E")("Ocupacion")), 0.000001)
        Assert.AreEqual(0.0, Lote("L86C", "D086D"), 0.000001)
        Assert.AreEqual(30.0, Lote("L86C", "D086E"), 0.000001)

        ExpertisApp.ExecuteTask(Of BdgOperacionVino.DataModificarOperacionVinoDestino)(AddressOf BdgOperacionVino.ModificarOperacionVinoDestino,
            New BdgOperacionVino.DataModificarOperacionVinoDestino(W863, "OP086", "V086-VINO", "L86D", ""))
        Assert.AreEqual("L86D", New BdgVino().GetItemRow(W863)("Lote"))
        Assert.AreEqual("L86D", New BdgOperacionVino().Filter(New StringFilterItem("NOperacion", "OP086")).Rows(0)("Lote"))
        Assert.AreEqual(0.0, Lote("L86C", "D086E"), 0.000001)
        Assert.AreEqual(30.0, Lote("L86D", "D086E"), 0.000001)
    End Sub

    ''' <summary>Saving as the screen does (the header and its wine lines through the data engine): the header takes its number and is written, its lines are written under it and make their wines (10 of W861 into D086F).</summary>
    <Test()> Public Sub BdgOperacionGrabaLaCabeceraYSusVinos()
        Dim antes As Double = CDbl(New BdgDepositoVino().GetItemRow("D086A", W861)("Cantidad"))
        Dim cab As DataTable = New BdgOperacion().AddNew()
        Dim c As DataRow = cab.NewRow
        c("Fecha") = New Date(2025, 11, 6) : c("IDTipoOperacion") = "T086"
        cab.Rows.Add(c)
        Dim lineas As DataTable = New BdgOperacionVino().AddNew()
        lineas.Rows.Add(lineas.NewRow) : lineas.Rows.Add(lineas.NewRow)
        lineas.Rows(0)("IDVino") = W861 : lineas.Rows(0)("IDDeposito") = "D086A" : lineas.Rows(0)("Cantidad") = 10 : lineas.Rows(0)("Destino") = False
        lineas.Rows(1)("IDDeposito") = "D086F" : lineas.Rows(1)("IDArticulo") = "V086-VINO" : lineas.Rows(1)("Lote") = "L86F" : lineas.Rows(1)("Cantidad") = 10 : lineas.Rows(1)("Destino") = True
        Dim ud As New UpdateData
        ud.Name = "BdgOperacion" : ud.EntityName = "BdgOperacion" : ud.CreateTransaction = True : ud.Data = cab
        ud.UpdateDataInfo.Add(New UpdatedData("Lineas", OPERACION_REAL.OperacionVino, New String() {"NOperacion"}, New String() {"NOperacion"}, lineas))
        Call New DataEngine().Update(ud, Nothing)

        Assert.AreEqual(antes - 10, CDbl(New BdgDepositoVino().GetItemRow("D086A", W861)("Cantidad")), 0.000001)
        Dim f As DataTable = EnDeposito("D086F")
        Assert.AreEqual(10.0, CDbl(f.Rows(0)("Cantidad")), 0.000001)
        Dim NOperacion As Object = New BdgVino().GetItemRow(f.Rows(0)("IDVino"))("NOperacion")
        Assert.AreEqual(1, New BdgOperacion().SelOnPrimaryKey(NOperacion).Rows.Count)
        Dim guardadas As DataTable = New BdgOperacionVino().Filter(New StringFilterItem("NOperacion", NOperacion))
        Assert.AreEqual(2, guardadas.Rows.Count)
        Assert.AreEqual(f.Rows(0)("IDVino"), guardadas.Select("Destino = true")(0)("IDVino"))
    End Sub

    ''' <summary>The pending loss passes within the type's highest percentage, not beyond it nor where the type allows none; nothing pending always passes.</summary>
    <Test()> Public Sub LaMermaNoPasaDelPorcentajeMaximo()
        Dim valida = Function(permitir As Boolean, maximo As String, pendiente As Double) _
            ExpertisApp.ExecuteTask(Of BdgOperacion.dataAplicarRulesMermaOperacion, Boolean)(AddressOf BdgOperacion.ValidarMermaOperacion,
                New BdgOperacion.dataAplicarRulesMermaOperacion(permitir, maximo, pendiente, 100, 100 - pendiente))
        Assert.IsTrue(valida(True, "5", 4))
        Assert.IsFalse(valida(True, "5", 6))
        Assert.IsTrue(valida(True, "", 30))
        Assert.IsFalse(valida(False, "5", 1))
        Assert.IsTrue(valida(False, "5", 0))
    End Sub

    ''' <summary>New destination lines into deposits that hold wine are named; an empty deposit is not.</summary>
    <Test()> Public Sub LaMezclaNombraLosDepositosConVino()
        Dim dt As New DataTable
        dt.Columns.Add("IDDeposito", GetType(String))
        dt.Rows.Add("D086C") : dt.Rows.Add("D086A")
        Assert.AreEqual("D086A", ExpertisApp.ExecuteTask(Of DataTable, String)(AddressOf BdgOperacion.ValidaMezclaVino, dt))
    End Sub

    ''' <summary>An origin line dated after the operation is refused.</summary>
    <Test()> Public Sub LaFechaDelOrigenNoPasaDeLaDeLaOperacion()
        Dim valida = Function(linea As Date) ExpertisApp.ExecuteTask(Of ProcesoBdgOperacion.StValidarFechaOperacion, Boolean)(
            AddressOf ProcesoBdgOperacion.ValidarFechaOperacion, New ProcesoBdgOperacion.StValidarFechaOperacion(linea, New Date(2025, 11, 5)))
        Assert.IsTrue(valida(New Date(2025, 10, 1)))
        Assert.IsFalse(valida(New Date(2025, 11, 6)))
    End Sub

    ''' <summary>T086 imputes its material globally: the header's type rule hands its lines to the global materials.</summary>
    <Test()> Public Sub ElTipoDeOperacionTraeSusImputacionesGlobales()
        Dim cab As New BusinessData
        cab("IDTipoOperacion") = DBNull.Value
        cab = New BdgOperacion().ApplyBusinessRule("IDTipoOperacion", "T086", cab, New BusinessData)
        Dim dt As DataTable = CType(cab("DTImputacionMaterialGlobal"), DataTable)
        Assert.AreEqual("M086-SO2", dt.Rows(0)("IDArticulo"))
        Assert.IsFalse(cab.ContainsKey("DTImputacionMODGlobal"))
    End Sub

    ''' <summary>A material must be an active article of the master.</summary>
    <Test()> Public Sub ElMaterialDebeSerUnArticuloActivo()
        Dim valida = Function(a As String) ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgVino.ValidarArticuloComponente, a)
        Assert.IsTrue(valida("M086-SO2"))
        Assert.IsFalse(valida("M086-BAJA"))
        Assert.IsFalse(valida("M086-NOEXISTE"))
    End Sub

    ''' <summary>OPP086 is cancelled (state 3); a plan that does not exist is returned as not changed.</summary>
    <Test()> Public Sub ElCambioDeEstadoDelPlanDevuelveLasQueNoCambian()
        Dim dt As New DataTable
        dt.Columns.Add("NOperacionPlan", GetType(String))
        dt.Rows.Add("OPP086") : dt.Rows.Add("OPP-NOEXISTE")
        Dim st As New BdgOperacionPlan.stCambioEstadoPlan
        st.Operaciones = dt : st.NuevoEstado = 3
        st = ExpertisApp.ExecuteTask(Of BdgOperacionPlan.stCambioEstadoPlan, BdgOperacionPlan.stCambioEstadoPlan)(AddressOf BdgOperacionPlan.CambioEstadoPlan, st)
        CollectionAssert.AreEqual(New String() {"OPP-NOEXISTE"}, st.OperacionesIncorrectas)
        Assert.AreEqual(3, CInt(New BdgOperacionPlan().GetItemRow("OPP086")("Estado")))
    End Sub

End Class
