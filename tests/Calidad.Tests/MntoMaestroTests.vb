' 041 MntoMaestro (Calidad y mantenimiento > Maestros mantenimiento, Mantenimiento, Consultas
' mantenimiento): each screen opened from its menu item in one Shell session; the work order's
' planned and actual totals, the preventive plan's copy and the generation of its orders.
<TestFixture()> Partial Public Class MntoMaestroTests

    Private Dialogos As New List(Of String)
    ' How a test answers a dialog by its text (none: OK).
    Private Respuesta As Func(Of String, DialogResult)
    Private WithEvents Contestador As System.Windows.Forms.Timer

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        ' The orders generated take the default currency (MONPRED), as in the other fixtures.
        MonedaInterna()
        ' Some queries tell on opening that their year is missing: the message is noted and answered.
        Contestador = New System.Windows.Forms.Timer With {.Interval = 200}
        Contestador.Start()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Contestador.Stop()
        Contestador.Dispose()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub Limpiar()
        Dialogos.Clear()
        Respuesta = Nothing
    End Sub

    Private Sub Contestador_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Contestador.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
        If f IsNot Nothing Then
            Dim fi = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim texto As String = If(fi IsNot Nothing, CStr(fi.GetValue(f)), f.Text)
            Dialogos.Add(texto)
            f.DialogResult = If(Respuesta IsNot Nothing, Respuesta(texto), DialogResult.OK)
        End If
    End Sub

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal nombre As String) As T
        Return DirectCast(form.Controls.Find(nombre, True)(0), T)
    End Function

    Private Shared Function Campo(ByVal grid As Grid, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(columna).Value)).ToList()
    End Function

    Private Function Abrir(ByVal [alias] As String) As Form
        Dim form As Form = ShellSession.OpenProgram([alias])
        Application.DoEvents()
        Assert.IsNotNull(form, [alias] & ": " & String.Join(" / ", Dialogos))
        Return form
    End Function

    ' The masters: each shows its seeded row and keeps one typed in its grid.
    <TestCase("MNTOACCIONOT", "MntoAccionOT", "IDAccionOT", "SUST", "DescAccionOT", "IDClaseActivo", "MAQ")>
    <TestCase("MNTOCATACTIVO", "MntoCategoriaActivo", "IDCategoriaActivo", "CRIT", "DescCategoriaActivo", Nothing, Nothing)>
    <TestCase("MNTOCAUSAOT", "MntoCausaOT", "IDCausaOT", "DESG", "DescCausaOT", "IDClaseActivo", "MAQ")>
    <TestCase("MNTOCCOSTE", "MntoCentroCoste", "IDCentroCoste", "PROD", "DescCentroCoste", Nothing, Nothing)>
    <TestCase("MNTOCLASEACTIVO", "MntoClaseActivo", "IDClaseActivo", "MAQ", "DescClaseActivo", Nothing, Nothing)>
    <TestCase("MNTOCTACARGO", "MntoCuentaCargo", "IDCuentaCargo", "MANT", "DescCuentaCargo", Nothing, Nothing)>
    <TestCase("MNTODEFECTO", "MntoDefecto", "IDDefecto", "FUGA", "DescDefecto", "IDClaseActivo", "MAQ")>
    <TestCase("MNTOESTACTIVO", "MntoEstadoActivo", "IDEstadoActivo", "OP", "DescEstadoActivo", Nothing, Nothing)>
    <TestCase("MNTOPTOAVERIA", "MntoPuntoAveria", "IDPuntoAveria", "CIL", "DescPuntoAveria", "IDClaseActivo", "MAQ")>
    <TestCase("MNTORUTAOT", "MntoOTRuta", "IDRutaOT", "R1", "DescRutaOT", "IDTipoOT", "PRE")>
    <TestCase("MNTOTIPOOT", "MntoOTTipo", "IDTipoOT", "COR", "DescTipoOT", "Tipo", "0")>
    Public Sub UnMaestroMuestraSuFilaYGuardaUnaNueva(ByVal [alias] As String, ByVal entidad As String, ByVal clave As String, ByVal sembrada As String, ByVal descripcion As String, ByVal otro As String, ByVal valor As String)
        Dim bo As BusinessHelper = DirectCast(Activator.CreateInstance(GetType(Cyrinex.Expertis.Business.Mnto.MntoOT).Assembly.GetType("Cyrinex.Expertis.Business.Mnto." & entidad, True)), BusinessHelper)
        Dim form As GridMnto = DirectCast(Abrir([alias]), GridMnto)
        Try
            CollectionAssert.Contains(Campo(form.Grid, clave), sembrada)
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = dt.NewRow()
            fila(clave) = "TST"
            fila(descripcion) = "Prueba " & [alias]
            If otro IsNot Nothing Then fila(otro) = valor
            dt.Rows.Add(fila)
            form.UpdateData()
            Assert.AreEqual("Prueba " & [alias], bo.SelOnPrimaryKey("TST").Rows(0)(descripcion), String.Join(" / ", Dialogos))
        Finally
            bo.Delete(bo.SelOnPrimaryKey("TST"))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaAccionSinDescripcionNoSeGuarda()
        Dim bo As New Cyrinex.Expertis.Business.Mnto.MntoAccionOT
        Dim form As GridMnto = DirectCast(Abrir("MNTOACCIONOT"), GridMnto)
        Try
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = dt.NewRow()
            fila("IDAccionOT") = "TST"
            dt.Rows.Add(fila)
            StringAssert.Contains("DescAccionOT es Obligatorio", Assert.Catch(Of Exception)(Sub() form.UpdateData()).Message)
            Assert.AreEqual(0, bo.SelOnPrimaryKey("TST").Rows.Count)
        Finally
            bo.Delete(bo.SelOnPrimaryKey("TST"))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoPrioridadesMuestraLasPrioridadesYGuardaUnaNueva()
        Dim bo As New Cyrinex.Expertis.Business.Mnto.MntoOTPrioridad
        Dim form As GridMnto = DirectCast(Abrir("MNTOPRIORIDAD"), GridMnto)
        Try
            CollectionAssert.Contains(Campo(form.Grid, "DescPrioridad"), "Urgente")
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = dt.NewRow()
            fila("IDPrioridad") = 9
            fila("DescPrioridad") = "Cuando se pueda"
            dt.Rows.Add(fila)
            form.UpdateData()
            Assert.AreEqual("Cuando se pueda", bo.SelOnPrimaryKey(9).Rows(0)("DescPrioridad"))
        Finally
            bo.Delete(bo.SelOnPrimaryKey(9))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoPreventivoContMuestraLosContadoresYGuardaUnaLectura()
        Dim bo As New Cyrinex.Expertis.Business.Mnto.PreventivoContador
        Dim form As GridMnto = DirectCast(Abrir("MNTOPREVCONT"), GridMnto)
        Try
            CollectionAssert.Contains(Campo(form.Grid, "DescContadorPrev"), "Horas prensa 1")
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            dt.Select("IDContadorPrev = 410001")(0)("DescContadorPrev") = "Horas de la prensa 1"
            form.UpdateData()
            Assert.AreEqual("Horas de la prensa 1", bo.SelOnPrimaryKey(410001).Rows(0)("DescContadorPrev"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(410001)
            dt.Rows(0)("DescContadorPrev") = "Horas prensa 1"
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoProyectoMuestraElProyectoYLoGuarda()
        Dim bo As New Cyrinex.Expertis.Business.Mnto.MntoProyecto
        Dim form As SimpleMnto = DirectCast(Abrir("MNTOPROYECTO"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"AMPL"})
            Application.DoEvents()
            Assert.AreEqual("Ampliación nave 1", form.CurrentRow("DescProyecto"))
            form.CurrentRow("DescProyecto") = "Ampliación de la nave 1"
            form.UpdateData()
            Assert.AreEqual("Ampliación de la nave 1", bo.SelOnPrimaryKey("AMPL").Rows(0)("DescProyecto"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey("AMPL")
            dt.Rows(0)("DescProyecto") = "Ampliación nave 1"
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The seeded order: planned labour 2 operators x 3 h at 25 (150) stopping the press 2 h at 120
    ''' an hour (240), a planned expense of 40; actual labour 4 h (100) and an expense of 55.
    ''' </summary>
    <Test()> Public Sub MntoOTMuestraLaOrdenConSusTotalesPrevistosYRealesYLaGuarda()
        Dim bo As New Cyrinex.Expertis.Business.Mnto.MntoOT
        Dim form As SimpleMnto = DirectCast(Abrir("MNTOOT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {410001})
            Application.DoEvents()
            Assert.AreEqual("OT000410", form.CurrentRow("NROT"))

            ' The summary tab, as its click works it out.
            form.GetType().GetMethod("CalculaTotalesResumen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)

            Assert.AreEqual(150.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalMODPrev").Value))
            Assert.AreEqual(6.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalMODHorasPrev").Value))
            Assert.AreEqual(40.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalGastosPrev").Value))
            Assert.AreEqual(240.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalParadaPrev").Value))
            Assert.AreEqual(150.0 + 40.0 + 240.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalPrev").Value))
            Assert.AreEqual(100.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalMODReal").Value))
            Assert.AreEqual(4.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalMODHorasReal").Value))
            Assert.AreEqual(155.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalReal").Value))

            form.CurrentRow("DescOT") = "Fuga en el cilindro principal"
            form.UpdateData()
            Assert.AreEqual("Fuga en el cilindro principal", bo.SelOnPrimaryKey(410001).Rows(0)("DescOT"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(410001)
            dt.Rows(0)("DescOT") = "Fuga en el cilindro de la prensa"
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' An expense planned on the seeded order through its grid is an expense line (Tipo 3) of the
    ''' order, and the planned summary counts it.
    ''' </summary>
    <Test()> Public Sub UnGastoPrevistoDeLaOrdenSeGuardaComoGastoYSumaEnElResumen()
        Dim lineas As New Cyrinex.Expertis.Business.Mnto.MntoOTPrevLinea
        Dim form As SimpleMnto = DirectCast(Abrir("MNTOOT"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {410001})
            Application.DoEvents()
            Dim gastos As Grid = Control(Of Grid)(form, "GridGastos")
            ' The grid gets the focus, as when the user clicks it.
            gastos.GetType().GetMethod("OnGotFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(gastos, New Object() {EventArgs.Empty})
            gastos.MoveToNewRecord()
            gastos.SetValue("IDGasto", "GRUA")
            gastos.SetValue("DescGasto", "Alquiler de grúa")
            gastos.SetValue("TasaPrevOtrosA", 60)
            gastos.SetValue("ImporteA", 60)
            gastos.UpdateData()
            form.UpdateData()

            Dim guardada As DataRow() = lineas.Filter(New NumberFilterItem("IDOT", 410001)).Select("DescGasto = 'Alquiler de grúa'")
            Assert.AreEqual(1, guardada.Length, String.Join(" / ", Dialogos))
            Assert.AreEqual(CInt(enumOTTipoLineasPrev.Gastos), CInt(guardada(0)("Tipo")))
            form.GetType().GetMethod("CalculaTotalesResumen", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            Assert.AreEqual(100.0, CDbl(Control(Of NumericTextBox)(form, "nbxTotalGastosPrev").Value))
        Finally
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDOT", 410001))
            f.Add(New StringFilterItem("DescGasto", "Alquiler de grúa"))
            lineas.Delete(lineas.Filter(f))
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub MntoPreventivoMuestraElPlanYLoGuarda()
        Dim bo As New Cyrinex.Expertis.Business.Mnto.PreventivoCabecera
        Dim form As SimpleMnto = DirectCast(Abrir("MNTOPREV"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"REV-MENS"})
            Application.DoEvents()
            Assert.AreEqual("Revisión mensual", form.CurrentRow("DescPreventivo"))
            CollectionAssert.Contains(Campo(Control(Of Grid)(form, "GridActivos"), "IDActivo"), "PRENSA1")
            form.CurrentRow("DescPreventivo") = "Revisión mensual de la prensa"
            form.UpdateData()
            Assert.AreEqual("Revisión mensual de la prensa", bo.SelOnPrimaryKey("REV-MENS").Rows(0)("DescPreventivo"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey("REV-MENS")
            dt.Rows(0)("DescPreventivo") = "Revisión mensual"
            bo.Update(dt)
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The queries: each lists its seeded rows.
    <TestCase("CICOMOT", "NROT", "OT000410")>
    <TestCase("CIOTCIERRE", "NROT", "OT000410")>
    <TestCase("CIOTIMPRESION", "NROT", "OT000410")>
    <TestCase("CIOTCTLMOD", "NROT", "OT000410")>
    <TestCase("CIOTRECURSOS", "NROT", "OT000410")>
    <TestCase("CIPREVENTIVO", "IDPreventivo", "REV-MENS")>
    <TestCase("CIPREVHIST", Nothing, Nothing)>
    <TestCase("CICONTMEDIDA", Nothing, Nothing)>
    <TestCase("CIANALISISCONT", Nothing, Nothing)>
    <TestCase("CIOTCTLMAT", Nothing, Nothing)>
    <TestCase("CIOTCTLCONT", Nothing, Nothing)>
    <TestCase("CIOTGASTOSPER", Nothing, Nothing)>
    <TestCase("CIACTIVOHORA", Nothing, Nothing)>
    <TestCase("CIDCA", Nothing, Nothing)>
    <TestCase("CIPREVREAL", Nothing, Nothing)>
    <TestCase("MNTOGENOT", Nothing, Nothing)>
    Public Sub UnaConsultaListaSusFilas(ByVal [alias] As String, ByVal columna As String, ByVal valor As String)
        Dim form As CIMntoBase = DirectCast(Abrir([alias]), CIMntoBase)
        Try
            form.Execute()
            Application.DoEvents()
            Assert.IsEmpty(Dialogos.Where(Function(d) d.Contains("42") OrElse d.Contains("Object reference")))
            If columna IsNot Nothing Then CollectionAssert.Contains(Campo(DirectCast(form, CIMnto).Grid, columna), valor)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <TestCase("CIPREVREALIZADO")>
    <TestCase("CIPLANANUALPREV")>
    Public Sub UnaConsultaPorAñoPideElAño(ByVal [alias] As String)
        Dim form As CIMntoBase = DirectCast(Abrir([alias]), CIMntoBase)
        Try
            Dialogos.Clear()
            form.Execute()
            Application.DoEvents()
            Threading.Thread.Sleep(400)
            Application.DoEvents()
            CollectionAssert.Contains(Dialogos, "El Campo Año es obligatorio.")
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub DuplicarUnPreventivoCopiaSusActivosYLineasConElNumeroDeSuContador()
        Dim cab As New Cyrinex.Expertis.Business.Mnto.PreventivoCabecera
        Dim nuevo As String = ExpertisApp.ExecuteTask(Of String, String)(AddressOf Cyrinex.Expertis.Business.Mnto.PreventivoCabecera.DuplicarPreventivo, "REV-MENS")
        Try
            Assert.AreEqual("PV000001", nuevo)
            Assert.AreEqual("Revisión mensual", cab.SelOnPrimaryKey(nuevo).Rows(0)("DescPreventivo"))
            Dim activos As DataTable = New Cyrinex.Expertis.Business.Mnto.PreventivoActivo().Filter(New StringFilterItem("IDPreventivo", nuevo))
            Assert.AreEqual(1, activos.Rows.Count)
            Assert.AreEqual("PRENSA1", activos.Rows(0)("IDActivo"))
            Assert.AreNotEqual(750001, activos.Rows(0)("IDLineaActivo"))
            Assert.AreEqual(String.Empty, ExpertisApp.ExecuteTask(Of String, String)(AddressOf Cyrinex.Expertis.Business.Mnto.PreventivoCabecera.DuplicarPreventivo, "NO-EXISTE"))
        Finally
            If nuevo IsNot Nothing AndAlso nuevo.Length > 0 Then
                Dim pa As New Cyrinex.Expertis.Business.Mnto.PreventivoActivo
                pa.Delete(pa.Filter(New StringFilterItem("IDPreventivo", nuevo)))
                cab.Delete(cab.SelOnPrimaryKey(nuevo))
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The monthly plan of the press planned for next month: the order due in it is listed, and
    ''' generated from the screen of the orders to create with the orders' counter.
    ''' </summary>
    <Test()> Public Sub LasOrdenesPlanificadasSeGeneranDesdeSuPantalla()
        Dim ot As New Cyrinex.Expertis.Business.Mnto.MntoOT
        Dim f As New Filter
        f.Add(New StringFilterItem("IDActivo", "PRENSA1"))
        Dim mes As Date = New Date(Date.Today.Year, Date.Today.Month, 1).AddMonths(1)
        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Mnto.MntoOTGeneraPreventivo.DatosFPlanificacion)(AddressOf Cyrinex.Expertis.Business.Mnto.MntoOTGeneraPreventivo.LanzarPlanificacion, New Cyrinex.Expertis.Business.Mnto.MntoOTGeneraPreventivo.DatosFPlanificacion(f, mes, mes.AddMonths(1).AddDays(-1)))
        Dim planificadas As DataTable = New DataEngine().Filter("vMntoOTGeneraPreventivo", f)
        Assert.AreEqual(1, planificadas.Rows.Count)
        Assert.AreEqual(mes.Month, CDate(planificadas.Rows(0)("FechaSolicitud")).Month)

        Dim ht As New Hashtable
        ht.Add("Marcados", planificadas)
        Dim form As Form = ExpertisApp.OpenForm("MGOTSDPRE", , ht)
        Application.DoEvents()
        Try
            Assert.AreEqual("OT", Control(Of AdvSearch)(form, "AdvContador").Value)
            Try
                form.GetType().GetMethod("EjecutarProceso", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
            Catch ex As Reflection.TargetInvocationException
                Throw ex.InnerException
            End Try
            Application.DoEvents()
            Dim generadas As DataTable = ot.Filter(New StringFilterItem("IDPreventivo", "REV-MENS"))
            Assert.AreEqual(1, generadas.Rows.Count, String.Join(" / ", Dialogos))
            Assert.AreEqual("PRENSA1", generadas.Rows(0)("IDActivo"))
            StringAssert.StartsWith("OT", CStr(generadas.Rows(0)("NROT")))
            Assert.IsTrue(Dialogos.Any(Function(d) d.Contains(CStr(generadas.Rows(0)("NROT")))))
        Finally
            ShellSession.CloseForms()
            ot.Delete(ot.Filter(New StringFilterItem("IDPreventivo", "REV-MENS")))
        End Try
    End Sub

    ''' <summary>The asset state dialog opens for an asset that has no state, its state box blank.</summary>
    <Test()> Public Sub ElDialogoDeEstadoSeAbreParaUnActivoSinEstado()
        Using frm As New Cyrinex.Expertis.Application.ERP.MntoMaestro.frmSelecEstadoActivo
            frm.IDActivo = "V139-A1"
            Try
                frm.GetType().GetMethod("frmSelecEstadoActivo_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, New Object() {frm, EventArgs.Empty})
            Catch ex As Reflection.TargetInvocationException
                Throw ex.InnerException
            End Try
            Assert.AreEqual("Grúa torre 1", Control(Of Control)(frm, "TxtActivoActual").Text)
            Assert.AreEqual("", Control(Of Control)(frm, "TxtEstadoActivo").Text)
        End Using
    End Sub

    <Test()> Public Sub ElPrecioDeLaHoraDeUnOperarioEsElDeSuCategoriaALaFecha()
        Dim datos As New Cyrinex.Expertis.Business.General.HoraCategoria.DatosPrecioHoraCatOper("OF1", "E", New Date(2026, 3, 1), "X")
        Assert.AreEqual(35.0, ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.HoraCategoria.DatosPrecioHoraCatOper, Double)(AddressOf Cyrinex.Expertis.Business.General.HoraCategoria.ObtenerPrecioHoraCategoriaOperario, datos))
        datos.Fecha = New Date(1999, 1, 1)
        Assert.AreEqual(0.0, ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.General.HoraCategoria.DatosPrecioHoraCatOper, Double)(AddressOf Cyrinex.Expertis.Business.General.HoraCategoria.ObtenerPrecioHoraCategoriaOperario, datos))
    End Sub

End Class
