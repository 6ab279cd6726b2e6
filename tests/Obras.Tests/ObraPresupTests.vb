' 042 ObraPresup: the project budgets screen opened from its menu item (Obras > Proyectos, MGEPRE) on the
' seeded budget 4200100 (db/app/seed/67_042_ObraPresup.sql: chapter 1 with its work 1.1 and a material
' line); a BC3 file made by the test imported into a new budget through the screen's action (its works
' below their chapter, their lines by the concepts' types, the quantity and lines of the measurement);
' a project generated from a budget through the screen's action and its dialog (frmGeneraObra).
<TestFixture()> Public Class ObraPresupTests

    Private Const IDPresup As Integer = 4200100

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    Private Shared Function AbrirPresupuesto(ByVal id As Integer) As Cyrinex.Expertis.Engine.UI.SimpleMnto
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("MGEPRE"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {id}))
        Return form
    End Function

    ''' <summary>A pending budget of the tests' client, with no works.</summary>
    Private Shared Function NuevoPresupuesto() As Integer
        Dim id As Integer = NuevoID()
        Fila(New ObraPresupCabecera(), "IDPresup", id, "NumPresup", id, "RevPresup", 0, "DescPresup", "Presupuesto " & id, "IDCliente", Cliente, _
             "IDTipoObra", "GEN", "Estado", 0, "FechaPresup", #2/1/2024#, "IDMoneda", "EUR", "CambioA", 1, "CambioB", 1, "IDTipoIva", Iva, _
             "ImpPresupA", 0, "ImpPresupVentaA", 0, "GastosGenerales", 0, "BeneficioIndustrial", 0, "CoefBaja", 0, "MargenPresupTrabajo", 0, "Iva", 0, "Total", 0)
        Return id
    End Function

    Private Shared Function Trabajos(ByVal id As Integer) As DataTable
        Return New ObraTrabajoPresup().Filter(New NumberFilterItem("IDPresup", id), "Nivel, CodTrabajo")
    End Function

    <Test()> Public Sub MntoObraPresupMuestraElPresupuestoSusTrabajosYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirPresupuesto(IDPresup)
        Try
            Assert.AreEqual("Nave industrial Valle", form.CurrentRow("DescPresup"))
            Dim grid As Janus.Windows.GridEX.GridEX = Expertis.ScreenSupport.Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "GridTrabajos")
            CollectionAssert.AreEquivalent(New String() {"1", "1.1"}, Expertis.ScreenSupport.Pantallas.Columna(grid, "CodTrabajo"))
            form.CurrentRow("DescPresup") = "Nave industrial Valle (ampliación)"
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Nave industrial Valle (ampliación)", New ObraPresupCabecera().SelOnPrimaryKey(IDPresup).Rows(0)("DescPresup"))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
            Dim o As New ObraPresupCabecera
            Dim dt As DataTable = o.SelOnPrimaryKey(IDPresup)
            dt.Rows(0)("DescPresup") = "Nave industrial Valle"
            o.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub ImportarBC3CreaLosTrabajosBajoSuCapituloYSusLineasPorTipo()
        Dim id As Integer = NuevoPresupuesto()
        Dim ruta As String = IO.Path.Combine(IO.Path.GetTempPath(), "o42_" & id & ".bc3")
        IO.File.WriteAllLines(ruta, New String() {
            "~V|PRUEBA|FIEBDC-3/2016|Nave|",
            "~C|OBRA##||Nave|0|010224|0|",
            "~C|C01#||Cimentación|0|010224|0|",
            "~C|E01|m3|Hormigón en zapatas|95.5|010224|0|",
            "~C|MO01|h|Oficial 1ª|20|010224|1|",
            "~C|MQ01|h|Hormigonera|5|010224|2|",
            "~C|MT01|m3|Hormigón HA-25|70|010224|3|",
            "~D|OBRA##|C01#\1\1\|",
            "~D|C01#|E01\1\1\|",
            "~D|E01|MO01\1\0.5\MQ01\1\0.2\MT01\1\1.05\|",
            "~T|E01|Hormigón HA-25 vertido en zapatas|",
            "~M|C01#\E01|1|10|\Zapata A\2\2\1.5\1\\Zapata B\1\2\2\1\|"})
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirPresupuesto(id)
        Try
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Accion(form, "Importar de fichero BC3",
                Function(f As System.Windows.Forms.Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.ObraPresup.frmBC3 Then Expertis.ScreenSupport.Pantallas.Campo(Of System.Windows.Forms.TextBox)(f, "txtRuta").Text = ruta
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            CollectionAssert.Contains(textos, "Importación finalizada.")
            Dim dt As DataTable = Trabajos(id)
            Assert.AreEqual(New String() {"C01", "E01"}, (From r As DataRow In dt.Rows Select CStr(r("CodTrabajo"))).ToArray())
            Assert.AreEqual(enumTipoLineaTrabajo.tltCapitulo, CType(dt.Rows(0)("TipoLinea"), enumTipoLineaTrabajo))
            Assert.AreEqual(dt.Rows(0)("IDTrabajoPresup"), dt.Rows(1)("IDTrabajoPresupPadre"))
            Assert.AreEqual(10.0, CDbl(dt.Rows(1)("QPresup")))
            Assert.AreEqual("Hormigón HA-25 vertido en zapatas", dt.Rows(1)("Texto"))
            Dim filtro As New NumberFilterItem("IDPresup", id)
            Dim mat As DataTable = New ObraPresupMaterial().Filter(filtro)
            Assert.AreEqual("MT01", mat.Rows(0)("IDMaterial"))
            Assert.AreEqual(10.5, CDbl(mat.Rows(0)("QPresup")), 0.0001)
            Assert.AreEqual(5.0, CDbl(New ObraPresupMOD().Filter(filtro).Rows(0)("HorasPresupMod")), 0.0001)
            Assert.AreEqual(2.0, CDbl(New ObraPresupCentro().Filter(filtro).Rows(0)("HorasPresupCentro")), 0.0001)
            Dim med As DataTable = New ObraPresupMedicion().Filter(filtro)
            CollectionAssert.AreEquivalent(New Double() {6, 4}, (From r As DataRow In med.Rows Select CDbl(r("Total"))).ToArray())
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
            IO.File.Delete(ruta)
        End Try
    End Sub

    <Test()> Public Sub ConvertirPresupuestoEnProyectoGeneraElProyectoConSusTrabajos()
        Dim id As Integer = NuevoPresupuesto()
        Dim trabajo As Integer = NuevoID()
        Fila(New ObraTrabajoPresup(), "IDTrabajoPresup", trabajo, "IDPresup", id, "CodTrabajo", "1", "DescTrabajo", "Solera", "Nivel", 0, _
             "Secuencia", 1, "TipoLinea", 0, "QPresup", 50, "QUnidad", 50, "IDTipoObra", "GEN", "ImpPresupTrabajoA", 12, "ImpPresupTrabajoVentaA", 15, _
             "ImpPresupQTrabajoA", 600, "ImpPresupQTrabajoVentaA", 750, "TipoCosteDI", 0)
        Dim nObra As String = NuevoCodigo("P42")
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirPresupuesto(id)
        Try
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Accion(form, "Convertir Presupuesto en Proyecto",
                Function(f As System.Windows.Forms.Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.ObraPresup.frmGeneraObra Then
                        Expertis.ScreenSupport.Pantallas.Campo(Of System.Windows.Forms.Control)(f, "txtNObra").Text = nObra
                        Return System.Windows.Forms.DialogResult.OK
                    End If
                    Return If(texto.Contains("abrir"), System.Windows.Forms.DialogResult.No, System.Windows.Forms.DialogResult.Yes)
                End Function)
            Dim cab As DataRow = New ObraPresupCabecera().SelOnPrimaryKey(id).Rows(0)
            Assert.IsFalse(cab.IsNull("IDObra"), String.Join(" | ", textos))
            Dim obra As DataRow = New ObraCabecera().SelOnPrimaryKey(cab("IDObra")).Rows(0)
            StringAssert.StartsWith(nObra, CStr(obra("NObra")))
            Dim trabajos As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDObra", cab("IDObra")))
            Assert.AreEqual(New String() {"Solera"}, (From r As DataRow In trabajos.Rows Select CStr(r("DescTrabajo"))).ToArray())
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub BorrarUnPresupuestoBorraSusTrabajosYSusLineas()
        Dim id As Integer = NuevoPresupuesto()
        Dim trabajo As Integer = NuevoID()
        Fila(New ObraTrabajoPresup(), "IDTrabajoPresup", trabajo, "IDPresup", id, "CodTrabajo", "1", "DescTrabajo", "Solera", "Nivel", 0, _
             "Secuencia", 1, "TipoLinea", 0, "QPresup", 50, "QUnidad", 50, "IDTipoObra", "GEN")
        Fila(New ObraPresupMaterial(), "IDLineaMaterial", NuevoID(), "IDPresup", id, "IDTrabajoPresup", trabajo, "Secuencia", 10, _
             "IDMaterial", Material, "DescMaterial", "Hormigón HA-25", "QUnidad", 1, "QPresup", 50, "PrecioPresupMatA", 80)
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = AbrirPresupuesto(id)
        Try
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Responder(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "Delete"), System.Windows.Forms.DialogResult.Yes)
            Assert.AreEqual(0, New ObraPresupCabecera().SelOnPrimaryKey(id).Rows.Count, String.Join(" | ", textos))
            Assert.AreEqual(0, Trabajos(id).Rows.Count)
            Assert.AreEqual(0, New ObraPresupMaterial().Filter(New NumberFilterItem("IDPresup", id)).Rows.Count)
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub ElInformeAnualCuentaUnaVezElPresupuestoDeVariosTrabajos()
        ' ObraPresupCabecera.ObtenerPresupuestosPorEjercicio on the seeded budget (2000 sold in February, two works).
        Dim dt As DataTable = Tarea(Of String, DataTable)(AddressOf ObraPresupCabecera.ObtenerPresupuestosPorEjercicio, "tbObraPresupCabecera.IDPresup = " & IDPresup)
        Assert.AreEqual(2000, CDbl(dt.Rows(0)("2")), 0.000001)
        Assert.AreEqual(2000, CDbl(dt.Rows(0)("Saldo")), 0.000001)
    End Sub

    <Test()> Public Sub LaBajaSeRestaDelImporteConGastosGeneralesYBeneficioIndustrial()
        Dim fila As New BusinessData
        fila("IDTipoIva") = Iva
        fila("ImpPresupVentaA") = 1000
        fila("GastosGenerales") = 13
        fila("BeneficioIndustrial") = 6
        fila = New ObraPresupCabecera().ApplyBusinessRule("CoefBaja", 10, fila)
        Assert.AreEqual(1071, CDbl(fila("Total")) - CDbl(fila("Iva")), 0.01, "the base: 1000 + 130 + 60, less 10%")
    End Sub

End Class
