' 009 BodegaModelos: the declaration models' screens under Bodega > Declaraciones, opened from their
' menu items, and the load of a declaration's lines from its model's movement types.
<TestFixture()> Public Class BodegaModelosTests

    Private Shared ReadOnly Declaracion As New Guid("90090000-0000-0000-0000-000000000001")

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>A grid maintenance shows its seeded key and saves a new row through its entity.</summary>
    Private Shared Sub MuestraYGuarda(ByVal [alias] As String, ByVal bo As Cyrinex.Expertis.Engine.BE.BusinessHelper, ByVal campoClave As String, ByVal sembrada As String, ByVal campoDesc As String)
        Dim form As GridMnto = DirectCast(Pantallas.Abrir([alias]), GridMnto)
        Try
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, campoClave), sembrada)
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim r As DataRow = data.NewRow()
            r(campoClave) = "TST"
            r(campoDesc) = "Prueba"
            data.Rows.Add(r)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Prueba", bo.SelOnPrimaryKey("TST").Rows(0)(campoDesc))
        Finally
            Pantallas.Cerrar()
            bo.Delete(bo.SelOnPrimaryKey("TST"))
        End Try
    End Sub

    <Test()> Public Sub ClavesDeDeclaracion()
        MuestraYGuarda("BDGCLAVEDECL", New BdgClaveDeclaracion, "ClaveDeclaracion", "VT", "DescClaveDeclaracion")
    End Sub

    <Test()> Public Sub DestinatariosDeModelos()
        MuestraYGuarda("BDGDESTMODELO", New BdgDestinatarioModelo, "IDDestinatarioModelo", "AEAT", "DescDestinatarioModelo")
    End Sub

    <Test()> Public Sub EstadosDeDeclaracion()
        MuestraYGuarda("BDGDECLESTADO", New BdgDeclaracionEstado, "IDDeclaracionEstado", "BOR", "DescDeclaracionEstado")
    End Sub

    ''' <summary>A state the system keeps can't be edited; one of the user's can.</summary>
    <Test()> Public Sub UnEstadoDelSistemaNoSeEdita()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("BDGDECLESTADO"), GridMnto)
        Try
            Dim grid As Janus.Windows.GridEX.GridEX = form.Grid
            grid.Row = Pantallas.Fila(grid, "IDDeclaracionEstado", "PRE")
            grid.CurrentColumn = grid.RootTable.Columns("DescDeclaracionEstado")
            grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
            Application.DoEvents()
            Assert.IsNull(grid.EditTextBox, "Presentada is kept by the system")

            grid.Row = Pantallas.Fila(grid, "IDDeclaracionEstado", "BOR")
            grid.CurrentColumn = grid.RootTable.Columns("DescDeclaracionEstado")
            grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
            Application.DoEvents()
            Assert.IsNotNull(grid.EditTextBox, "Borrador is the user's")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The model shows with its movement types and the views they may read; its description is saved.</summary>
    <Test()> Public Sub ModelosMuestraElModeloYLoGuarda()
        Dim bo As New BdgModelo
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGMODELOS"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"M55X"})
            Application.DoEvents()
            Assert.AreEqual("Modelo 55X de existencias", form.CurrentRow("DescModelo"))
            Dim tipos As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GrdTiposMovimientoModelo")
            CollectionAssert.AreEquivalent({"ENT", "SAL"}, Pantallas.Columna(tipos, "IDModeloTipoMovimiento"))
            Dim vistas As DataTable = DirectCast(DirectCast(tipos.RootTable.Columns("VistaSQL").DropDown, Janus.Windows.GridEX.GridEX).DataSource, DataTable)
            CollectionAssert.Contains((From r As DataRow In vistas.Rows Select CStr(r("NombreObjeto")).ToLower()).ToList(), "vbdgmovimientos55xentradas")

            form.CurrentRow("DescModelo") = "Modelo 55X"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Modelo 55X", bo.SelOnPrimaryKey("M55X").Rows(0)("DescModelo"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("M55X")
            dt.Rows(0)("DescModelo") = "Modelo 55X de existencias"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>The query lists the declaration with its model; a state chosen in its grid is saved.</summary>
    <Test()> Public Sub ConsultaDeDeclaracionesMuestraYGuardaElEstado()
        Dim bo As New BdgDeclaracionCabecera
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDECLARACIONES"), CIMnto)
        Try
            Dim fila As Integer = Pantallas.Fila(form.Grid, "NDeclaracion", "2024-01")
            Assert.GreaterOrEqual(fila, 0)
            Pantallas.Escribir(form.Grid, fila, "IDDeclaracionEstado", "PRE")
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("PRE", bo.SelOnPrimaryKey(Declaracion).Rows(0)("IDDeclaracionEstado"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(Declaracion)
            dt.Rows(0)("IDDeclaracionEstado") = "BOR"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' The 55X declarations (alias BDG55X) show the seeded declaration; its "Cargar Movimientos"
    ''' action loads the chosen movement types' lines into its grid; its description is saved.
    ''' </summary>
    <Test()> Public Sub DeclaracionesModelo55XCargaLosMovimientosYGuarda()
        Dim bo As New BdgDeclaracionCabecera
        Dim lineas As New BdgDeclaracionLinea55X
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDG55X"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {Declaracion})
            Application.DoEvents()
            Assert.AreEqual("Existencias enero 2024", form.CurrentRow("DescDeclaracion"))

            Dim textos As List(Of String) = Pantallas.Accion(form, "Cargar Movimientos", Function(f As Form, texto As String) DialogResult.OK)
            CollectionAssert.Contains(textos, "Proceso finalizado.")
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridModelo55X")
            CollectionAssert.AreEquivalent({"B009-E1", "B009-S1"}, Pantallas.Columna(grid, "NDocumento"))

            form.CurrentRow("DescDeclaracion") = "Existencias de enero"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Existencias de enero", bo.SelOnPrimaryKey(Declaracion).Rows(0)("DescDeclaracion"))
        Finally
            Pantallas.Cerrar()
            lineas.Delete(lineas.Filter(New GuidFilterItem("IDDeclaracion", Declaracion)))
            Dim dt As DataTable = bo.SelOnPrimaryKey(Declaracion)
            dt.Rows(0)("DescDeclaracion") = "Existencias enero 2024"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>The declarations of each other model kind, by the alias that names it, show the seeded declaration of that kind and save it.</summary>
    <TestCase("BDG548", "90090000-0000-0000-0000-000000000003", "Receptores enero 2024")>
    <TestCase("BDGINFOVI", "90090000-0000-0000-0000-000000000004", "INFOVI enero 2024")>
    <TestCase("BDGESVINAGR", "90090000-0000-0000-0000-000000000005", "Entradas y salidas 2024")>
    <TestCase("BDGEMBAGR", "90090000-0000-0000-0000-000000000006", "Embotellado 2024")>
    <TestCase("BDGPROCEAGR", "90090000-0000-0000-0000-000000000007", "Procesos 2024")>
    <TestCase("BDGMVTPRAGR", "90090000-0000-0000-0000-000000000008", "Movimientos 2024")>
    <TestCase("BDGPRENAGR", "90090000-0000-0000-0000-000000000009", "Prácticas 2024")>
    Public Sub DeclaracionesDeCadaModelo(ByVal [alias] As String, ByVal id As String, ByVal descripcion As String)
        Dim bo As New BdgDeclaracionCabecera
        Dim clave As New Guid(id)
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir([alias]), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {clave})
            Application.DoEvents()
            Assert.AreEqual(descripcion, form.CurrentRow("DescDeclaracion"))
            form.CurrentRow("Texto") = "Revisada"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Revisada", bo.SelOnPrimaryKey(clave).Rows(0)("Texto"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(clave)
            dt.Rows(0)("Texto") = DBNull.Value
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>The items-of-models screen lists the seeded wine item; "Asignar Artículo a Modelo" with a model chosen links the ticked item to it.</summary>
    <Test()> Public Sub ArticulosDeModelosAsignaElArticuloAlModelo()
        Dim bo As New BdgArticuloModelo
        Dim form As FormBase = DirectCast(Pantallas.Abrir("BDGARTMODELO"), FormBase)
        Try
            Dim articulos As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridArticulos")
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(articulos, "IDArticulo", "B009VINO")
            Assert.GreaterOrEqual(fila, 0)
            articulos.CheckRecord(fila)
            Dim textos As List(Of String) = Pantallas.Accion(form, "Asignar Artículo a Modelo",
                Function(f As Form, texto As String)
                    Dim sel As frmSeleccionarModelo = TryCast(f, frmSeleccionarModelo)
                    If sel IsNot Nothing Then sel.IDModelo = "M548"
                    Return DialogResult.OK
                End Function)
            Dim f548 As New Filter
            f548.Add(New StringFilterItem("IDModelo", "M548"))
            f548.Add(New StringFilterItem("IDArticulo", "B009VINO"))
            Assert.AreEqual(1, bo.Filter(f548).Rows.Count, String.Join(" | ", textos))
        Finally
            Pantallas.Cerrar()
            Dim f As New Filter
            f.Add(New StringFilterItem("IDModelo", "M548"))
            bo.Delete(bo.Filter(f))
        End Try
    End Sub

    ''' <summary>An item named twice in one assignment is linked once to the model.</summary>
    <Test()> Public Sub AsignarUnArticuloRepetidoLoEnlazaUnaVez()
        Dim bo As New BdgArticuloModelo
        Dim datos As New BdgArticuloModelo.DataAsignarArticuloModelo("M548", New List(Of Object) From {"B009VINO", "B009VINO"})
        Try
            ExpertisApp.ExecuteTask(Of BdgArticuloModelo.DataAsignarArticuloModelo, LogProcess)(AddressOf BdgArticuloModelo.AsignarArticuloModelo, datos)
            Assert.AreEqual(1, bo.Filter(New StringFilterItem("IDModelo", "M548")).Rows.Count)
        Finally
            bo.Delete(bo.Filter(New StringFilterItem("IDModelo", "M548")))
        End Try
    End Sub

    ''' <summary>The items grid offers the SILICIE product keys (list A1) in its product key column and the container types (list A9) in its container column.</summary>
    <Test()> Public Sub ArticulosDeModelosOfrecenClavesYEnvasesSilicie()
        Dim form As FormBase = DirectCast(Pantallas.Abrir("BDGARTMODELO"), FormBase)
        Try
            Dim articulos As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridArticulos")
            Dim claves As DataTable = DirectCast(DirectCast(articulos.DropDowns("DropDownClaveProductoSilicie"), Janus.Windows.GridEX.GridEX).DataSource, DataTable)
            Dim envases As DataTable = DirectCast(DirectCast(articulos.DropDowns("DropDownTipoEnvaseSilicie"), Janus.Windows.GridEX.GridEX).DataSource, DataTable)
            CollectionAssert.AreEquivalent({"V1", "V2"}, From r As DataRow In claves.Rows Select CStr(r("IDCodigo")))
            CollectionAssert.AreEquivalent({"BO", "GR"}, From r As DataRow In envases.Rows Select CStr(r("IDCodigo")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A register's book goes to Outlook as the PDF of the current declaration, printed through the report stand-in; the file is removed once attached.</summary>
    <Test()> Public Sub ElLibroDeUnRegistroSeEnviaEnPdfAOutlook()
        Dim outlook As New Microsoft.Office.Interop.Outlook.Application
        Dim antes As Integer = outlook.Inspectors.Count
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGESVINAGR"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {New Guid("90090000-0000-0000-0000-000000000005")})
            Application.DoEvents()
            Pantallas.Accion(form, "Enviar fichero PDF a Outlook", Function(f As Form, texto As String) DialogResult.OK)
            Assert.AreEqual(antes + 1, outlook.Inspectors.Count)
            Dim correo As Microsoft.Office.Interop.Outlook._MailItem = DirectCast(outlook.Inspectors.Last().CurrentItem, Microsoft.Office.Interop.Outlook._MailItem)
            Dim fichero As String = Format(Today, "yyyyMMdd") & ".pdf"
            Assert.AreEqual(fichero, correo.Attachments(0).FileName)
            StringAssert.Contains(fichero, correo.Subject)
            Assert.IsFalse(IO.File.Exists(correo.Attachments(0).PathName), "the PDF is removed once attached")
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' Each movement type chosen loads its view's movements of the period as lines; loading again to
    ''' replace leaves them once, and a movement out of the period is not loaded.
    ''' </summary>
    <Test()> Public Sub CargarMovimientosLlenaLasLineasDelPeriodo()
        Dim lineas As New BdgDeclaracionLinea55X
        Dim tipos As New List(Of DataCargarDatos) From {New DataCargarDatos("ENT", True), New DataCargarDatos("SAL", True)}
        Dim datos As New BdgDeclaracionCabecera.DataCargarMov(Declaracion, "M55X", #1/1/2024#, #1/31/2024#, tipos)
        Try
            ExpertisApp.ExecuteTask(Of BdgDeclaracionCabecera.DataCargarMov)(AddressOf BdgDeclaracionCabecera.CargarMovimientos, datos)
            ExpertisApp.ExecuteTask(Of BdgDeclaracionCabecera.DataCargarMov)(AddressOf BdgDeclaracionCabecera.CargarMovimientos, datos)
            Dim dt As DataTable = lineas.Filter(New GuidFilterItem("IDDeclaracion", Declaracion))
            Dim cargadas = (From r As DataRow In dt.Rows Order By CStr(r("NDocumento")) Select CStr(r("IDModeloTipoMovimiento")) & " " & CStr(r("NDocumento")) & " " & CDec(r("Cantidad")).ToString("0") & " " & CStr(r("ClaseMovimiento"))).ToList()
            CollectionAssert.AreEqual({"ENT B009-E1 1500 0", "SAL B009-S1 400 1"}, cargadas)
        Finally
            lineas.Delete(lineas.Filter(New GuidFilterItem("IDDeclaracion", Declaracion)))
        End Try
    End Sub

    ''' <summary>A model whose classification has no declaration lines loads nothing and says why.</summary>
    <Test()> Public Sub CargarMovimientosDeUnModeloSinLineas()
        Dim datos As New BdgDeclaracionCabecera.DataCargarMov(Declaracion, "VENTAS", #1/1/2024#, #1/31/2024#, New List(Of DataCargarDatos))
        Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of BdgDeclaracionCabecera.DataCargarMov)(AddressOf BdgDeclaracionCabecera.CargarMovimientos, datos))
        StringAssert.Contains("no tiene líneas de declaración", ex.Message)
    End Sub

End Class
