' 036 ImpresionFacturasVenta: the sales invoices' printing and electronic issue (MNTPRINTFV) opened
' from its menu item: it lists the seeded invoices with their customer's electronic invoice
' permission and which files they have, and its action removes an invoice's electronic PDF.
<TestFixture()> Public Class ImpresionFacturasTests

    Private Const IDFactura As Integer = 320002
    Private Shared Carpeta As String

    Private Shared Sub Sql(ByVal texto As String)
        Using TestSession.EnterCall()
            AdminData.Execute(texto, ExecuteCommand.ExecuteNonQuery, False)
        End Using
    End Sub

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        ' No "_" in the folder: the program reads an invoice's number from its file's path up to the
        ' first "_", as its own folders have none.
        Carpeta = Path.Combine(Path.GetTempPath(), "printfv" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Try
            Sql("UPDATE tbFacturaVentaCabecera SET DirecFacturaPDF = NULL, DirecCorreoPDF = NULL, DirecFacturaXML = NULL WHERE IDFactura = " & IDFactura)
            Sql("UPDATE tbMaestroCliente SET FacturaElectronica = 0, Email = NULL WHERE IDCliente = 'V032CLI'")
            If Directory.Exists(Carpeta) Then Directory.Delete(Carpeta, True)
        Finally
            ShellSession.Close()
        End Try
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>
    ''' The invoice with a PDF shows its customer's permission and that it has the PDF; removing its
    ''' electronic invoice deletes the file and clears its path and address (FacturaVentaCabecera).
    ''' </summary>
    <Test()> Public Sub ImpresionFacturas_QuitaLaFacturaElectronica()
        Dim fichero As String = Path.Combine(Carpeta, "10042026_FV032-0002_S.pdf")
        File.WriteAllText(fichero, "%PDF-1.4")
        Sql("UPDATE tbMaestroCliente SET FacturaElectronica = 3 WHERE IDCliente = 'V032CLI'")
        Sql("UPDATE tbFacturaVentaCabecera SET DirecFacturaPDF = '" & fichero & "', DirecCorreoPDF = 'cliente@alameda.local' WHERE IDFactura = " & IDFactura)

        Dim form As CIMnto = DirectCast(Pantallas.Abrir("MNTPRINTFV"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim fila As Integer = Pantallas.Fila(form.Grid, "NFactura", "FV032-0002")
        Assert.AreEqual(3, CInt(form.Grid.GetRow(fila).Cells("FacturaElectronica").Value))
        Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumFacturaElectronica.PDFFacturae), CInt(form.Grid.GetRow(fila).Cells("Fichero").Value))

        form.Grid.CheckRecord(fila)
        Dim textos As List(Of String) = Pantallas.Accion(form, "Quitar Factura Electrónica",
                                                         Function(f As Form, t As String) If(t.StartsWith("¿"), DialogResult.Yes, DialogResult.OK))
        StringAssert.Contains("Proceso Completado", String.Join(" | ", textos))
        Assert.IsFalse(File.Exists(fichero))
        Dim dt As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura)
        Assert.IsTrue(dt.Rows(0).IsNull("DirecFacturaPDF"))
        Assert.IsTrue(dt.Rows(0).IsNull("DirecCorreoPDF"))
    End Sub

    ''' <summary>
    ''' An invoice with only its Facturae XML: removing its electronic invoice deletes the XML file and
    ''' clears its path.
    ''' </summary>
    <Test()> Public Sub ImpresionFacturas_QuitaLaFacturaElectronicaXML()
        Dim fichero As String = Path.Combine(Carpeta, "10042026_FV032-0002.xml")
        File.WriteAllText(fichero, "<Facturae/>")
        Dim cabecera As New FacturaVentaCabecera
        Dim dt As DataTable = cabecera.SelOnPrimaryKey(IDFactura)
        dt.Rows(0)("DirecFacturaXML") = fichero
        cabecera.Update(dt)

        Dim form As CIMnto = DirectCast(Pantallas.Abrir("MNTPRINTFV"), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        form.Grid.CheckRecord(Pantallas.Fila(form.Grid, "NFactura", "FV032-0002"))
        Dim textos As List(Of String) = Pantallas.Accion(form, "Quitar Factura Electrónica",
                                                         Function(f As Form, t As String) If(t.StartsWith("¿"), DialogResult.Yes, DialogResult.OK))
        StringAssert.Contains("Proceso Completado", String.Join(" | ", textos))
        Assert.IsFalse(File.Exists(fichero))
        Assert.IsTrue(New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura).Rows(0).IsNull("DirecFacturaXML"))
    End Sub

    ''' <summary>
    ''' An invoice whose customer allows the PDF is generated (its report IFVELEC exported), signed
    ''' with the certificate chosen last time (the test certificate, in the user's store) and mailed
    ''' from the printing screen: the customer gets it attached, and the invoice keeps where its
    ''' signed file went and the address.
    ''' </summary>
    <Test()> Public Sub ImpresionFacturas_GeneraFirmaYEnviaElPdf()
        Dim dirPdf As String = Path.Combine(Carpeta, "PDF")
        ' The certificate goes into the user's personal store ("My"), and its private key as Mono's
        ' certmgr puts it there (Mono keeps the keys apart, and X509Store.Add stores no key).
        Dim cert As X509Certificate2 = CertificadoPrueba.Crear("B03600000", "Facturas electrónicas")
        Dim pfx As String = Path.Combine(Carpeta, "firma.pfx")
        File.WriteAllBytes(pfx, cert.Export(X509ContentType.Pfx, "factelec"))
        Certmgr("-importKey -c -p factelec My """ & pfx & """")
        Dim almacen As New X509Store("My", StoreLocation.CurrentUser)
        almacen.Open(OpenFlags.ReadWrite)
        almacen.Add(New X509Certificate2(cert.Export(X509ContentType.Cert)))
        Sql("UPDATE tbParametro SET Valor = '" & dirPdf & "' WHERE IDParametro = 'DIRFACELEC'")
        Sql("UPDATE tbParametro SET Valor = '1' WHERE IDParametro = 'FEULTCERT'")
        Sql("UPDATE tbParametro SET Valor = '" & cert.SerialNumber & "' WHERE IDParametro = 'FEIDCERT'")
        Sql("UPDATE tbMaestroCliente SET FacturaElectronica = 1, Email = 'cliente@alameda.local' WHERE IDCliente = 'V032CLI'")
        Try
            Using smtp As New ServidorSmtp(2525)
                Dim form As CIMnto = DirectCast(Pantallas.Abrir("MNTPRINTFV"), CIMnto)
                Pantallas.SinMensajes(Sub() form.Execute())
                form.Grid.CheckRecord(Pantallas.Fila(form.Grid, "NFactura", "FV032-0001"))
                Dim textos As List(Of String) = Pantallas.Accion(form, "Generación / Envío Facturas Electrónicas",
                    Function(f As Form, t As String)
                        If TypeOf f Is FrmSelFactElec Then
                            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.RadioButton)(f, "RdFichPDF").Checked = True
                            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "ChkFirmar").Checked = True
                            Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "ChkEnvioMail").Checked = True
                            ' Accept asks its own question, answered by a responder of its own.
                            Pantallas.Responder(Sub() Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(f, "BtnAceptar").PerformClick(), AddressOf Responder)
                        End If
                        Return Responder(f, t)
                    End Function)

                Assert.AreEqual(1, smtp.Recibidos.Count, String.Join(" | ", textos))
                Assert.AreEqual("cliente@alameda.local", smtp.Recibidos(0).Para(0))
                StringAssert.Contains("04052026_FV032-0001_S.pdf", smtp.Recibidos(0).Datos)
                Dim dt As DataTable = New FacturaVentaCabecera().SelOnPrimaryKey(320001)
                StringAssert.Contains("_S.pdf", CStr(dt.Rows(0)("DirecFacturaPDF")))
                Dim firmado As Byte() = File.ReadAllBytes(CStr(dt.Rows(0)("DirecFacturaPDF")).Replace("\", "/"))
                StringAssert.Contains(PDFSignDll.PDFFunctions.SignatureStart, Text.Encoding.UTF8.GetString(firmado))
            End Using
        Finally
            almacen.Remove(cert)
            almacen.Close()
            Sql("UPDATE tbParametro SET Valor = '/tmp/FacturaElectronica/PDF' WHERE IDParametro = 'DIRFACELEC'")
            Sql("UPDATE tbParametro SET Valor = '0' WHERE IDParametro = 'FEULTCERT'")
            Sql("UPDATE tbParametro SET Valor = '' WHERE IDParametro = 'FEIDCERT'")
            Sql("UPDATE tbFacturaVentaCabecera SET DirecFacturaPDF = NULL, DirecCorreoPDF = NULL WHERE IDFactura = 320001")
        End Try
    End Sub

    Private Shared Sub Certmgr(ByVal argumentos As String)
        Using p As Process = Process.Start(New ProcessStartInfo("certmgr", argumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            p.StandardOutput.ReadToEnd()
            p.WaitForExit()
        End Using
    End Sub

    Private Shared Function Responder(ByVal f As Form, ByVal texto As String) As DialogResult
        Return If(texto IsNot Nothing AndAlso texto.Contains("¿"), DialogResult.Yes, DialogResult.OK)
    End Function

    Private Shared Function Fixture(ByVal nombre As String) As Byte()
        Using s As Stream = GetType(ImpresionFacturasTests).Assembly.GetManifestResourceStream(nombre)
            Dim buffer(CInt(s.Length) - 1) As Byte
            s.Read(buffer, 0, buffer.Length)
            Return buffer
        End Using
    End Function

End Class
