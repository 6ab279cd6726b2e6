' 011 Calidad, the process control screen (MNTOCTRLPRO): the controls of a production order's steps
' against their process plan, generated, filled in through their dialog and deleted.
<TestFixture()> Public Class ProcesoCalidadTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Pantallas.Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function AbrirOrden() As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOCTRLPRO"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {110101})
        Application.DoEvents()
        Return form
    End Function

    Private Shared Function Paso(ByVal form As Form, ByVal secuencia As String) As Grid
        Dim avance As Grid = Pantallas.Control(Of Grid)(form, "grdAvance")
        avance.Row = Pantallas.Fila(avance, "Secuencia", secuencia)
        Application.DoEvents()
        Return avance
    End Function

    Private Shared Function Ejecutar(ByVal grid As Grid, ByVal accion As String, ByVal respuesta As Func(Of Form, String, DialogResult)) As List(Of String)
        Dim a As Cyrinex.Expertis.Engine.UI.Action = grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = accion)
        Return Pantallas.Responder(Sub() a.ActionSub.Invoke(), respuesta)
    End Function

    Private Shared Function LineasDeControl(ByVal idOrdenRuta As Integer) As DataTable
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDOrdenRuta", idOrdenRuta))
        f.Add(New NumberFilterItem("TipoPauta", enumTipoPautaCalidad.ControlPautaProceso))
        Dim dt As DataTable = New OrdenRutaPauta().Filter(f)
        Return dt.Select("NumControl IS NOT NULL").CopyToDataTable()
    End Function

    ''' <summary>
    ''' The seeded order shows its first step's control 900 (tightness by attributes, the diameter by
    ''' variables); generating a control on the second step copies the operation's plan under a new
    ''' number, and what the dialog fills in is saved.
    ''' </summary>
    <Test()> Public Sub MuestraElControlDeUnPasoYGeneraOtroDesdeLaPautaDeLaOperacion()
        Dim form As SimpleMnto = AbrirOrden()
        Assert.AreEqual("OF011-PC1", form.CurrentRow("NOrden"))
        Paso(form, "10")
        Dim controles As Grid = Pantallas.Control(Of Grid)(form, "grdControlProceso")
        controles.Row = Pantallas.Fila(controles, "NumControl", "900")
        Application.DoEvents()
        CollectionAssert.AreEqual({"CALEST"}, Pantallas.Columna(Pantallas.Control(Of Grid)(form, "grdAtributos"), "IDCaracteristica"))
        CollectionAssert.AreEqual({"CALDIAM"}, Pantallas.Columna(Pantallas.Control(Of Grid)(form, "grdVariables"), "IDCaracteristica"))

        Dim avance As Grid = Paso(form, "20")
        Dim textos As List(Of String) = Ejecutar(avance, "Generar Control de Proceso",
            Function(f As Form, texto As String)
                Dim dlg As Cyrinex.Expertis.Application.ERP.Calidad.frmControlPautaProceso = TryCast(f, Cyrinex.Expertis.Application.ERP.Calidad.frmControlPautaProceso)
                If dlg Is Nothing Then Return DialogResult.OK
                Dim atributos As DataView = DirectCast(Pantallas.Control(Of Grid)(dlg, "GrdAtributos").DataSource, DataView)
                Assert.AreEqual(1, atributos.Count)
                atributos(0)("Estado") = 2
                atributos(0)("IDMuestraReal") = "M5"
                atributos(0).EndEdit()
                Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(dlg, "BtnAceptar").PerformClick()
                Return DialogResult.OK
            End Function)
        Assert.AreEqual({"Control de Proceso"}, textos.ToArray())

        Dim dt As DataTable = LineasDeControl(110104)
        Assert.AreEqual(2, dt.Rows.Count)
        Assert.AreEqual(1, dt.AsEnumerable().Select(Function(r) r("NumControl")).Distinct().Count())
        Assert.Greater(CInt(dt.Rows(0)("NumControl")), 900)
        Dim estanqueidad As DataRow = dt.Select("IDCaracteristica = 'CALEST'")(0)
        Assert.AreEqual(2, estanqueidad("Estado"))
        Assert.AreEqual("M5", estanqueidad("IDMuestraReal"))
        Assert.AreEqual(0, dt.Select("IDCaracteristica = 'CALDIAM'")(0)("Estado"))
        ' The new control shows on the screen too.
        Paso(form, "20")
        CollectionAssert.Contains(Pantallas.Columna(Pantallas.Control(Of Grid)(form, "grdControlProceso"), "NumControl"), CStr(dt.Rows(0)("NumControl")))
    End Sub

    ''' <summary>A control of a step other than the one current on opening the order (the packing step) is listed when that step is picked.</summary>
    <Test()> Public Sub OtroPasoMuestraSusControles()
        Dim bo As New OrdenRutaPauta
        bo.Update(NuevaFila(bo, New Object() {"IDOrdenRuta", 110105, "TipoPauta", enumTipoPautaCalidad.ControlPautaProceso, "IDCaracteristica", "CALEST", "NumControl", 990, "FechaControl", New Date(2026, 3, 6), "Estado", 1}))
        Try
            Dim form As SimpleMnto = AbrirOrden()
            Paso(form, "30")
            CollectionAssert.Contains(Pantallas.Columna(Pantallas.Control(Of Grid)(form, "grdControlProceso"), "NumControl"), "990")
        Finally
            bo.Delete(bo.Filter(New NumberFilterItem("NumControl", 990)))
        End Try
    End Sub

    ''' <summary>A step whose operation has no process plan gets no control.</summary>
    <Test()> Public Sub UnPasoSinPautaDeProcesoNoGeneraControl()
        Dim form As SimpleMnto = AbrirOrden()
        Dim avance As Grid = Paso(form, "30")
        Dim textos As List(Of String) = Ejecutar(avance, "Generar Control de Proceso", Function(f As Form, texto As String) DialogResult.OK)
        CollectionAssert.Contains(textos, "La operación no tiene pautas de proceso.")
        Assert.AreEqual(0, New OrdenRutaPauta().Filter(New NumberFilterItem("IDOrdenRuta", 110105)).Rows.Count)
    End Sub

    ''' <summary>Deleting a control (confirmed) takes its lines and their test values away, not the plan's lines.</summary>
    <Test()> Public Sub EliminarUnControlBorraSusLineasYSusEnsayos()
        Dim form As SimpleMnto = AbrirOrden()
        Paso(form, "10")
        Dim controles As Grid = Pantallas.Control(Of Grid)(form, "grdControlProceso")
        controles.Row = Pantallas.Fila(controles, "NumControl", "901")
        Application.DoEvents()
        Dim textos As List(Of String) = Ejecutar(controles, "Eliminar Control de Proceso", Function(f As Form, texto As String) DialogResult.Yes)
        Assert.AreEqual(1, textos.Count)
        StringAssert.Contains("901", textos(0))
        Dim lineas As DataTable = New OrdenRutaPauta().Filter(New NumberFilterItem("IDOrdenRuta", 110102))
        Assert.AreEqual(0, lineas.Select("NumControl = 901").Length)
        Assert.AreEqual(2, lineas.Select("NumControl IS NULL").Length)
        Assert.AreEqual(2, lineas.Select("NumControl = 900").Length)
        Assert.AreEqual(0, New OrdenRutaPautaVar().Filter(New NumberFilterItem("IDLineaPautaOF", 110134)).Rows.Count)
        CollectionAssert.DoesNotContain(Pantallas.Columna(controles, "NumControl"), "901")
    End Sub

End Class
