' 038 Intrastat: the screens of intra-EU sales (CIINTRASTATV) and purchases (CIINTRASTATC) of
' Contabilidad > Intrastat. They list the lines of the invoices to and from other EU countries, give
' the checked invoices a declaration (number and year), and write the declaration's file (one line per
' invoice line, or summed by country and statistical heading) from the file models of 072 Ficheros.
<TestFixture()> Public Class IntrastatTests

    ''' <summary>The folder the seeded file models write to, beside the process.</summary>
    Private Shared ReadOnly Carpeta As String = Path.Combine(Environment.CurrentDirectory, "Intrastat")

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
        If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
    End Sub

    ''' <summary>Opens the program from its menu row and runs its query for a declaration (or all movements).</summary>
    Private Shared Function Consultar(ByVal [alias] As String, Optional ByVal año As Integer = 0, Optional ByVal numero As Integer = 0) As CIMnto
        Dim form As CIMnto = DirectCast(Pantallas.Abrir([alias]), CIMnto)
        If año > 0 Then
            Ayudas.Valor(form, "fwiAñoDeclaracion", año)
            Ayudas.Valor(form, "fwiNDeclaracion", numero)
        End If
        Pantallas.SinMensajes(Sub() form.ExecuteQuery.InvokeOnClick())
        Return form
    End Function

    ''' <summary>Checks the invoice's row and gives it a declaration through the screen's dialog, declining the file.</summary>
    Private Shared Function Declarar(ByVal form As CIMnto, ByVal nFactura As String, ByVal año As String, ByVal numero As String) As List(Of String)
        Pantallas.Marcar(form, "NFactura", nFactura)
        Dim dialogo As System.Action(Of Form) =
            Sub(f As Form)
                If f.GetType().Name <> "frmCamposDeclaracion" Then Exit Sub
                CallByName(f, "AñoDeclaracion", CallType.Let, año)
                CallByName(f, "NDeclaracion", CallType.Let, numero)
                Pantallas.Campo(Of Janus.Windows.EditControls.UIButton)(f, "cmbAceptar").PerformClick()
            End Sub
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = "Seleccionar Campos Declaración")
        Return Ayudas.Responder(Sub() a.ActionSub.Invoke(), Function(texto As String) DialogResult.No, dialogo)
    End Function

    ''' <summary>Runs a file action answering Yes to its questions; the texts it showed.</summary>
    Private Shared Function Generar(ByVal form As CIMnto, ByVal accion As String) As List(Of String)
        Return Ayudas.Accion(form, accion, Function(texto As String) If(texto.StartsWith("¿"), DialogResult.Yes, DialogResult.OK))
    End Function

    Private Shared Function Lineas(ByVal fichero As String) As String()
        Dim ruta As String = Path.Combine(Carpeta, fichero)
        Assert.IsTrue(File.Exists(ruta), ruta & " was not written")
        Return File.ReadAllLines(ruta)
    End Function

    <Test()> Public Sub IntrastatVentasMuestraLasVentasIntracomunitariasYLesDaSuDeclaracion()
        Dim form As CIMnto = Consultar("CIINTRASTATV")
        CollectionAssert.IsSubsetOf({"FI038-0001", "FI038-0002"}, Pantallas.Columna(form.Grid, "NFactura"))
        Dim textos As List(Of String) = Declarar(form, "FI038-0002", "2025", "2")
        CollectionAssert.Contains(textos, "¿Desea Generar el Fichero ahora?")
        Dim dr As DataRow = New FacturaVentaCabecera().Filter(New NumberFilterItem("IDFactura", 380002)).Rows(0)
        Assert.AreEqual(2, CInt(dr("NDeclaracionIntrastat")))
        Assert.AreEqual(2025, CInt(dr("AñoDeclaracionIntrastat")))
    End Sub

    <Test()> Public Sub IntrastatComprasMuestraLasComprasIntracomunitariasYLesDaSuDeclaracion()
        Dim form As CIMnto = Consultar("CIINTRASTATC")
        CollectionAssert.IsSubsetOf({"FCI038-0001", "FCI038-0002"}, Pantallas.Columna(form.Grid, "NFactura"))
        Declarar(form, "FCI038-0002", "2025", "3")
        Dim dr As DataRow = New FacturaCompraCabecera().Filter(New NumberFilterItem("IDFactura", 380102)).Rows(0)
        Assert.AreEqual(3, CInt(dr("NDeclaracionIntrastat")))
        Assert.AreEqual(2025, CInt(dr("AñoDeclaracionIntrastat")))
    End Sub

    ''' <summary>The summarized file sums the declaration's lines by country and statistical heading.</summary>
    <Test()> Public Sub ElFicheroResumidoSumaLaDeclaracionPorPaisYPartida()
        Dim form As CIMnto = Consultar("CIINTRASTATV", 2025, 1)
        CollectionAssert.AreEqual({"FI038-0001", "FI038-0001"}, Pantallas.Columna(form.Grid, "NFactura"))
        Dim textos As List(Of String) = Generar(form, "Generar Fichero Resumido")
        Assert.IsTrue(textos.Any(Function(t) t.Contains("se generó correctamente")), String.Join(" | ", textos))
        ' 120 bottles of 1.2 kg for 700 euros (100 + 20 of the invoice's two lines).
        CollectionAssert.AreEqual({"FR;22042109;0000000144;0000000120;00000000700"}, Lineas("INSVENTARES-2025-1"))
    End Sub

    ''' <summary>
    ''' The detailed file has a line per invoice line of the declaration (its text fields written
    ''' without their signs, as the file models write text).
    ''' </summary>
    <Test()> Public Sub ElFicheroDetalladoTieneUnaLineaPorLineaDeFactura()
        Dim form As CIMnto = Consultar("CIINTRASTATC", 2025, 1)
        Dim textos As List(Of String) = Generar(form, "Generar Fichero")
        Assert.IsTrue(textos.Any(Function(t) t.Contains("se generó correctamente")), String.Join(" | ", textos))
        CollectionAssert.AreEqual({"DE;FCI0380001;22042109;0000000012;0000000010;00000000040"}, Lineas("INSCOMP-2025-1"))
    End Sub

    <Test()> Public Sub SinConsultarUnaDeclaracionNoSeGeneraFichero()
        Dim form As CIMnto = Consultar("CIINTRASTATV")
        Dim textos As List(Of String) = Generar(form, "Generar Fichero")
        CollectionAssert.AreEqual({"Debe seleccionar una Declaracion y un Año declaracion y filtrar los datos por estos parametros."}, textos)
        Assert.IsFalse(Directory.Exists(Carpeta))
    End Sub

    ''' <summary>A "to" date before the "from" date leaves the grid as it was (a query would show no line).</summary>
    <Test()> Public Sub UnaFechaHastaAnteriorALaDesdeNoConsulta()
        Dim form As CIMnto = Consultar("CIINTRASTATV", 2025, 1)
        Ayudas.Valor(form, "fwiFechaMayor", #3/1/2025#)
        Ayudas.Valor(form, "fwiFechaMenor", #1/1/2025#)
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form.ExecuteQuery.InvokeOnClick())
        CollectionAssert.AreEqual({"La Fecha Hasta no puede ser más pequeña que la Fecha Desde."}, textos)
        Assert.AreEqual(2, form.Grid.RowCount)
    End Sub

    ''' <summary>The report takes the movements of the screen's filter.</summary>
    <Test()> Public Sub ElInformeDeVentasTomaLasLineasDelFiltro()
        Dim form As CIMnto = Consultar("CIINTRASTATV", 2025, 1)
        For i As Integer = 0 To form.Grid.RowCount - 1
            form.CheckRecord(i)
        Next
        Dim print As Janus.Windows.UI.CommandBars.UICommand = DirectCast(form.GetType().GetProperty("Print", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(form, Nothing), Janus.Windows.UI.CommandBars.UICommand)
        Dim cmd As Janus.Windows.UI.CommandBars.UICommand = print.Commands.Cast(Of Janus.Windows.UI.CommandBars.UICommand)().First(Function(c) c.Text = "Intrastat ventas")
        Pantallas.SinMensajes(Sub() cmd.PerformClick())
        Dim datos As DataTable = Ayudas.Informe()
        CollectionAssert.AreEqual({"FI038-0001", "FI038-0001"}, (From r As DataRow In datos.Rows Select CStr(r("NFactura"))).ToArray())
    End Sub

    ''' <summary>A model whose lines end in a lone CR writes each line with CR alone.</summary>
    <Test()> Public Sub UnModeloConRetornoDeCarroTerminaCadaLineaEnCR()
        Dim datos As New Cyrinex.Expertis.Business.Ficheros.FicherosModeloDetalle.EstDatosFichero
        datos.DtDatos = New DataTable
        datos.DtDatos.Columns.Add("Linea", GetType(String))
        datos.DtDatos.Rows.Add("L1;")
        datos.DtDatos.Rows.Add("L2;")
        datos.StrRutaFichero = Carpeta
        datos.StrFichero = "CR87"
        datos.AñoDeclaracionIVA = 2024
        datos.NDeclaracionIVA = 1
        datos.DataDelim.IDDelFila = Cyrinex.Expertis.Business.BusinessEnum.enumFichDelimFila.CR
        Assert.AreEqual(String.Empty, Cyrinex.Expertis.Application.ERP.Intrastat.General.CrearFichero(datos))
        Assert.AreEqual("L1" & vbCr & "L2" & vbCr, File.ReadAllText(Path.Combine(Carpeta, "CR87-2024-1")))
    End Sub

End Class
