' 029 FactElecCorreo: the electronic invoices' query (CIFACTELEC) and the mail accounts
' (MNTCORREOS) opened from their menu items; a PDF invoice signed with the test certificate
' (made at run time) through the PDF signing stand-in and mailed from the query to the local SMTP
' server the seeded account names (port 2525); the electronic file deleted from an invoice. The
' fixture points the PDF and XML folders at a temporary folder and puts them back at the end.
<TestFixture()> Public Class FactElecTests

    Private Const IDFactura As Integer = 320001
    Private Const NFactura As String = "FV032-0001"
    Private Shared Carpeta As String
    Private Shared DirPdf As String
    Private Shared Smtp As ServidorSmtp

    Private Shared Sub Sql(ByVal texto As String)
        Using TestSession.EnterCall()
            AdminData.Execute(texto, ExecuteCommand.ExecuteNonQuery, False)
        End Using
    End Sub

    Private Shared Function Fixture(ByVal nombre As String) As Byte()
        Using s As Stream = GetType(FactElecTests).Assembly.GetManifestResourceStream(nombre)
            Dim buffer(CInt(s.Length) - 1) As Byte
            s.Read(buffer, 0, buffer.Length)
            Return buffer
        End Using
    End Function

    Private Shared Function Certificado() As X509Certificate2
        ' Made at run time: no key is kept in the repository.
        Return CertificadoPrueba.Crear("B03200000", "Facturas electrónicas")
    End Function

    ''' <summary>The signed PDF of the seeded invoice, pending to be sent to this address, as FacturacionElectronica leaves it.</summary>
    Private Shared Function PdfPendiente(ByVal email As String) As String
        Dim dir As String = Path.Combine(DirPdf, "Pendientes", "2026")
        Directory.CreateDirectory(dir)
        Dim sinFirmar As String = Path.Combine(dir, "04052026_" & NFactura & ".pdf")
        File.WriteAllBytes(sinFirmar, Fixture("factura.pdf"))
        Dim firma As New SignatureInfo With {.FicheroFirmarOrigen = sinFirmar, .FicheroFirmarDestino = Path.Combine(dir, "04052026_" & NFactura & "_S.pdf")}
        Assert.AreEqual(String.Empty, FacturacionElectronicaPdf.FirmarPDFs(firma, Certificado(), String.Empty))
        File.Delete(sinFirmar)
        File.WriteAllText(Path.Combine(dir, "04052026_" & NFactura & "_" & email & ".direc"), String.Empty)
        Return firma.FicheroFirmarDestino
    End Function

    ''' <summary>Answers as the user does: Yes to the questions, OK (accept) to the dialogs.</summary>
    Private Shared Function Responder(ByVal f As Form, ByVal texto As String) As DialogResult
        Return If(texto IsNot Nothing AndAlso texto.Contains("¿"), DialogResult.Yes, DialogResult.OK)
    End Function

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Carpeta = Path.Combine(Path.GetTempPath(), "factelec_" & Guid.NewGuid().ToString("N"))
        DirPdf = Path.Combine(Carpeta, "PDF")
        Directory.CreateDirectory(DirPdf)
        Sql("UPDATE tbParametro SET Valor = '" & DirPdf & "' WHERE IDParametro = 'DIRFACELEC'")
        Sql("UPDATE tbFicherosModeloDetalle SET RutaFichero = '" & Path.Combine(Carpeta, "XML") & "' WHERE IDTipoFichero = 'FACTURAE'")
        Smtp = New ServidorSmtp(2525)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Try
            Smtp.Dispose()
            Sql("UPDATE tbParametro SET Valor = '/tmp/FacturaElectronica/PDF' WHERE IDParametro = 'DIRFACELEC'")
            Sql("UPDATE tbFicherosModeloDetalle SET RutaFichero = '/tmp/FacturaElectronica/XML' WHERE IDTipoFichero = 'FACTURAE'")
            Sql("UPDATE tbFacturaVentaCabecera SET DirecFacturaPDF = NULL, DirecCorreoPDF = NULL WHERE IDFactura = " & IDFactura)
            Sql("DELETE FROM tbMaestroCorreos WHERE IDCorreo <> 29001 AND Entidad = 'Cliente'")
            If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
        Finally
            ShellSession.Close()
        End Try
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
        Smtp.Recibidos.Clear()
    End Sub

    ''' <summary>
    ''' The query lists the signed PDF pending to be sent; sending it mails it, with the PDF
    ''' attached, to the address of its marker, and the invoice keeps where its file went and the
    ''' address (FacturaVentaCabecera).
    ''' </summary>
    <Test()> Public Sub FacturasElectronicas_EnviaElPdfFirmadoPendiente()
        PdfPendiente("cliente@alameda.local")
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("CIFACTELEC"), CIMntoBase)
        Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "GrdPendientesPDF")
        Dim fila As Integer = Pantallas.Fila(grid, "Factura", NFactura)
        Assert.AreEqual("cliente@alameda.local", CStr(grid.GetRow(fila).Cells("DirecElec").Value))

        grid.CheckRecord(fila)
        Dim textos As List(Of String) = Pantallas.Accion(form, "Enviar Facturas Electrónicas PDF", AddressOf Responder)

        Assert.AreEqual(1, Smtp.Recibidos.Count, String.Join(" | ", textos))
        Dim mail As ServidorSmtp.Correo = Smtp.Recibidos(0)
        Assert.AreEqual("cliente@alameda.local", mail.Para(0))
        StringAssert.Contains("04052026_" & NFactura & "_S.pdf", mail.Datos)
        Dim dt As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura)
        StringAssert.Contains("Enviados", CStr(dt.Rows(0)("DirecFacturaPDF")))
        Assert.AreEqual("cliente@alameda.local", dt.Rows(0)("DirecCorreoPDF"))
    End Sub


    ''' <summary>
    ''' The mail accounts list the seeded account; an account added in the grid is saved through
    ''' Correos (its key numbered on saving), and its test mail goes, once the user gives the
    ''' password, to the account's own address.
    ''' </summary>
    <Test()> Public Sub CuentasDeCorreo_GuardaUnaCuentaYEnviaSuCorreoDePrueba()
        Dim form As GridMnto = DirectCast(Pantallas.Abrir("MNTCORREOS"), GridMnto)
        CollectionAssert.Contains(Pantallas.Columna(form.Grid, "Correo"), "facturacion@empresa.local")

        Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
        Dim nueva As DataRow = data.NewRow()
        nueva("Entidad") = "Cliente"
        nueva("SmtpServer") = "localhost"
        nueva("PortServer") = 2525
        nueva("Correo") = "clientes@empresa.local"
        nueva("UserName") = "clientes"
        data.Rows.Add(nueva)
        Pantallas.SinMensajes(Sub() form.UpdateData())
        Dim guardada As DataTable = New Cyrinex.Expertis.Business.General.Correos().Filter(New StringFilterItem("Correo", "clientes@empresa.local"))
        Assert.AreEqual(1, guardada.Rows.Count)
        Assert.AreEqual("Cliente", guardada.Rows(0)("Entidad"))
        Assert.IsFalse(guardada.Rows(0).IsNull("IDCorreo"))

        form.Grid.Row = Pantallas.Fila(form.Grid, "Correo", "clientes@empresa.local")
        Dim prueba As Reflection.MethodInfo = form.GetType().GetMethod("EnviarMailPrueba", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim textos As List(Of String) = Pantallas.Responder(Sub()
                                                                         Try
                                                                             prueba.Invoke(form, Nothing)
                                                                         Catch ex As Reflection.TargetInvocationException
                                                                             Throw ex.InnerException
                                                                         End Try
                                                                     End Sub, AddressOf Responder)
        Assert.AreEqual(1, Smtp.Recibidos.Count, String.Join(" | ", textos))
        Assert.AreEqual("clientes@empresa.local", Smtp.Recibidos(0).Para(0))
    End Sub

    ''' <summary>
    ''' The settings dialog (the query's configuration action) keeps the timestamp server and the
    ''' XAdES-XL format as the electronic invoices' parameters.
    ''' </summary>
    <Test()> Public Sub Configuracion_GuardaElServidorDeSelladoYElFormato()
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("CIFACTELEC"), CIMntoBase)
        Try
            Dim accion As ActionInfo = form.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".AccionFacturaElectronicaConfiguracion"))
            Pantallas.Responder(Sub() accion.Execute(form.EntityName, New Guid(form.Name), Nothing),
                             Function(f As Form, t As String)
                                 If TypeOf f Is FrmParamFactElec Then
                                     Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "TxtURLTS").Text = "http://localhost/tsa"
                                     Pantallas.Campo(Of System.Windows.Forms.RadioButton)(f, "RdFormatoFactXL").Checked = True
                                     Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(f, "BtnAceptar").PerformClick()
                                 End If
                                 Return DialogResult.OK
                             End Function)
            Dim info As FacturaElecInfo = ExpertisApp.ExecuteTask(Of Object, FacturaElecInfo)(AddressOf FacturaElec.LoadFacturaElecInfo, Nothing)
            Assert.AreEqual("http://localhost/tsa", info.URLServidorTS)
            Assert.IsTrue(info.FormatXADESXL)
            Assert.AreEqual(DirPdf, info.DirectorioFacturasPDF)
        Finally
            Sql("UPDATE tbParametro SET Valor = '' WHERE IDParametro = 'URLTSA'")
            Sql("UPDATE tbParametro SET Valor = '0' WHERE IDParametro = 'FEXADESXL'")
        End Try
    End Sub

    ''' <summary>
    ''' Deleting the electronic invoice from the sales invoice screen removes its sent file and
    ''' clears where it went and the address (FacturaVentaCabecera).
    ''' </summary>
    <Test()> Public Sub EliminarFacturaElectronica_BorraElFicheroYLaRutaDeLaFactura()
        Dim dir As String = Path.Combine(DirPdf, "Enviados", "2026")
        Directory.CreateDirectory(dir)
        Dim fichero As String = Path.Combine(dir, "04052026_" & NFactura & "_S.pdf")
        File.WriteAllBytes(fichero, Fixture("factura.pdf"))
        Sql("UPDATE tbFacturaVentaCabecera SET DirecFacturaPDF = '" & fichero & "', DirecCorreoPDF = 'cliente@alameda.local' WHERE IDFactura = " & IDFactura)

        Dim facturas As FormBase = DirectCast(Pantallas.Abrir("MFACTV"), FormBase)
        Dim accion As ActionInfo = facturas.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".AccionFacturaElectronicaEliminar"))
        Dim registro As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura)
        Dim textos As List(Of String) = Pantallas.Responder(Sub() accion.Execute(facturas.EntityName, New Guid(facturas.Name), registro), AddressOf Responder)

        Assert.IsFalse(File.Exists(fichero), String.Join(" | ", textos))
        Dim dt As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura)
        Assert.IsTrue(dt.Rows(0).IsNull("DirecFacturaPDF"))
        Assert.IsTrue(dt.Rows(0).IsNull("DirecCorreoPDF"))
    End Sub

    ''' <summary>The check of a certificate passes a valid one and names the fault of one without its private key.</summary>
    <Test()> Public Sub VerificarCertificado_SoloPasaElValido()
        Assert.AreEqual(String.Empty, FacturacionElectronicaGeneral.VerificarCertificado(Certificado(), False))
        StringAssert.Contains("NoPrivateKey", FacturacionElectronicaGeneral.VerificarCertificado(New X509Certificate2(Certificado().Export(X509ContentType.Cert)), False))
    End Sub

    ''' <summary>A certificate without its private key can't sign: the PDF is left unsigned and the reason comes back.</summary>
    <Test()> Public Sub FirmarPdf_SinClavePrivadaNoFirma()
        Dim dir As String = Path.Combine(Carpeta, "SinClave")
        Directory.CreateDirectory(dir)
        Dim firma As New SignatureInfo With {.FicheroFirmarOrigen = Path.Combine(dir, "f.pdf"), .FicheroFirmarDestino = Path.Combine(dir, "f_S.pdf")}
        File.WriteAllBytes(firma.FicheroFirmarOrigen, Fixture("factura.pdf"))
        Dim errorFirma As String = FacturacionElectronicaPdf.FirmarPDFs(firma, New X509Certificate2(Certificado().Export(X509ContentType.Cert)), String.Empty)
        StringAssert.Contains("NoPrivateKey", errorFirma)
        Assert.IsFalse(File.Exists(firma.FicheroFirmarDestino))
    End Sub

End Class
