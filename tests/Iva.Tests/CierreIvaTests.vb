' 015 CierreIva: the VAT close (Contabilidad > IVA > Cierre de IVA) on the seeded invoices of 2018 and
' 2019 (no accounting: the close goes by date alone); then the rules the close rests on: the VAT
' pending of each side, the stamping of a declaration and its undoing, and the renumbering of the
' purchase invoices' VAT register numbers; with accounting, the settlement's entry (073
' PrcContabilizacionCierreIVA, templates IVA073) and its offset of an earlier credit.
<TestFixture()> Public Class CierreIvaTests

    Private Const Hasta As String = "2019-02-28"

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Compra(ByVal id As Integer) As DataRow
        Return New FacturaCompraCabecera().SelOnPrimaryKey(id).Rows(0)
    End Function

    Private Shared Function Venta(ByVal id As Integer) As DataRow
        Return New FacturaVentaCabecera().SelOnPrimaryKey(id).Rows(0)
    End Function

    Private Shared Sub Deshacer(ByVal año As Integer, ByVal numero As Integer)
        ExpertisApp.ExecuteTask(Of EjercicioContable.DataDeshacerUltimoCierre)(AddressOf EjercicioContable.DeshacerUltimoCierre, New EjercicioContable.DataDeshacerUltimoCierre(año, numero))
    End Sub

    Private Shared Function Calcular() As CierreIVAInfo
        Dim d As New EjercicioContable.DataCierreIVA
        d.FechaHastaIVA = CDate(Hasta)
        Return ExpertisApp.ExecuteTask(Of EjercicioContable.DataCierreIVA, CierreIVAInfo)(AddressOf EjercicioContable.CierreIVA_CalcularIVASaldoDiferencia, d)
    End Function

    <Test()> Public Sub CierreIvaMuestraElIvaPendienteDeclaraHastaLaFechaYLoDeshace()
        Dim form As Form = Pantallas.Abrir("CIERREIVA")
        Try
            Dim fecha As CalendarBox = Pantallas.Control(Of CalendarBox)(form, "cbxNuevoFDIVA")
            fecha.Value = CDate(Hasta)
            Pantallas.Salir(fecha)
            Assert.AreEqual(315, CDbl(Pantallas.Control(Of NumericTextBox)(form, "nbxIvaSoportado").Value))
            Assert.AreEqual(420, CDbl(Pantallas.Control(Of NumericTextBox)(form, "nbxIvaRepercutido").Value))
            Assert.AreEqual(-105, CDbl(Pantallas.Control(Of NumericTextBox)(form, "nbxDiferenciaIva").Value))
            ' The last declaration made (4 of 2018) is proposed for undoing.
            Assert.AreEqual("4", Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtUltimoNDIVA").Text)
            Assert.AreEqual("2018", Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtUltimoADIVA").Text)

            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNuevoADIVA").Text = "2019"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNuevoNDIVA").Text = "1"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chkActualizar").Checked = True
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chkLibroIVA").Checked = True
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmbAceptar").PerformClick(), DialogResult.OK)
            CollectionAssert.AreEqual({"Proceso de cierre finalizado correctamente."}, textos)

            ' Both VAT books were printed, before the invoices were stamped.
            Dim informes As List(Of String) = (From v As Form In ShellSession.Shell.MdiChildren
                                               Where v.GetType().FullName = "Cyrinex.Expertis.Engine.UI.ReportViewer"
                                               Select Pantallas.Campo(Of Report)(Pantallas.Campo(Of Object)(v, "mReportManager"), "mReport").Alias).ToList()
            CollectionAssert.AreEquivalent({"IVACL", "IVAVL"}, informes)

            For Each f As DataRow In {Compra(150001), Compra(150002), Venta(150001)}
                Assert.AreEqual(1, f("NDeclaracionIVA"), CStr(f("NFactura")))
                Assert.AreEqual(2019, f("AñoDeclaracionIVA"), CStr(f("NFactura")))
            Next
            Assert.IsTrue(IsDBNull(Compra(150003)("NDeclaracionIVA")), "a later invoice stays out")
            Assert.IsTrue(IsDBNull(Venta(150002)("NDeclaracionIVA")), "a later invoice stays out")
            Assert.AreEqual(4, Compra(150000)("NDeclaracionIVA"), "a declared invoice keeps its declaration")

            ' The close just made is the last declaration up to that date, and the toolbar undoes it.
            fecha.Value = CDate(Hasta)
            Pantallas.Salir(fecha)
            Assert.AreEqual("1", Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtUltimoNDIVA").Text)
            Assert.AreEqual("2019", Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtUltimoADIVA").Text)
            textos = Pantallas.Responder(Sub() Pantallas.Comando(form, "DeshacerCierre1"), DialogResult.Yes)
            Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
            Assert.AreEqual("Cierre deshecho.", textos(1))
            Assert.IsTrue(IsDBNull(Compra(150001)("NDeclaracionIVA")))
            Assert.IsTrue(IsDBNull(Venta(150001)("NDeclaracionIVA")))
        Finally
            Deshacer(2019, 1)
        End Try
    End Sub

    <Test()> Public Sub ElIvaSinRepercutirYElIntracomunitarioCuentanEnLosDosLados()
        Dim antes As CierreIVAInfo = Calcular()
        Dim c As DataTable = New FacturaCompraCabecera().AddNew()
        Dim r As DataRow = c.NewRow()
        r("IDFactura") = 150009 : r("NFactura") = "FC015-9" : r("FechaFactura") = CDate("2019-02-15") : r("IDProveedor") = "P015PRV" : r("Estado") = 1
        c.Rows.Add(r)
        Call New FacturaCompraCabecera().Update(c)
        Dim b As DataTable = New FacturaCompraBaseImponible().AddNew()
        Dim rb As DataRow = b.NewRow()
        rb("IDFactura") = 150009 : rb("IDTipoIva") = "G015" : rb("ImpSinRepercutirA") = 50 : rb("ImpIntrastatA") = 30
        b.Rows.Add(rb)
        Call New FacturaCompraBaseImponible().Update(b)
        Try
            Dim despues As CierreIVAInfo = Calcular()
            Assert.AreEqual(antes.IvaSoportado + 80, despues.IvaSoportado)
            Assert.AreEqual(antes.IvaRepercutido + 80, despues.IvaRepercutido)
            Assert.AreEqual(antes.DiferenciaIVA, despues.DiferenciaIVA)
        Finally
            Dim bo As New FacturaCompraBaseImponible
            bo.Delete(bo.Filter(New NumberFilterItem("IDFactura", 150009)))
            Dim fc As New FacturaCompraCabecera
            fc.Delete(fc.SelOnPrimaryKey(150009))
        End Try
    End Sub

    <Test()> Public Sub DeshacerUnaDeclaracionLiberaSoloSusFacturas()
        Dim d As New EjercicioContable.DataActualizarCierre
        d.NDeclaracionIVA = 2 : d.AñoDeclaracionIVA = 2019 : d.FechaDeclaracionIVA = CDate(Hasta)
        ExpertisApp.ExecuteTask(Of EjercicioContable.DataActualizarCierre)(AddressOf EjercicioContable.ActualizarCierre, d)
        Try
            Assert.AreEqual(2, Compra(150001)("NDeclaracionIVA"))
            Assert.AreEqual(0, Calcular().IvaSoportado, "nothing is pending once declared")
        Finally
            Deshacer(2019, 2)
        End Try
        Assert.IsTrue(IsDBNull(Compra(150001)("NDeclaracionIVA")))
        Assert.IsTrue(IsDBNull(Venta(150001)("AñoDeclaracionIVA")))
        Assert.AreEqual(4, Venta(150000)("NDeclaracionIVA"), "another declaration is left as it was")
        Assert.AreEqual(315, Calcular().IvaSoportado)
    End Sub

    <Test()> Public Sub RenumerarPorFechaOPorNumeroDeFactura()
        ' FC015-9, dated before the others, joins declaration 7 of 2019 with FC015-1 and FC015-2.
        Dim c As DataTable = New FacturaCompraCabecera().AddNew()
        Dim r As DataRow = c.NewRow()
        r("IDFactura") = 150009 : r("NFactura") = "FC015-9" : r("FechaFactura") = CDate("2019-01-02") : r("IDProveedor") = "P015PRV"
        c.Rows.Add(r)
        Call New FacturaCompraCabecera().Update(c)
        Dim f As New Filter
        f.Add(New InListFilterItem("IDFactura", New Object() {150001, 150002, 150009}, FilterType.Numeric))
        ExpertisApp.ExecuteTask(Of DataDeclaraciones)(AddressOf FacturaCompraCabecera.DeclararIVACompra, New DataDeclaraciones(7, 2019, f))
        Try
            ExpertisApp.ExecuteTask(Of FacturaCompraCabecera.DataRenumerarNFacturaIVA)(AddressOf FacturaCompraCabecera.RenumerarNFacturaIVA,
                                    New FacturaCompraCabecera.DataRenumerarNFacturaIVA(2019, 7, True, 100))
            Assert.AreEqual({100, 101, 102}, {Compra(150009)("NFacturaIVA"), Compra(150001)("NFacturaIVA"), Compra(150002)("NFacturaIVA")})

            ExpertisApp.ExecuteTask(Of FacturaCompraCabecera.DataRenumerarNFacturaIVA)(AddressOf FacturaCompraCabecera.RenumerarNFacturaIVA,
                                    New FacturaCompraCabecera.DataRenumerarNFacturaIVA(2019, 7, False, 1))
            Assert.AreEqual({1, 2, 3}, {Compra(150001)("NFacturaIVA"), Compra(150002)("NFacturaIVA"), Compra(150009)("NFacturaIVA")})
            Assert.AreEqual(1, Compra(150000)("NFacturaIVA"), "another declaration keeps its numbers")
        Finally
            ExpertisApp.ExecuteTask(Of DataDeclaraciones)(AddressOf FacturaCompraCabecera.DeclararIVACompra, New DataDeclaraciones(0, 0, f))
            Dim l As DataTable = New FacturaCompraCabecera().Filter(f)
            For Each x As DataRow In l.Rows
                x("NFacturaIVA") = DBNull.Value
            Next
            Call New FacturaCompraCabecera().Update(l)
            Dim fc As New FacturaCompraCabecera
            fc.Delete(fc.SelOnPrimaryKey(150009))
        End Try
    End Sub

    ''' <summary>Sets a parameter (tbParametro); its former value (Nothing: no row).</summary>
    Private Shared Function Parametro(ByVal id As String, ByVal valor As String) As String
        Dim p As New Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey(id)
        Dim antes As String = Nothing
        If dt.Rows.Count = 0 Then
            dt = p.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDParametro") = id
        Else
            antes = CStr(dt.Rows(0)("Valor") & String.Empty)
        End If
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
        Return antes
    End Function

    Private Shared Sub Restaurar(ByVal id As String, ByVal antes As String)
        Dim p As New Parametro
        If antes Is Nothing Then
            p.Delete(p.SelOnPrimaryKey(id))
        Else
            Parametro(id, antes)
        End If
    End Sub

    ''' <summary>
    ''' With accounting the close goes by fiscal year: only the invoices of the year chosen are
    ''' declared, the year keeps its last declaration, and undoing it releases them and clears it.
    ''' </summary>
    <Test()> Public Sub ConContabilidadElCierreQuedaEnElEjercicioYSeDeshace()
        Dim antes As String = Parametro("CONTABIL", "1")
        Dim ej As String = "I" & Guid.NewGuid().ToString("N").Substring(0, 8).ToUpper()
        Dim e As New EjercicioContable
        Dim dte As DataTable = e.AddNew()
        Dim r As DataRow = dte.NewRow()
        r("IDEjercicio") = ej : r("DescEjercicio") = "Ejercicio IVA " & ej : r("FechaDesde") = CDate("2019-01-01") : r("FechaHasta") = CDate("2019-12-31")
        r("DigitosAuxiliar") = 10 : r("NAsiento") = 1 : r("MonedaA") = "EUR" : r("MonedaB") = "EUR"
        dte.Rows.Add(r)
        Dim engine As New DataEngine
        engine.Update(New UpdateData With {.EntityName = e.Entity, .Data = dte, .CreateTransaction = True}, Nothing)
        ' The January purchase belongs to the year; the February one to no year.
        Dim c As DataTable = New FacturaCompraCabecera().SelOnPrimaryKey(150001)
        c.Rows(0)("IDEjercicio") = ej
        Call New FacturaCompraCabecera().Update(c)
        Try
            Dim d As New EjercicioContable.DataActualizarCierre
            d.IDEjercicio = ej : d.SoloEjercicioIndicado = True
            d.NDeclaracionIVA = 3 : d.AñoDeclaracionIVA = 2019 : d.FechaDeclaracionIVA = CDate(Hasta)
            ExpertisApp.ExecuteTask(Of EjercicioContable.DataActualizarCierre)(AddressOf EjercicioContable.ActualizarCierre, d)
            Dim fila As DataRow = New EjercicioContable().SelOnPrimaryKey(ej).Rows(0)
            Assert.AreEqual(3, fila("UltimoNDeclaracion"))
            Assert.AreEqual(2019, fila("UltimoAñoDeclaracion"))
            Assert.AreEqual(3, Compra(150001)("NDeclaracionIVA"))
            Assert.IsTrue(IsDBNull(Compra(150002)("NDeclaracionIVA")), "an invoice of no year stays out")

            ExpertisApp.ExecuteTask(Of EjercicioContable.DataDeshacerUltimoCierre)(AddressOf EjercicioContable.DeshacerUltimoCierre, New EjercicioContable.DataDeshacerUltimoCierre(ej))
            fila = New EjercicioContable().SelOnPrimaryKey(ej).Rows(0)
            Assert.IsTrue(IsDBNull(fila("UltimoNDeclaracion")), "no earlier declaration in 2019")
            Assert.IsTrue(IsDBNull(Compra(150001)("NDeclaracionIVA")))
        Finally
            Restaurar("CONTABIL", antes)
            Deshacer(2019, 3)
            c = New FacturaCompraCabecera().SelOnPrimaryKey(150001)
            c.Rows(0)("IDEjercicio") = DBNull.Value
            Call New FacturaCompraCabecera().Update(c)
            Dim cie As New Cierre
            cie.Delete(cie.Filter(New StringFilterItem("IDEjercicio", ej)))
            e.Delete(e.SelOnPrimaryKey(ej))
        End Try
    End Sub

    ''' <summary>
    ''' With accounting the close also posts the settlement ("Generar asiento"): declared up to the
    ''' date (declaration 6 of 2019, every exercise's invoices), the simulation (CISIMUCONT) shows the
    ''' output VAT debited, the input VAT credited and the balance owed to the Treasury on its creditor
    ''' account (CCLIQIVAA); Aceptar writes it to the exercise's journal, and undoing the close removes
    ''' it with the declaration.
    ''' </summary>
    <Test()> Public Sub ConContabilidadElCierreContabilizaLaLiquidacionYDeshacerloLaQuita()
        Dim antes As String = Parametro("CONTABIL", "1")
        Dim ej As String = Today.Year.ToString()
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", ej))
        f.Add(New StringFilterItem("NDocumento", "6;2019"))
        Try
            Dim form As Form = Pantallas.Abrir("CIERREIVA")
            Dim ejercicio As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboIDEjercicio")
            ejercicio.Value = ej
            Pantallas.Salir(ejercicio)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chkSoloEjercicioIndicado").Checked = False
            Dim fecha As CalendarBox = Pantallas.Control(Of CalendarBox)(form, "cbxNuevoFDIVA")
            fecha.Value = CDate(Hasta)
            Pantallas.Salir(fecha)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNuevoADIVA").Text = "2019"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNuevoNDIVA").Text = "6"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chkActualizar").Checked = True
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chkAsiento").Checked = True
            Pantallas.Control(Of CalendarBox)(form, "cbxFechaAsiento").Value = Today
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmbAceptar").PerformClick(), DialogResult.OK)
            CollectionAssert.AreEqual({"Proceso de cierre finalizado correctamente."}, textos)

            Dim simulacion As FormBase = Pantallas.Abierto(Of FormBase)("CISIMUCONT")
            Dim lineas As DataTable = Pantallas.Datos(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(simulacion, "Grid"))
            Dim asiento As Func(Of DataTable, String()) = Function(dt) (From r As DataRow In dt.Rows
                                                                           Select CStr(r("IDCContable") & " " & r("DH") & " " & CDbl(r("ImpApunteA")).ToString("0.00", Globalization.CultureInfo.InvariantCulture))).ToArray()
            CollectionAssert.AreEquivalent({"477000000 D 420.00", "472000000 H -315.00", "475000000 H -105.00"}, asiento(lineas))
            textos = Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK)
            CollectionAssert.IsEmpty(textos)
            CollectionAssert.AreEquivalent({"477000000 D 420.00", "472000000 H -315.00", "475000000 H -105.00"}, asiento(New DiarioContable().Filter(f)))
            Assert.AreEqual(6, Venta(150001)("NDeclaracionIVA"))

            ' The exercise chosen again shows its last declaration, which the toolbar undoes.
            ejercicio.Value = ej
            Pantallas.Salir(ejercicio)
            textos = Pantallas.Responder(Sub() Pantallas.Comando(form, "DeshacerCierre1"), DialogResult.Yes)
            Assert.AreEqual("Cierre deshecho.", textos.Last(), String.Join(" | ", textos))
            Assert.AreEqual(0, New DiarioContable().Filter(f).Rows.Count)
            Assert.IsTrue(IsDBNull(Venta(150001)("NDeclaracionIVA")))
        Finally
            Restaurar("CONTABIL", antes)
            Deshacer(2019, 6)
            Dim d As New DiarioContable
            d.Delete(d.Filter(f))
        End Try
    End Sub

    ''' <summary>
    ''' The settlement of a declaration that offsets an earlier credit (CierreIva's "Compensar", as
    ''' its Aceptar hands it to the simulation: PrcContabilizacionCierreIVA): the seeded declaration
    ''' 4 of 2018 owes 63 (84 output, 21 input); 20 offset leave the Treasury's debtor account
    ''' (CCLIQIVAD) and the 43 left are owed on its creditor account.
    ''' </summary>
    <Test()> Public Sub LaLiquidacionQueCompensaSaldaLaHaciendaDeudoraYDebeElResto()
        Dim info As New DataSimulacionContableInfoCierreIVA
        info.IDEjercicio = Today.Year.ToString()
        info.FechaApunte = Today
        info.AñoDeclaracion = 2018
        info.NumeroDeclaracion = 4
        info.Compensar = True
        info.ImporteCompensar = 20
        Dim simulacion As ResultContabilizacion = DirectCast(New DataEngine().RunProcess(GetType(PrcContabilizacionCierreIVA), New DataPrcContabilizacionCierreIVA(info)), ResultContabilizacion)
        CollectionAssert.AreEquivalent({"477000000 D 84", "472000000 H -21", "470000000 H -20", "475000000 H -43"},
                                       (From r As DataRow In simulacion.Asientos.Rows Select CStr(r("IDCContable") & " " & r("DH") & " " & CDbl(r("ImpApunteA")))).ToArray())
    End Sub

End Class
