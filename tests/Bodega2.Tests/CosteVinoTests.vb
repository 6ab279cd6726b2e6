' 005 Bodega: the wines' cost (Bodega > Costes > Coste de Vinos). The young wines J931 (its intake's 100 kg at 2)
' and J932 (200 kg at 1); 60 of J931 and 40 of J932 made the crianza C933 (100 held), which took 5 of oak at 8
' on 2025-11-10: 60 x 2 + 40 x 1 + 40 = 200, 2 a unit.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly VinoC933 As New Guid("c0930000-0000-0000-0000-000000000003")

    Private Shared Function CalcularCrianza(ByVal desde As Date) As ArticuloVino
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", "V093-CRIANZA"))
        Dim st As New BdgCosteVino.StCalculoCosteBodegaFechas(f, desde, desde, New Date(2025, 12, 31), True, 93)
        Return ExpertisApp.ExecuteTask(Of BdgCosteVino.StCalculoCosteBodegaFechas, ArticuloVino)(AddressOf BdgCosteVino.CalculoCosteBodegaFechas, st)
    End Function

    ''' <summary>V093-CRIANZA ticked, "Cálculo Coste Bodega" to 2025-12-31: 2 a unit, written to the history; "Actualizar Coste Estándar" makes it its standard price.</summary>
    <Test()> Public Sub CosteVinoCalculaGuardaYActualizaElEstandar()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCICOSTEVINO"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "IDArticulo", "V093-CRIANZA")
            Pantallas.Campo(Of CalendarBox)(form, "CldFechaH").Value = New Date(2025, 12, 31)
            Dim textos As List(Of String) = Pantallas.Accion(form, "Cálculo Coste Bodega", Function(f As Form, t As String) DialogResult.OK)
            StringAssert.StartsWith("Proceso finalizado", textos.Single())
            Dim fila As Integer = Pantallas.Fila(form.Grid, "IDArticulo", "V093-CRIANZA")
            Assert.AreEqual(2.0, CDbl(form.Grid.GetRow(fila).Cells("CosteUnit").Value), 0.000001)
            Dim hco As DataTable = New DataEngine().Filter("tbBdgHistoricoCosteArticuloVino", New GuidFilterItem("IDVino", VinoC933))
            Assert.AreEqual(200.0, CDbl(hco.Rows(hco.Rows.Count - 1)("CosteTotal")), 0.000001)

            Pantallas.Marcar(form, "IDArticulo", "V093-CRIANZA")
            textos = Pantallas.Accion(form, "Actualizar Coste Estándar", Function(f As Form, t As String) DialogResult.OK)
            StringAssert.StartsWith("Actualización Terminada.", textos.Last())
            Assert.AreEqual(2.0, CDbl(New DataEngine().Filter("tbMaestroArticulo", New StringFilterItem("IDArticulo", "V093-CRIANZA")).Rows(0)("PrecioEstandarA")), 0.000001)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>C933 gets J931's and J932's unit costs by the 60 and 40 it took of each, plus its own oak.</summary>
    <Test()> Public Sub CosteVinoSumaSusVinosPorSuParteYSusMateriales()
        Dim av As ArticuloVino = CalcularCrianza(New Date(1900, 1, 1))
        Dim c As DataRow = av.ArticuloDesglose.Select("Lote = 'C933'").Single()
        Assert.AreEqual(160.0, CDbl(c("CosteUva")), 0.000001)
        Assert.AreEqual(40.0, CDbl(c("CosteMaterial")), 0.000001)
        Assert.AreEqual(2.0, CDbl(c("CosteUnit")), 0.000001)
    End Sub

    ''' <summary>From 2025-11-11 the oak put on 2025-11-10 is out of the dates: 1.6 a unit.</summary>
    <Test()> Public Sub CosteVinoSoloCuentaLosMaterialesDeSusFechas()
        Dim av As ArticuloVino = CalcularCrianza(New Date(2025, 11, 11))
        Assert.AreEqual(1.6, CDbl(av.Articulo.Rows(0)("CosteUnit")), 0.000001)
    End Sub

    Private Shared ReadOnly VinoE934 As New Guid("c0930000-0000-0000-0000-000000000004")

    Private Shared Function LineasElaboracion(ByVal IDArticulo As String) As DataTable
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDVino", VinoE934))
        f.Add(New StringFilterItem("IDArticulo", IDArticulo))
        Return New BdgVinoMaterial().Filter(f)
    End Function

    ''' <summary>Empty deposits first; D093E ticked, "Lanzar Coste Elaboración" of the 2025 harvest's M093-ELAB2 at 0.25 charges E934's 50 litres; "Borrar Coste Elaboración" removes it.</summary>
    <Test()> Public Sub CosteElaboracionSeCargaYSeBorraPorDeposito()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCICOSTEELAB"), CIMnto)
        Try
            ' It opens on the empty deposits (SinVino: no wine, Ocupacion null).
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim depositos As List(Of String) = Pantallas.Columna(form.Grid, "IDDeposito")
            CollectionAssert.Contains(depositos, "D093B")
            CollectionAssert.DoesNotContain(depositos, "D093E")
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxOcupacion").Value = CInt(enumConVino.ConVino)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "IDDeposito", "D093E")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Lanzar Coste Elaboración",
                Function(f As Form, t As String)
                    Dim d As Cyrinex.Expertis.Application.ERP.Bodega.frmLanzarCosteVendimiaAgrup = TryCast(f, Cyrinex.Expertis.Application.ERP.Bodega.frmLanzarCosteVendimiaAgrup)
                    If d IsNot Nothing Then
                        d.Vendimia = 2025 : d.IDArticulo = "M093-ELAB2" : d.Fecha = New Date(2025, 11, 20) : d.CosteUnitario = 0.25
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(d, "btnAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Assert.AreEqual("Operación realizada con éxito.", textos.Last())
            Dim l As DataRow = LineasElaboracion("M093-ELAB2").Rows.Cast(Of DataRow).Single()
            CollectionAssert.AreEqual(New Object() {50.0, 0.25, "2025"}, New Object() {CDbl(l("Cantidad")), CDbl(l("Precio")), CStr(l("Vendimia"))})

            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "IDDeposito", "D093E")
            textos = Pantallas.Accion(form, "Borrar Coste Elaboración",
                Function(f As Form, t As String)
                    Dim d As Cyrinex.Expertis.Application.ERP.Bodega.frmBorrarCosteVendimiaAgrup = TryCast(f, Cyrinex.Expertis.Application.ERP.Bodega.frmBorrarCosteVendimiaAgrup)
                    If d IsNot Nothing Then d.Vendimia = 2025 : d.IDArticulo = "M093-ELAB2"
                    Return DialogResult.OK
                End Function)
            Assert.AreEqual("Operación realizada con éxito.", textos.Last())
            Assert.AreEqual(0, LineasElaboracion("M093-ELAB2").Rows.Count)
            Assert.AreEqual(1, LineasElaboracion("M093-ELAB").Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>"Borrar Coste Elaboración"'s dialog accepted with the 2025 harvest and no item warns and stays open.</summary>
    <Test()> Public Sub BorrarCosteElaboracionSinArticuloNoCierraElDialogo()
        Dim dlg As New Cyrinex.Expertis.Application.ERP.Bodega.frmBorrarCosteVendimiaAgrup
        Dim textos As List(Of String) = Pantallas.Responder(
            Sub()
                dlg.Show()
                dlg.Vendimia = 2025
                Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(dlg, "btnAceptar").PerformClick()
            End Sub)
        Try
            CollectionAssert.AreEqual(New String() {"El Artículo es obligatorio."}, textos)
            Assert.AreNotEqual(DialogResult.OK, dlg.DialogResult)
        Finally
            dlg.Dispose()
        End Try
    End Sub

    ''' <summary>E934's 2025 line of M093-ELAB ticked, "Actualizar Coste Elaboración" at 0.4: the line takes 0.4 and the 50 litres E934 holds.</summary>
    <Test()> Public Sub CosteElaboracionHistActualizaElCosteDeLaLinea()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCICOSTEELABHIST"), CIMnto)
        Try
            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbVendimia").Value = 2025
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "Lote", "E934")
            Assert.AreEqual(10.0, CDbl(form.Grid.GetRow(fila).Cells("DifQTotal").Value), 0.000001)
            Pantallas.Marcar(form, "Lote", "E934")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Actualizar Coste Elaboración",
                Function(f As Form, t As String)
                    Dim d As Cyrinex.Expertis.Application.ERP.Bodega.frmActualizarCosteVendimiaAgrup = TryCast(f, Cyrinex.Expertis.Application.ERP.Bodega.frmActualizarCosteVendimiaAgrup)
                    If d IsNot Nothing Then
                        Pantallas.Campo(Of CalendarBox)(d, "ClbFechaCoste").Value = New Date(2025, 10, 21)
                        Pantallas.Campo(Of NumericTextBox)(d, "NtbCosteLitro").Value = 0.4
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(d, "BtnAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Assert.AreEqual("Operación realizada con éxito.", textos.Last())
            Dim l As DataRow = LineasElaboracion("M093-ELAB").Rows(0)
            CollectionAssert.AreEqual(New Object() {50.0, 0.4}, New Object() {CDbl(l("Cantidad")), CDbl(l("Precio"))})
        Finally
            Pantallas.Cerrar()
            Dim bm As New BdgVinoMaterial
            Dim dt As DataTable = bm.SelOnPrimaryKey(New Guid("c0930000-0000-0000-0000-000000000012"))
            dt.Rows(0)("Cantidad") = 40 : dt.Rows(0)("Precio") = 0.3 : dt.Rows(0)("Fecha") = New Date(2025, 10, 20)
            bm.Update(dt)
        End Try
    End Sub

    ''' <summary>E934 (no wines nor intakes in it: its 50 litres are its base) costs its 40 litres of processing at 0.3 over 50, and 1.5 more once given that initial unit cost, until it is removed.</summary>
    <Test()> Public Sub CosteVinoCuentaElaboracionYCosteUnitarioInicial()
        Dim vinos As New DataTable
        vinos.Columns.Add("IDVino", GetType(Guid))
        vinos.Rows.Add(VinoE934)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", "V093-JOVEN"))
        Dim st As New BdgCosteVino.StCalculoCosteBodegaFechas(f, New Date(1900, 1, 1), New Date(1900, 1, 1), New Date(2025, 12, 31), True, 94)
        Dim calcular As Func(Of DataRow) = Function() ExpertisApp.ExecuteTask(Of BdgCosteVino.StCalculoCosteBodegaFechas, ArticuloVino)(AddressOf BdgCosteVino.CalculoCosteBodegaFechas, st).ArticuloDesglose.Select("Lote = 'E934'").Single()
        Try
            ExpertisApp.ExecuteTask(Of BdgVino.StCrearCosteUnitarioInicial, Object)(AddressOf BdgVino.CrearCosteUnitarioInicial, New BdgVino.StCrearCosteUnitarioInicial(New Date(2025, 10, 6), 1.5, vinos))
            Dim e As DataRow = calcular()
            CollectionAssert.AreEqual(New Object() {12.0, 75.0, 0.0}, New Object() {CDbl(e("CosteElaboracion")), CDbl(e("CosteInicial")), CDbl(e("CosteMaterial"))})
        Finally
            ExpertisApp.ExecuteTask(Of DataTable, Object)(AddressOf BdgVino.BorrarCosteUnitarioInicial, vinos)
        End Try
        Assert.AreEqual(0.24, CDbl(calcular()("CosteUnit")), 0.000001)
    End Sub

    ''' <summary>The full update's rates on T935's day: its labour line takes its category's rate for its hour kind in force then,
    ''' its operation's centre line the centre's rate, and a building's stay line keeps its share.</summary>
    <Test()> Public Sub CosteCompletoActualizaLasTasasDeManoDeObraYCentros()
        Dim dia As New Date(2025, 11, 15)
        Dim st As New BdgCosteVino.StCalculoCosteCompletoBodegaFechas(New BdgCosteVino.StCalculoCosteBodegaFechas(New Filter, dia, dia, dia, True, 93))
        st.FechaDesdeCompleto = dia
        st.ActualizarTasaCosteCentros = True
        st.ActualizarTasaCosteOperarios = True
        ExpertisApp.ExecuteTask(Of BdgCosteVino.StCalculoCosteCompletoBodegaFechas, BdgCosteVino.StCalculoCosteCompletoBodegaResultado)(AddressOf BdgCosteVino.CalculoCompletoCostesTasas, st)
        Dim de As New DataEngine
        Assert.AreEqual(18.0, CDbl(de.Filter("tbBdgVinoMOD", New GuidFilterItem("IDVinoMOD", New Guid("c0930000-0000-0000-0000-000000000021"))).Rows(0)("Tasa")))
        Dim centros As DataTable = de.Filter("tbBdgVinoCentro", New GuidFilterItem("IDVino", New Guid("c0930000-0000-0000-0000-000000000005")), , "IDVinoCentro")
        CollectionAssert.AreEqual(New Double() {10, 3}, centros.AsEnumerable.Select(Function(r) CDbl(r("Tasa"))).ToArray)
    End Sub

End Class
