' 072 Ficheros: the processes that official and bank files rest on, on the seeded models TXT01 (a
' fixed-width line: NIF, name, amount) and RM (the Mercantile Registry's accounts) and the seeded
' file parameters.
<TestFixture()> Public Class FicherosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Detalle(ByVal idModelo As String) As DataTable
        Return New FicherosModeloDetalle().Filter(New StringFilterItem("IDTipoFichero", idModelo), "Pagina, Numero, Posicion")
    End Function

    ' The model's layout with the values of a declaration (what the template evaluation leaves in
    ' Dato and Importe) becomes one fixed-width line; written to a file and read back, each field
    ' stands at its position: the NIF, the name in capitals without accents filled with blanks,
    ' the amount zero-filled.
    <Test()> Public Sub ElFicheroPlanoSeGeneraYSeLeeConSusPosiciones()
        Dim dt As DataTable = Detalle("TXT01")
        Assert.AreEqual(3, dt.Rows.Count)
        Dim parametros As DataTable = New FicheroParametros().Filter()
        dt.Rows(0)("Dato") = parametros.Rows(0)("NIFDeclarante")
        dt.Rows(1)("Dato") = parametros.Rows(0)("RazonSocialDeclarante")
        dt.Rows(2)("Importe") = 12345

        Dim rq As New PlantillaPersonalizadaInfoRequest
        rq.IDTipoFichero = "TXT01"
        rq.PlantillaFichero = dt
        rq.TipoSalidaFichero = enumTipoSalidaFicheroDeclaracion.Ficherotexto
        Dim res As FicherosModeloDetalle.DataResultPrepararModelo = ExpertisApp.ExecuteTask(Of FicherosModeloDetalle.DataPrepararModelo, FicherosModeloDetalle.DataResultPrepararModelo)(AddressOf FicherosModeloDetalle.PrepararModelo, New FicherosModeloDetalle.DataPrepararModelo(dt, rq))

        Dim fichero As String = Path.Combine(Path.GetTempPath(), "TXT01_" & Guid.NewGuid().ToString("N") & ".txt")
        Try
            Using w As New StreamWriter(fichero)
                For Each dr As DataRow In res.dt.Rows
                    w.WriteLine(dr("Linea"))
                Next
            End Using
            Dim lineas() As String = File.ReadAllLines(fichero)
            Assert.AreEqual(1, lineas.Length)
            Assert.AreEqual(39, lineas(0).Length)
            Assert.AreEqual("B12345678", lineas(0).Substring(0, 9))
            Assert.AreEqual("EMPRESA DEMOSTRACION", lineas(0).Substring(9, 20))
            Assert.AreEqual("0000012345", lineas(0).Substring(29, 10))
        Finally
            File.Delete(fichero)
        End Try
    End Sub

    ' A text field longer than its length is cut; EDI text keeps its case and symbols.
    <Test()> Public Sub UnTextoSeCortaASuLongitudYElEDIConservaSuTexto()
        Dim services As New ServiceProvider
        Assert.AreEqual("CAFE Y", ProcessServer.ExecuteTask(Of FicherosModeloDetalle.DataFormatearCadenas, String)(AddressOf FicherosModeloDetalle.FormatearCadenas, New FicherosModeloDetalle.DataFormatearCadenas("Café y té", 6, True), services))
        Assert.AreEqual("a.b   ", ProcessServer.ExecuteTask(Of FicherosModeloDetalle.DataFormatearCadenas, String)(AddressOf FicherosModeloDetalle.FormatearCadenas, New FicherosModeloDetalle.DataFormatearCadenas("a.b", 6, False), services))
    End Sub

    ' A name in a declaration loses its accents and its ñ letter by letter, each letter keeping its case.
    <Test()> Public Sub LosAcentosYLaEnheSeQuitanConservandoSuCaso()
        Dim services As New ServiceProvider
        Assert.AreEqual("Nono Gomez", ProcessServer.ExecuteTask(Of FicherosModeloDetalle.DataTratarSimEsp, String)(AddressOf FicherosModeloDetalle.TratarSimbolosEspeciales, New FicherosModeloDetalle.DataTratarSimEsp("Ñoño Gómez", True), services))
    End Sub

    ' A decimal declared without sign is divided whole: 12345 by 100 is 123,45.
    <Test()> Public Sub UnDecimalSinSignoSeDivideEntero()
        Dim log As New DataFicheroTextoInfo(1, 1, 1, "Importe")
        log.Valor = "12345"
        log.TipoDato = EnumTipoCampoDeclaracion.TipoDecimal
        log.DividirPor = "100"
        Assert.AreEqual(Format(123.45, "N2"), ExpertisApp.ExecuteTask(Of DataFicheroTextoInfo, String)(AddressOf FicherosModeloDeclaracion.AplicarFormatoCampo, log))
    End Sub

    ' The period written for the declaration: the month, else the quarter, else the year.
    <Test()> Public Sub ElPeriodoEsElMesOElTrimestreOElAnio()
        Dim d As New FicherosModeloDetalle.EstFinalDataFile
        Assert.AreEqual("0A", PeriodoFichero.EstablecerPeriodoFichero(d))
        d.Trimestre = EnumTrimestreDeclaracion.Segundo
        Assert.AreEqual("2T", PeriodoFichero.EstablecerPeriodoFichero(d))
        d.Mes = 3
        Assert.AreEqual("03", PeriodoFichero.EstablecerPeriodoFichero(d))
    End Sub

    ' A model's XML layout is taken from its schema (XSD): one row per node, the root as the
    ' page, the nodes with text as contents, an element with children as a table, attributes
    ' kept; read back from the model's detail.
    <Test()> Public Sub LaPlantillaXMLSeTomaDelEsquema()
        Const Modelo As String = "XSDPRUEBA"
        Dim carpeta As String = Path.Combine(Path.GetTempPath(), "fic_" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(carpeta)
        Dim xsd As String = Path.Combine(carpeta, "modelo.xsd")
        File.WriteAllText(xsd, _
            "<?xml version=""1.0""?>" & _
            "<xs:schema xmlns:xs=""http://www.w3.org/2001/XMLSchema"" targetNamespace=""http://tempuri.org"" xmlns=""http://tempuri.org"" elementFormDefault=""qualified"">" & _
            "<xs:element name=""" & Modelo & """><xs:complexType><xs:sequence>" & _
            "<xs:element name=""Cabecera""><xs:complexType><xs:sequence><xs:element name=""NIF"" type=""xs:string""/><xs:element name=""Ejercicio"" type=""xs:int""/></xs:sequence></xs:complexType></xs:element>" & _
            "<xs:element name=""Linea"" maxOccurs=""unbounded""><xs:complexType><xs:simpleContent><xs:extension base=""xs:decimal""><xs:attribute name=""Clave"" type=""xs:string""/></xs:extension></xs:simpleContent></xs:complexType></xs:element>" & _
            "</xs:sequence></xs:complexType></xs:element></xs:schema>")
        Try
            Dim ok As Boolean = ExpertisApp.ExecuteTask(Of XSDToXML.DataGenPlanXML, Boolean)(AddressOf XSDToXML.GenerarPlantillaXML, New XSDToXML.DataGenPlanXML(carpeta, xsd, Modelo))
            Assert.IsTrue(ok)
            Dim dt As DataTable = New FicherosModeloDetalle().Filter(New StringFilterItem("IDTipoFichero", Modelo), "Numero")
            Assert.AreEqual(New String() {Modelo, "Cabecera", "NIF", "Ejercicio", "Linea"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NombreCampo"))).ToArray())
            Assert.AreEqual(New String() {"1", "1.1", "1.1.1", "1.1.2", "1.2"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Pagina"))).ToArray())
            Assert.AreEqual(17, CInt(dt.Rows(0)("Tipo")))
            Assert.AreEqual(CInt(enumtbTipoDeclaracion.Tabla), CInt(dt.Rows(1)("Tipo")))
            Assert.AreEqual(CInt(enumtbTipoDeclaracion.Contenido), CInt(dt.Rows(2)("Tipo")))
            Assert.AreEqual(CInt(enumtbTipoDeclaracion.ContenidoXMLAtributo), CInt(dt.Rows(4)("Tipo")))
            Assert.AreEqual("Clave", CStr(dt.Rows(4)("CampoAtributoXML")))
        Finally
            ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BorrarDetalle, Modelo)
            Directory.Delete(carpeta, True)
        End Try
    End Sub

    <Task()> Public Shared Function BorrarDetalle(ByVal idModelo As String, ByVal services As ServiceProvider) As Boolean
        Dim bo As New FicherosModeloDetalle
        bo.Delete(bo.Filter(New StringFilterItem("IDTipoFichero", idModelo)))
        Return True
    End Function

    ' The Mercantile Registry's deposit (frmRegistroMercantil's GenerarFicheroXML): the RM model is
    ' evaluated for the exercise (its expressions compiled and run), each "{Column}" row taking the
    ' parameter's value, the declarant's NIF the export names its folder after; the document's root
    ' is the model's root node.
    <Test()> Public Sub ElDepositoDelRegistroMercantilEvaluaSuModeloConLosParametros()
        Dim d As New FicherosModeloDetalle.EstFinalDataFile
        d.IDTipoFichero = "RM"
        d.PeriodoDeclaracion = enumFichPeriodoDeclaracion.Anual
        d.FechaDesde = #1/1/2024#
        d.FechaHasta = #12/31/2024#
        d.TipoSalida = enumTipoSalidaFicheroDeclaracion.XML
        Dim r As FicherosModeloDetalle.EstDatosFichero = ExpertisApp.ExecuteTask(Of FicherosModeloDetalle.EstFinalDataFile, FicherosModeloDetalle.EstDatosFichero)(AddressOf FicherosModeloDetalle.GenerarFicheroModeloRM, d)
        Dim nif() As DataRow = r.DtDatos.Select("Expresion='{NIFDeclarante}'")
        Assert.AreEqual("B12345678", CStr(nif(0)("Dato")))
        Assert.AreEqual("Empresa Demostración SL", CStr(r.DtDatos.Select("Expresion='{RazonSocialDeclarante}'")(0)("Dato")))
        Dim doc As New System.Xml.XmlDocument
        doc.LoadXml(System.Text.Encoding.UTF8.GetString(r.XmlDoc))
        Assert.AreEqual("DEPOSITO", doc.DocumentElement.Name)
    End Sub

    ' A layout saved at once (as 034 MntoFicheros saves its grid) with line 10 of page 1 lengthened,
    ' which renumbers page 1, and the line of page 2 renamed: page 2's change is saved too.
    <Test()> Public Sub LaRenumeracionDeUnaPaginaGuardaLosCambiosDeOtra()
        Const Modelo As String = "RENUMPRUEBA"
        Dim bo As New FicherosModeloDetalle
        Try
            For Each pagina As String In {"1", "2"}
                Dim nuevo As DataTable = bo.AddNewForm()
                nuevo.Rows(0)("IDTipoFichero") = Modelo : nuevo.Rows(0)("Pagina") = pagina : nuevo.Rows(0)("Numero") = 10
                nuevo.Rows(0)("Posicion") = 1 : nuevo.Rows(0)("Longitud") = 5 : nuevo.Rows(0)("NombreCampo") = "Campo"
                bo.Update(nuevo)
            Next
            Dim dt As DataTable = Detalle(Modelo)
            dt.Rows(0)("Longitud") = 8
            dt.Rows(1)("NombreCampo") = "Cambiado"
            bo.Update(dt)
            Assert.AreEqual(New String() {"Campo", "Cambiado"}, Detalle(Modelo).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("NombreCampo"))).ToArray())
        Finally
            ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BorrarDetalle, Modelo)
        End Try
    End Sub

    ' A new building with the code of the seeded one (LOCAL1) is refused as a duplicate.
    <Test()> Public Sub UnInmuebleNuevoConUnCodigoExistenteSeRechaza()
        Dim bo As New InmueblesCabecera
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)("IDInmueble") = "LOCAL1" : dt.Rows(0)("Situacion") = 3
        StringAssert.Contains("ya existe", Assert.Catch(Sub() bo.Validate(dt)).Message)
    End Sub

    ' What the Mercantile Registry's export (023 frmRegistroMercantil) reads before it runs: the
    ' parameters and, of the RM model, the rows that show a parameter ("{Column}").
    <Test()> Public Sub ElRegistroMercantilLeeSusParametrosYSuModelo()
        Dim parametros As DataTable = New FicheroParametros().Filter()
        Assert.AreEqual("UTF-8", CStr(parametros.Rows(0)("EncodingXMLRM")))
        Dim modelo As DataTable = New FicherosModelo().SelOnPrimaryKey("RM")
        Assert.AreEqual(CInt(enumTipoSalidaFicheroDeclaracion.XML), CInt(modelo.Rows(0)("TipoSalida")))
        Dim f As New Filter
        f.Add(New StringFilterItem("IDTipoFichero", "RM"))
        f.Add(New NumberFilterItem("Tipo", FicherosModeloDetalle.enumTipoModeloDetalle.PARAMETROS_ESTRUCTURA))
        Dim dt As DataTable = New FicherosModeloDetalle().Filter(f, "Numero")
        Assert.AreEqual(New String() {"{NIFDeclarante}", "{RazonSocialDeclarante}"}, dt.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Expresion"))).ToArray())
        For Each dr As DataRow In dt.Rows
            Assert.IsTrue(parametros.Columns.Contains(CStr(dr("Expresion")).Trim("{"c, "}"c)))
        Next
    End Sub

End Class
