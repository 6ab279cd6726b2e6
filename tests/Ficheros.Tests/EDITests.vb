' 208 EDI and 035 GestionEDI (Utilidades > EDI), on the seeded EDI customer EDICLI (consignee
' 8400000000017, its delivery address 8400000000024), its article EDI-ART (the customer's REF-100),
' the format EDI01, the EDI order 208001 already read, one in the history and the invoice FV208-1.
<TestFixture()> Public Class EDITests

    Private carpeta As String

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub CrearCarpeta()
        carpeta = Path.Combine(Path.GetTempPath(), "edi_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(carpeta)
    End Sub

    <TearDown()> Public Sub Limpiar()
        Pantallas.Cerrar()
        If Directory.Exists(carpeta) Then Directory.Delete(carpeta, True)
    End Sub

    ''' <summary>The folders of a line of the format EDI01 (Entidad 1 orders, 3 invoices), through its business object.</summary>
    Private Shared Sub Directorios(ByVal entidad As Integer, ByVal fichero As String, ByVal copia As String)
        Dim bo As New EDIFormatoLineas
        Dim dt As DataTable = bo.SelOnPrimaryKey("EDI01", entidad)
        dt.Rows(0)("DirectorioFichero") = fichero
        dt.Rows(0)("DirectorioCopia") = copia
        bo.Update(dt)
    End Sub

    ''' <summary>A text field of a fixed-width line: the value at its position, filled with blanks to its length.</summary>
    Private Shared Sub Poner(ByVal linea As Char(), ByVal posicion As Integer, ByVal longitud As Integer, ByVal valor As String)
        For i As Integer = 0 To longitud - 1
            linea(posicion + i) = If(i < valor.Length, valor(i), " "c)
        Next
    End Sub

    ''' <summary>An order header of the program's layout (343 characters).</summary>
    Private Shared Function Cabecera(ByVal clave As String, ByVal consignatario As String, ByVal receptor As String, ByVal pedido As String) As String
        Dim l As Char() = New String(" "c, 343).ToCharArray()
        Poner(l, 0, 8, clave)
        Poner(l, 42, 17, receptor)
        Poner(l, 59, 17, consignatario)
        Poner(l, 84, 50, pedido)
        Poner(l, 134, 10, "20260401")
        Poner(l, 144, 10, "20260415")
        Return New String(l)
    End Function

    ''' <summary>An order line of the program's layout (642 characters): the customer's reference, delivery date, quantity and price.</summary>
    Private Shared Function Linea(ByVal clave As String, ByVal refCliente As String, ByVal cantidad As Integer, ByVal precio As Integer) As String
        Dim l As Char() = New String(" "c, 642).ToCharArray()
        Poner(l, 0, 8, clave)
        Poner(l, 8, 8, "00000001")
        Poner(l, 26, 50, refCliente)
        Poner(l, 435, 10, "20260415")
        Poner(l, 445, 24, CStr(cantidad))
        Poner(l, 474, 24, CStr(precio))
        Return New String(l)
    End Function

    Private Shared Function Grid(ByVal form As Form) As Janus.Windows.GridEX.GridEX
        Return DirectCast(form, CIMnto).Grid
    End Function

    ' ---------------------------------------------------------------- the screens

    <Test()> Public Sub LosPedidosEDIMuestranElLeidoYGuardanSiSeMantiene()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIRPEDEDI"), CIMnto)
        form.Execute()
        Dim fila As Integer = Pantallas.Fila(form.Grid, "PedidoCliente", "PC-208-1")
        Assert.AreEqual("EDICLI", CStr(form.Grid.GetRow(fila).Cells("IDCliente").Value))
        Dim bo As New EDIPedidoVentaCabecera
        Dim dt As DataTable = bo.SelOnPrimaryKey(208001)
        dt.Rows(0)("Mantener") = True
        bo.Update(dt)
        Assert.AreEqual(True, bo.SelOnPrimaryKey(208001).Rows(0)("Mantener"))
        dt = bo.SelOnPrimaryKey(208001)
        dt.Rows(0)("Mantener") = False
        bo.Update(dt)
    End Sub

    <Test()> Public Sub ElDetalleDeUnPedidoEDIMuestraSusLineas()
        Dim form As Form = Pantallas.Abrir("CIDETRPEDI")
        Dim mnto As SimpleMnto = DirectCast(form, SimpleMnto)
        mnto.NavigateToPrimaryKey(New Object() {208001})
        Assert.AreEqual("PC-208-1", mnto.CurrentRow("PedidoCliente"))
        Dim lineas As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "jsGridEDIPedidoVentaLinea")
        CollectionAssert.Contains(Pantallas.Columna(lineas, "IDArticulo"), "EDI-ART")
    End Sub

    <Test()> Public Sub ElHistoricoMuestraElPedidoIntegradoYSuDetalleSusLineas()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIHPEDEDI"), CIMnto)
        form.Execute()
        Pantallas.Fila(form.Grid, "PedidoCliente", "PC-208-0")

        ' Its detail, as the query's button opens it: the order's program row with its key.
        Dim detalle As SimpleMnto = Nothing
        Pantallas.SinMensajes(Sub() detalle = DirectCast(ExpertisApp.OpenForm("CIDETHPEDI", New StringFilterItem("IDPedidoEDI", "208000")), SimpleMnto))
        Application.DoEvents()
        Assert.AreEqual("PC-208-0", detalle.CurrentRow("PedidoCliente"))
        Dim lineas As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(detalle, "jsGridEDIPedidoVentaLinea")
        CollectionAssert.Contains(Pantallas.Columna(lineas, "RefCliente"), "REF-100")
    End Sub

    <Test()> Public Sub LosFormatosEDIMuestranSusLineasYGuardanUnaCarpeta()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MFORMEDI"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {"EDI01"})
        Dim lineas As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "GridFormatoLineas")
        Dim fila As Integer = Pantallas.Fila(lineas, "Entidad", "3")
        Pantallas.Escribir(lineas, fila, "DirectorioCopia", "EDI/Enviados")
        form.UpdateData()
        Assert.AreEqual("EDI/Enviados", New EDIFormatoLineas().SelOnPrimaryKey("EDI01", 3).Rows(0)("DirectorioCopia"))
        Directorios(3, "EDI/Salida", Nothing)
    End Sub

    <Test()> Public Sub LosAlbaranesYFacturasEDIListanLosDelClienteEDI()
        Dim fv As CIMnto = DirectCast(Pantallas.Abrir("PRINTFVEDI"), CIMnto)
        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(fv, "cbxEDIFormato").Value = "EDI01"
        fv.Execute()
        Pantallas.Fila(fv.Grid, "NFactura", "FV208-1")
        Dim av As CIMnto = DirectCast(Pantallas.Abrir("PRINTAVEDI"), CIMnto)
        av.Execute()
        Assert.AreEqual(0, av.Grid.RowCount)
    End Sub

    ' ---------------------------------------------------------------- the jobs

    ' An EDI order file (header and line of the program's layout) read from the format's folder:
    ' the header takes the customer of its consignee and the delivery address of its receiver, the
    ' line the article of the customer's reference; the files are moved to the copies' folder. Then
    ' integrated: a sales order of the customer with the line's article, quantity and price, and the
    ' EDI order is gone.
    <Test()> Public Sub UnPedidoEDILeidoDeFicheroSeIntegraEnUnPedidoDeVenta()
        Dim copias As String = Path.Combine(carpeta, "copias")
        File.WriteAllLines(Path.Combine(carpeta, "cabped.txt"), New String() {Cabecera("E0000002", "8400000000017", "8400000000024", "PC-EDI-2")})
        File.WriteAllLines(Path.Combine(carpeta, "linped.txt"), New String() {Linea("E0000002", "REF-100", 12, 4)})
        Directorios(1, carpeta, copias)
        Try
            Dim form As CIMnto = DirectCast(Pantallas.Abrir("CIRPEDEDI"), CIMnto)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxEDIFormato").Value = "EDI01"
            Dim textos As List(Of String) = Pantallas.Accion(form, "Leer y Anexar", Function(f As Form, t As String) DialogResult.OK)
            CollectionAssert.Contains(textos, "El proceso ha finalizado correctamente.")
            Assert.IsFalse(File.Exists(Path.Combine(carpeta, "cabped.txt")))
            Assert.AreEqual(2, Directory.GetFiles(copias).Length)

            Dim cab As DataTable = New EDIPedidoVentaCabecera().Filter(New StringFilterItem("PedidoCliente", "PC-EDI-2"))
            Assert.AreEqual("EDICLI", cab.Rows(0)("IDCliente"))
            Assert.AreEqual(208001, cab.Rows(0)("IDDireccionEnvio"))
            Dim lin As DataTable = New EDIPedidoVentaLinea().Filter(New NumberFilterItem("IDPedidoEDI", cab.Rows(0)("IDPedidoEDI")))
            Assert.AreEqual("EDI-ART", lin.Rows(0)("IDArticulo"))

            Pantallas.Marcar(form, "PedidoCliente", "PC-EDI-2")
            textos = Pantallas.Accion(form, "Integrar en eXpertis", Function(f As Form, t As String) DialogResult.OK)
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))

            Dim pv As DataTable = New PedidoVentaCabecera().Filter(New StringFilterItem("PedidoCliente", "PC-EDI-2"))
            Assert.AreEqual(1, pv.Rows.Count)
            Assert.AreEqual("EDICLI", pv.Rows(0)("IDCliente"))
            Assert.AreEqual(True, pv.Rows(0)("EDI"))
            Assert.AreEqual(208001, pv.Rows(0)("IDDireccion"))
            Dim pvl As DataTable = New PedidoVentaLinea().Filter(New NumberFilterItem("IDPedido", pv.Rows(0)("IDPedido")))
            Assert.AreEqual("EDI-ART", pvl.Rows(0)("IDArticulo"))
            Assert.AreEqual(12, pvl.Rows(0)("QPedida"))
            Assert.AreEqual(4, pvl.Rows(0)("Precio"))
            Assert.AreEqual(0, New EDIPedidoVentaCabecera().Filter(New StringFilterItem("PedidoCliente", "PC-EDI-2")).Rows.Count)
        Finally
            Directorios(1, "EDI/Entrada", "EDI/Copias")
        End Try
    End Sub

    ' The invoice of the EDI customer written as the format's EDI file (model FVEDI): one FAC
    ' segment with its number, consignee and total, one LIN segment per line; read back, and the
    ' invoice marked as sent.
    <Test()> Public Sub UnaFacturaEDISeEnviaComoFicheroYSeLeeDeVuelta()
        Directorios(3, carpeta, Nothing)
        Try
            Dim form As CIMnto = DirectCast(Pantallas.Abrir("PRINTFVEDI"), CIMnto)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxEDIFormato").Value = "EDI01"
            form.Execute()
            Pantallas.Marcar(form, "NFactura", "FV208-1")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Generar fichero EDI", Function(f As Form, t As String) DialogResult.OK)
            CollectionAssert.Contains(textos, "Proceso finalizado.")

            Dim lineas() As String = File.ReadAllLines(Path.Combine(carpeta, "FVEDI.txt"))
            Assert.AreEqual(3, lineas.Length, String.Join("|", lineas))
            StringAssert.StartsWith("FACFV208-1", lineas(0))
            StringAssert.Contains("8400000000017", lineas(0))
            StringAssert.StartsWith("LINEDI-ART", lineas(1))
            StringAssert.Contains("REF-100", lineas(1))
            Assert.AreEqual(True, New FacturaVentaCabecera().SelOnPrimaryKey(208001).Rows(0)("GeneradoFichero"))
        Finally
            Dim bo As New FacturaVentaCabecera
            Dim dt As DataTable = bo.SelOnPrimaryKey(208001)
            dt.Rows(0)("GeneradoFichero") = False
            bo.Update(dt)
            Directorios(3, "EDI/Salida", Nothing)
        End Try
    End Sub

    ' The invoice's EDI file of a model whose rows end in a carriage return only (Retorno): each line
    ' ends in a lone CR.
    <Test()> Public Sub UnaFacturaEDIConRetornoTerminaSusLineasEnCR()
        Dim modelo As New FicherosModelo
        Dim dtm As DataTable = modelo.SelOnPrimaryKey("FVEDI")
        dtm.Rows(0)("IDDelFila") = enumFichDelimFila.Retorno
        modelo.Update(dtm)
        Directorios(3, carpeta, Nothing)
        Try
            Dim form As CIMnto = DirectCast(Pantallas.Abrir("PRINTFVEDI"), CIMnto)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxEDIFormato").Value = "EDI01"
            form.Execute()
            Pantallas.Marcar(form, "NFactura", "FV208-1")
            CollectionAssert.Contains(Pantallas.Accion(form, "Generar fichero EDI", Function(f As Form, t As String) DialogResult.OK), "Proceso finalizado.")

            Dim texto As String = File.ReadAllText(Path.Combine(carpeta, "FVEDI.txt"))
            StringAssert.StartsWith("FACFV208-1", texto)
            StringAssert.Contains(vbCr & "LINEDI-ART", texto)
            Assert.IsFalse(texto.Contains(vbLf))
        Finally
            dtm = modelo.SelOnPrimaryKey("FVEDI")
            dtm.Rows(0)("IDDelFila") = enumFichDelimFila.CRLF
            modelo.Update(dtm)
            Dim bo As New FacturaVentaCabecera
            Dim dt As DataTable = bo.SelOnPrimaryKey(208001)
            dt.Rows(0)("GeneradoFichero") = False
            bo.Update(dt)
            Directorios(3, "EDI/Salida", Nothing)
        End Try
    End Sub

    ' An EDI order of a delivery programme (linked to it by the customer's programme number),
    ' integrated from its detail screen: its line becomes a line of the programme (article,
    ' quantity, price and delivery date of the order), and the EDI order is gone.
    <Test()> Public Sub UnPedidoEDIDeUnProgramaSeIntegraEnSusLineasDesdeSuDetalle()
        Dim pc As New ProgramaCabecera
        Dim dtp As DataTable = pc.AddNewForm()
        dtp.Rows(0)("DescPrograma") = "Programa EDI de prueba"
        dtp.Rows(0)("ProgramaCliente") = "PC-EDI-4"
        dtp.Rows(0)("IDCliente") = "EDICLI"
        dtp.Rows(0)("IDArticulo") = "EDI-ART"
        dtp.Rows(0)("EDI") = True
        pc.Update(dtp)
        Dim idPrograma As String = CStr(pc.Filter(New StringFilterItem("ProgramaCliente", "PC-EDI-4")).Rows(0)("IDPrograma"))
        Try
            Dim cab As New EDIPedidoVentaCabecera
            Dim dt As DataTable = cab.AddNewForm()
            dt.Rows(0)("IDPedidoEDI") = 208002
            dt.Rows(0)("ClaveEDI") = "E0000004"
            dt.Rows(0)("PedidoCliente") = "PC-EDI-4"
            dt.Rows(0)("FechaPedido") = New Date(2026, 4, 1)
            dt.Rows(0)("IDCliente") = "EDICLI"
            dt.Rows(0)("IDArticulo") = "EDI-ART"
            dt.Rows(0)("IDPrograma") = idPrograma
            cab.Update(dt)
            Dim lin As New EDIPedidoVentaLinea
            dt = lin.AddNewForm()
            dt.Rows(0)("IDLineaPedido") = 208002
            dt.Rows(0)("IDPedidoEDI") = 208002
            dt.Rows(0)("IDArticulo") = "EDI-ART"
            dt.Rows(0)("RefCliente") = "REF-100"
            dt.Rows(0)("FechaEntrega") = New Date(2026, 4, 20)
            dt.Rows(0)("QProgramada") = 30
            dt.Rows(0)("Precio") = 3
            dt.Rows(0)("Procesar") = True
            lin.Update(dt)

            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("CIDETRPEDI"), SimpleMnto)
            form.NavigateToPrimaryKey(New Object() {208002})
            Dim textos As List(Of String) = Pantallas.Accion(form, "Procesar", Function(f As Form, t As String) DialogResult.OK)
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))

            Dim lineas As DataTable = New ProgramaLinea().Filter(New StringFilterItem("IDPrograma", idPrograma))
            Assert.AreEqual(1, lineas.Rows.Count)
            Assert.AreEqual("EDI-ART", lineas.Rows(0)("IDArticulo"))
            Assert.AreEqual(30, lineas.Rows(0)("QPrevista"))
            Assert.AreEqual(3, lineas.Rows(0)("Precio"))
            Assert.AreEqual(New Date(2026, 4, 20), lineas.Rows(0)("FechaEntrega"))
            Assert.AreEqual(0, cab.SelOnPrimaryKey(208002).Rows.Count)
        Finally
            Dim pl As New ProgramaLinea
            pl.Delete(pl.Filter(New StringFilterItem("IDPrograma", idPrograma)))
            pc.Delete(pc.SelOnPrimaryKey(idPrograma))
        End Try
    End Sub

    ' ---------------------------------------------------------------- the rules

    ' A header whose consignee is no customer's is stored with the error on it, and the batch
    ' reports errors.
    <Test()> Public Sub UnConsignatarioDesconocidoDejaSuErrorEnLaCabecera()
        Dim datos As New dataFicheros
        datos.formato = enumFormatosEDI.Expertis
        datos.CabecerasEDI = New String() {Cabecera("E0000003", "9999999999999", "", "PC-EDI-3")}
        datos.LineasEDI = New String() {}
        Try
            Assert.IsTrue(ExpertisApp.ExecuteTask(Of dataFicheros, Boolean)(AddressOf LecturaFicherosEDI.LeerFicherosEDI, datos))
            Dim cab As DataTable = New EDIPedidoVentaCabecera().Filter(New StringFilterItem("PedidoCliente", "PC-EDI-3"))
            StringAssert.Contains("El Consignatario '9999999999999' no coincide con ningún Cliente de Expertis.", CStr(cab.Rows(0)("Errores")))
        Finally
            Dim bo As New EDIPedidoVentaCabecera
            bo.Delete(bo.Filter(New StringFilterItem("PedidoCliente", "PC-EDI-3")))
        End Try
    End Sub

    ''' <summary>Deletes the EDI order of the customer's order number, with its lines.</summary>
    Private Shared Sub BorrarPedidoEDI(ByVal pedido As String)
        Dim bo As New EDIPedidoVentaCabecera
        Dim cab As DataTable = bo.Filter(New StringFilterItem("PedidoCliente", pedido))
        For Each dr As DataRow In cab.Rows
            Dim lin As New EDIPedidoVentaLinea
            lin.Delete(lin.Filter(New NumberFilterItem("IDPedidoEDI", dr("IDPedidoEDI"))))
        Next
        bo.Delete(cab)
    End Sub

    ''' <summary>A DELFOR 97 segment: its tag, then its fields at their widths, then the two-character separator.</summary>
    Private Shared Function Segmento(ByVal tag As String, ByVal ParamArray campos() As Object) As String
        Dim sb As New System.Text.StringBuilder(tag)
        For i As Integer = 0 To campos.Length - 1 Step 2
            sb.Append(CStr(campos(i + 1)).PadRight(CInt(campos(i))))
        Next
        Return sb.Append(vbCrLf).ToString()
    End Function

    ' A DELFOR 97 delivery schedule of the EDI customer read to its end: its order and schedule line
    ' are stored as an EDI order.
    <Test()> Public Sub UnProgramaDelfor97LeidoQuedaComoPedidoEDI()
        Dim fichero As String = Path.Combine(carpeta, "delfor.txt")
        File.WriteAllText(fichero, Segmento("UNB01", 70, "BUZON01", 328, "") & _
            Segmento("NAD02", 6, "ST", 34, "8400000000017", 894, "") & _
            Segmento("RFF02", 6, "ON", 70, "PC-DELFOR-1", 12, "") & _
            Segmento("LIN01", 12, "1", 6, "", 70, "REF-100", 34, "") & _
            Segmento("QTY01", 6, "113", 30, "40", 6, "") & _
            Segmento("DTM08", 6, "17", 70, "20260404", 6, ""))
        Try
            Assert.IsTrue(New GestionDelfor97("0", "1", fichero, carpeta).Leer())
            Dim cab As DataTable = New EDIPedidoVentaCabecera().Filter(New StringFilterItem("PedidoCliente", "PC-DELFOR-1"))
            Assert.AreEqual("EDICLI", cab.Rows(0)("IDCliente"))
            Dim lin As DataTable = New EDIPedidoVentaLinea().Filter(New NumberFilterItem("IDPedidoEDI", cab.Rows(0)("IDPedidoEDI")))
            Assert.AreEqual(40, lin.Rows(0)("QProgramada"))
        Finally
            BorrarPedidoEDI("PC-DELFOR-1")
        End Try
    End Sub

    ' A header file that ends in a blank line: the headers before it are stored.
    <Test()> Public Sub UnaLineaEnBlancoEnLasCabecerasNoDetieneLaLectura()
        Dim datos As New dataFicheros
        datos.formato = enumFormatosEDI.Expertis
        datos.CabecerasEDI = New String() {Cabecera("E0000005", "8400000000017", "8400000000024", "PC-EDI-5"), ""}
        datos.LineasEDI = New String() {}
        Try
            ExpertisApp.ExecuteTask(Of dataFicheros, Boolean)(AddressOf LecturaFicherosEDI.LeerFicherosEDI, datos)
            Dim cab As DataTable = New EDIPedidoVentaCabecera().Filter(New StringFilterItem("PedidoCliente", "PC-EDI-5"))
            Assert.AreEqual("EDICLI", cab.Rows(0)("IDCliente"))
        Finally
            BorrarPedidoEDI("PC-EDI-5")
        End Try
    End Sub

    ' A line with an EAN only, that no article of the customer has: the article whose barcode it
    ' is.
    <Test()> Public Sub UnaLineaSinDUN14TomaElArticuloDeSuCodigoDeBarras()
        Dim articulos As New Articulo
        Dim art As DataTable = articulos.SelOnPrimaryKey("EDI-ART")
        art.Rows(0)("CodigoBarras") = "8412345678912"
        articulos.Update(art)
        Dim l As Char() = Linea("E0000006", "", 5, 2).ToCharArray()
        Poner(l, 76, 17, "8412345678912")
        Dim datos As New dataFicheros
        datos.formato = enumFormatosEDI.Expertis
        datos.CabecerasEDI = New String() {Cabecera("E0000006", "8400000000017", "8400000000024", "PC-EDI-6")}
        datos.LineasEDI = New String() {New String(l)}
        Try
            ExpertisApp.ExecuteTask(Of dataFicheros, Boolean)(AddressOf LecturaFicherosEDI.LeerFicherosEDI, datos)
            Dim cab As DataTable = New EDIPedidoVentaCabecera().Filter(New StringFilterItem("PedidoCliente", "PC-EDI-6"))
            Dim lin As DataTable = New EDIPedidoVentaLinea().Filter(New NumberFilterItem("IDPedidoEDI", cab.Rows(0)("IDPedidoEDI")))
            Assert.AreEqual("EDI-ART", lin.Rows(0)("IDArticulo"))
            Assert.AreEqual(0, Len(cab.Rows(0)("Errores") & String.Empty), CStr(cab.Rows(0)("Errores") & String.Empty))
        Finally
            BorrarPedidoEDI("PC-EDI-6")
            art = articulos.SelOnPrimaryKey("EDI-ART")
            art.Rows(0)("CodigoBarras") = DBNull.Value
            articulos.Update(art)
        End Try
    End Sub

    ' A header whose receiver is unknown, with a line found by the customer's reference: the
    ' header's error is on it once.
    <Test()> Public Sub ElErrorDeLaCabeceraNoSeRepitePorSusLineas()
        Dim datos As New dataFicheros
        datos.formato = enumFormatosEDI.Expertis
        datos.CabecerasEDI = New String() {Cabecera("E0000007", "8400000000017", "9999999999999", "PC-EDI-7")}
        datos.LineasEDI = New String() {Linea("E0000007", "REF-100", 1, 1)}
        Try
            ExpertisApp.ExecuteTask(Of dataFicheros, Boolean)(AddressOf LecturaFicherosEDI.LeerFicherosEDI, datos)
            Dim errores As String = CStr(New EDIPedidoVentaCabecera().Filter(New StringFilterItem("PedidoCliente", "PC-EDI-7")).Rows(0)("Errores"))
            Assert.AreEqual(1, errores.Split(New String() {"El Receptor '9999999999999'"}, StringSplitOptions.None).Length - 1, errores)
        Finally
            BorrarPedidoEDI("PC-EDI-7")
        End Try
    End Sub

    ' A customer that checks the last delivery note: the detail of its EDI order whose last note is
    ' not the last one Expertis served of the article shows the check as failed.
    <Test()> Public Sub ElDetalleMarcaMalElUltimoAlbaranQueNoCoincide()
        Dim cli As New Cliente
        Dim dtCli As DataTable = cli.SelOnPrimaryKey("V002CLI")
        Dim antes As Object = dtCli.Rows(0)("VerificarEDI")
        dtCli.Rows(0)("VerificarEDI") = CInt(enumVerificarEDI.Ultimo_Albaran)
        cli.Update(dtCli)
        Dim cab As New EDIPedidoVentaCabecera
        Dim dt As DataTable = cab.AddNewForm()
        dt.Rows(0)("IDPedidoEDI") = 208003
        dt.Rows(0)("PedidoCliente") = "PC-EDI-8"
        dt.Rows(0)("IDCliente") = "V002CLI"
        dt.Rows(0)("IDArticulo") = "V002-ART"
        dt.Rows(0)("IDUltimoAlbaran") = 999
        cab.Update(dt)
        Try
            Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("CIDETRPEDI"), SimpleMnto)
            form.NavigateToPrimaryKey(New Object() {208003})
            Assert.IsFalse(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "fwiUltAlbaranOK").Checked)
        Finally
            cab.Delete(cab.SelOnPrimaryKey(208003))
            dtCli = cli.SelOnPrimaryKey("V002CLI")
            dtCli.Rows(0)("VerificarEDI") = antes
            cli.Update(dtCli)
        End Try
    End Sub

    ' A customer that checks the last delivery note of its EDI orders: an order whose last note
    ' is not the one Expertis served is left out of the integration, logged as an error.
    <Test()> Public Sub UnPedidoCuyoUltimoAlbaranNoCoincideNoSeIntegra()
        Dim cli As New Cliente
        Dim dtCli As DataTable = cli.SelOnPrimaryKey("EDICLI")
        dtCli.Rows(0)("VerificarEDI") = CInt(enumVerificarEDI.VerificarAlbaran)
        cli.Update(dtCli)
        Dim bo As New EDIPedidoVentaCabecera
        Dim dt As DataTable = bo.SelOnPrimaryKey(208001)
        dt.Rows(0)("IDUltimoAlbaran") = 999
        bo.Update(dt)
        Try
            Dim log As LogProcessEDI = New DataEngine().RunProcess(GetType(prcIntegrarEDI), New List(Of Integer) From {208001})
            Assert.AreEqual(1, log.LogProcessItems.Count)
            Assert.IsTrue(log.LogProcessItems(0).EsError)
            StringAssert.Contains("PC-208-1", log.LogProcessItems(0).Texto)
            Assert.AreEqual(1, bo.SelOnPrimaryKey(208001).Rows.Count)
        Finally
            dtCli = cli.SelOnPrimaryKey("EDICLI")
            dtCli.Rows(0)("VerificarEDI") = CInt(enumVerificarEDI.NoVerificar)
            cli.Update(dtCli)
            dt = bo.SelOnPrimaryKey(208001)
            dt.Rows(0)("IDUltimoAlbaran") = 0
            bo.Update(dt)
        End Try
    End Sub

End Class
