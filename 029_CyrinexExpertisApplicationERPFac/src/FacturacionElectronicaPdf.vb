' Produces invoice PDFs from a configured report and, depending on the requested option level,
' signs them with an X.509 certificate and e-mails them, recording each outcome in a process log.
' GenerarFirmarEnviarFacturaPDF drives the flow for each invoice row. GenerarFicheroInforme
' exports the unsigned PDF into a per-year pending folder. FirmarFichero then calls FirmarPDFs to
' write the signed "_S.pdf" copy and removes the unsigned one, and any collected e-mails are sent
' once after the loop. FirmarFicherosPDF signs already existing PDFs listed in a table through the
' same FirmarPDFs routine. In the per-invoice flow, files on disk act as shared state: an existing
' unsigned or signed file makes that invoice be skipped.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports System.Security.Cryptography.X509Certificates
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports System.IO

Public Class FacturacionElectronicaPdf

#Region "Métodos"
    ''' <summary>
    ''' The options are compared with &gt;= against FirmaGeneracion values, so each higher level
    ''' also performs the lower levels' steps. The certificate and e-mail configuration are obtained
    ''' once, before any file is written. If the user cancels the e-mail or password dialog, the
    ''' method exits without generating anything.
    ''' </summary>
    Public Shared Sub GenerarFirmarEnviarFacturaPDF(ByVal log As Business.General.LogProcess, ByVal datosFacturas As DataTable, ByVal opcionesGeneracion As Integer, ByVal AliasInforme As String)

        Dim certificado As System.Security.Cryptography.X509Certificates.X509Certificate2 = Nothing
        Dim concatenarSerieDocumentoVenta As Boolean
        Dim dt As DataTable
        ' Starts as an empty array rather than Nothing, so the Length check before sending works
        ' even when no e-mail was queued.
        Dim correos() As Business.General.EmailInfo = New Business.General.EmailInfo() {}
        Dim DirectoroExpertisSAAS, singleFactura As Boolean
        Dim EmailInformation As frmSendMail = Nothing
        Dim dlgPassword As FrmPassword = Nothing

        dt = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.Negocio.DatosEmpresa.FilterSinLogos, Nothing)

        Dim objParam As New Business.General.Parametro()
        DirectoroExpertisSAAS = objParam.ExpertisSAAS()

        Dim strRutaFFE As String = objParam.DirectorioFactElec()
        Dim urlTimeStampServer As String = objParam.ServidorTimeStampCert()
        concatenarSerieDocumentoVenta = FacturacionElectronicaGeneral.ConcatenarSerieFacturaVenta()
        ' singleFactura is passed to both the e-mail configuration and the per-invoice e-mail
        ' preparation.
        singleFactura = (datosFacturas.Rows.Count = 1)

        'OPCION: Solo Firmar
        If opcionesGeneracion >= FirmaGeneracion.Firmar Then
            certificado = FacturacionElectronicaGeneral.GetCertificateX509_2(log, True)

            If (certificado IsNot Nothing) Then
                'OPCION: Solo Enviar
                If opcionesGeneracion >= FirmaGeneracion.Enviar Then
                    'Carga la informacion necesaria de Email
                    Dim infoServidor As Business.General.SmtpServerInfo
                    infoServidor = FacturacionElectronicaGeneral.GetSmtpServerInfo()
                    ' The dialog is pre-filled from the first row only, so this path needs at
                    ' least one invoice row. With the counter "A" and invoice number "123", the
                    ' reference shown is "A123" when series concatenation is on and "123" when it
                    ' is off.
                    EmailInformation = FacturacionElectronicaGeneral.GetEmailConfig(infoServidor, False, IIf(concatenarSerieDocumentoVenta, datosFacturas.Rows(0)("IDContador") & datosFacturas.Rows(0)("NFactura"), datosFacturas.Rows(0)("NFactura")), datosFacturas.Rows(0)("RazonSocial"), datosFacturas.Rows(0)("Email"), dt, singleFactura)
                    If EmailInformation Is Nothing Then Exit Sub
                    dlgPassword = FacturacionElectronicaGeneral.GetEmailPassConfig(infoServidor)
                    If dlgPassword Is Nothing Then Exit Sub
                End If
            End If
        End If

        ' This creates the root folder. The per-year "Pendientes" subfolder is created per row
        ' inside the loop, because invoices in one batch can belong to different years.
        If Not IO.Directory.Exists(strRutaFFE) Then
            IO.Directory.CreateDirectory(strRutaFFE)
        End If

        For Each objRow As DataRow In datosFacturas.Rows
            Dim clave As String = ""
            Dim directorioTrabajo As String
            Dim ClaveFactura As String
            Dim pathSinFirmar As String
            Dim pathFirmado As String
            Dim pathFicheroDirec As String
            Dim pathFicheroSerie As String

            ' The working folder is keyed by the invoice's year, so files land in
            ' strRutaFFE\Pendientes\<year>\.
            directorioTrabajo = strRutaFFE & "\" & "Pendientes\" & FacturacionElectronicaGeneral.GetYearOfDateString(objRow("FechaFactura")) & "\"

            If Not Directory.Exists(directorioTrabajo) Then
                Directory.CreateDirectory(directorioTrabajo)
            End If

            'Calculamos Clave para peque
            Dim fechaFactura As String = FacturacionElectronicaGeneral.GetFormattedDate(objRow("FechaFactura"))

            clave = FacturacionElectronicaGeneral.TratarSimbolosEspeciales(objRow("NFactura"))

            If concatenarSerieDocumentoVenta Then
                ' This extends the key from the previous line, so the key becomes the counter
                ' followed by the treated invoice number.
                clave = (objRow("IDContador")) & clave
            End If

            ' Example: if the treated invoice number is "123" and the counter is "A", the key
            ' becomes "<fecha>_A123". That key gives "<fecha>_A123.pdf", "<fecha>_A123_S.pdf",
            ' "<fecha>_A123_<email>.direc" and "<fecha>_A123_A.serie".
            ClaveFactura = fechaFactura & "_" & clave

            pathSinFirmar = directorioTrabajo & ClaveFactura & ".pdf"
            pathFirmado = directorioTrabajo & ClaveFactura & "_S.pdf"
            pathFicheroDirec = directorioTrabajo & ClaveFactura & "_" & objRow("Email") & ".direc"
            pathFicheroSerie = directorioTrabajo & ClaveFactura & "_" & objRow("IDContador") & ".serie"

            ' An existing unsigned or signed file for this key means the invoice was already
            ' processed or is pending. The row is then only logged as an error, and nothing is
            ' regenerated or overwritten.
            If (Not File.Exists(pathSinFirmar) AndAlso Not File.Exists(pathFirmado)) Then
                'Creamos los ficheros

                Try
                    'Generamos el fichero sin firmar ----------------------------------------------------------------------------------

                    Generarficheroinforme(objRow, AliasInforme, pathSinFirmar, pathFirmado)

                    FacturacionElectronicaGeneral.GenerarFicheroDirec(objRow, pathFicheroDirec)
                    FacturacionElectronicaGeneral.GenerarFicheroSerie(objRow, pathFicheroSerie)

                    'OPCION: Solo Firmar
                    If opcionesGeneracion >= FirmaGeneracion.Firmar Then
                        Dim resultadoFirma As Boolean

                        ' certificado may be Nothing here when no certificate was chosen. In that
                        ' case FirmarPDFs returns an error message, FirmarFichero logs it, and the
                        ' row is not added to the log as done.
                        resultadoFirma = FirmarFichero(log, clave, pathSinFirmar, pathFirmado, certificado, urlTimeStampServer)
                        If resultadoFirma Then

                            'Si no se utiliza la exportacion de documentos a GD, enviamos los documenos firmados al GD
                            If Not DirectoroExpertisSAAS Then
                                FacturacionElectronicaGeneral.AltaGDFactura(objRow("IDFactura"), "Factura Electrónica: " & clave, pathFirmado)
                            End If

                            'Enviar El pdf por e-mail
                            'OPCION: Solo Enviar
                            If opcionesGeneracion >= FirmaGeneracion.Enviar Then
                                ' Only the e-mail is queued here. Sending happens once after the
                                ' loop, so the password dialog is shown a single time for the
                                ' whole batch.
                                FacturacionElectronicaGeneral.PrepararEnvioEmail(correos, clave, objRow("Email"), objRow("RazonSocial"), EmailInformation, pathFirmado, dt.Rows(0)("DescEmpresa"), singleFactura)
                            End If

                            ' A row counts as done only after a successful signature. When the
                            ' option level does not include signing, generating the files is
                            ' enough (see the Else branch).
                            FacturacionElectronicaGeneral.AddElementToLog(log, objRow("IDFactura"), clave)
                        End If
                    Else
                        FacturacionElectronicaGeneral.AddElementToLog(log, objRow("IDFactura"), clave)
                    End If
                Catch eError As Exception
                    FacturacionElectronicaGeneral.AddErrorToLog(log, clave, eError.Message)
                End Try
            Else
                FacturacionElectronicaGeneral.AddErrorToLog(log, clave, ExpertisApp.Traslate("El Fichero de la factura: | ya existe en el directorio de pendientes.", clave))
            End If
        Next

        'Enviamos los Emails
        'OPCION: Solo Enviar
        If opcionesGeneracion >= FirmaGeneracion.Enviar AndAlso dlgPassword IsNot Nothing AndAlso correos IsNot Nothing AndAlso correos.Length > 0 Then
            Dim log2 As Business.General.LogProcess
            log2 = FacturacionElectronicaGeneral.EnviarCorreos(dlgPassword.DatosInfo, correos)

            ' Merges the sending results in log2 into the main log.
            FacturacionElectronicaGeneral.TareasPendientesEnvioCorreo(log, log2, False, DirectoroExpertisSAAS)
        End If

    End Sub
    ''' <summary>
    ''' For Word reports, the data is handed over as a one-row copy of the invoice table. Clone
    ''' copies only the schema and ImportRow copies this row, so the report is linked on IDFactura
    ''' with one copy. Other report types instead receive a filter on IDFactura.
    ''' </summary>
    Private Shared Sub GenerarFicheroInforme(ByVal factura As DataRow, ByVal aliasInforme As String, ByVal pathFicheroSinFirmar As String, ByVal pathFicheroFirmado As String)
        Dim objInforme As New Report(aliasInforme)
        If objInforme.ReportType = ReportType.WordReport Then
            Dim objTablaAdicionalCabecera As New ReportAuxiliarTable("FacturaVentaCabecera")
            objTablaAdicionalCabecera.Settings.CopiesDefaultvalue = 1
            objTablaAdicionalCabecera.Settings.LinkField = "IDFactura"
            Dim dtMaster As DataTable = factura.Table.Clone
            dtMaster.ImportRow(factura)
            objTablaAdicionalCabecera.DataSource = dtMaster
            objInforme.DataSource = objTablaAdicionalCabecera
        Else
            Dim objFiltro As New Filter
            objFiltro.Add("IDFactura", FilterOperator.Equal, factura("IDFactura"))
            objInforme.Filter.Add(objFiltro)
        End If
        objInforme.ExportOptions.ExportType = ReportExportDestinationType.DiskFile
        objInforme.ExportOptions.FormatType = ReportExportFormatType.PortableDocumentFormat
        objInforme.ExportOptions.ExportToDiskFile.DiskFileName = pathFicheroSinFirmar

        'Efectuamos la impresion por pantalla del fichero PDF
        If Not File.Exists(pathFicheroFirmado) Then
            ExpertisApp.OpenReport(objInforme)
        End If
    End Sub
    ''' <summary>
    ''' Returns True without signing when the signed file already exists, so an earlier signature is
    ''' kept. On a signing error, the unsigned file is left in place and False is returned after
    ''' logging.
    ''' </summary>
    Private Shared Function FirmarFichero(ByVal log As Business.General.LogProcess, ByVal claveFactura As String, ByVal pathFicheroSinFirmar As String, ByVal pathFicheroFirmado As String, ByVal certificado As X509Certificate2, ByVal urlServidorTimeStamp As String) As Boolean
        Dim SignatureInfoModel As Business.General.SignatureInfo
        Dim strError As String
        If Not File.Exists(pathFicheroFirmado) Then
            SignatureInfoModel = New Business.General.SignatureInfo()
            SignatureInfoModel.FicheroFirmarOrigen = pathFicheroSinFirmar
            SignatureInfoModel.FicheroFirmarDestino = pathFicheroFirmado
            strError = FirmarPDFs(SignatureInfoModel, certificado, urlServidorTimeStamp)

            If Length(strError) > 0 Then
                FacturacionElectronicaGeneral.AddErrorToLog(log, claveFactura, ExpertisApp.Traslate("El fichero de la factura: |.Error: |", pathFicheroSinFirmar, strError))
                Return False
            End If

            'Eliminamos el fichero generado anteriormente
            File.Delete(SignatureInfoModel.FicheroFirmarOrigen)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Returns an empty string on success and otherwise the exception message. This covers a
    ''' missing certificate, a non-empty result from VerificarCertificado and a malformed timestamp
    ''' URL. The signature is invisible and uncertified, and it is timestamped only when a server
    ''' URL is configured.
    ''' </summary>
    Public Shared Function FirmarPDFs(ByVal data As Business.General.SignatureInfo, ByVal Cert As X509Certificate2, ByVal urlServidorTimeStamp As String) As String
        Dim strError As String = String.Empty
        Try
            If (Cert IsNot Nothing) Then
                Dim resultado As String = FacturacionElectronicaGeneral.VerificarCertificado(Cert, False)
                If Length(resultado) = 0 Then
                    Dim signature As New PDFSign
                    signature.DigitalSignatureCertificate = Cert
                    ' Neither caller in this class sets InfoContactoFirma or LocalizacionFirma, so
                    ' these take whatever the SignatureInfo object holds by default.
                    signature.SignedBy = data.InfoContactoFirma
                    signature.SigningReason = "Factura Electrónica"
                    signature.SigningLocation = data.LocalizacionFirma

                    signature.VisibleSignature = False
                    If Length(urlServidorTimeStamp) > 0 Then
                        signature.TimeStamping.ServerURL = New System.Uri(urlServidorTimeStamp)
                    End If

                    signature.LoadPDFDocument(data.FicheroFirmarOrigen)
                    signature.CertifySignature = CertifyMethod.None
                    ' The signed bytes are written to the destination path, which replaces any
                    ' file already there.
                    File.WriteAllBytes(data.FicheroFirmarDestino, signature.ApplyDigitalSignature)
                Else
                    Throw New Exception(resultado)
                End If
            Else
                Throw New Exception(ExpertisApp.Traslate("No se ha seleccionado una firma digital para el proceso."))
            End If
        Catch ex As Exception
            strError = ex.Message
        End Try
        Return strError
    End Function

    ''' <summary>
    ''' Each row of Data must give the PDF path in the StrCampoFichero column, plus the NFactura,
    ''' Contador and Factura columns. With no certificate, the returned log holds a single "Firma
    ''' Digital" error and no file is touched.
    ''' </summary>
    Public Shared Function FirmarFicherosPDF(ByVal Data As DataTable, ByVal StrCampoFichero As String) As Business.General.LogProcess
        Dim log As New Business.General.LogProcess
        Dim SignatureInfoModel As Business.General.SignatureInfo
        Dim strError As String

        Dim Certificado As Security.Cryptography.X509Certificates.X509Certificate2 = FacturacionElectronicaGeneral.GetCertificateX509_2(log, True)
        If Certificado IsNot Nothing Then
            Dim objParam As New Business.General.Parametro()
            Dim DirectoroExpertisSAAS As Boolean = objParam.ExpertisSAAS()
            Dim urlTimeStampServer As String = objParam.ServidorTimeStampCert()
            ' One SignatureInfo is reused for every row. Both paths are overwritten on each pass,
            ' so nothing carries over between files.
            SignatureInfoModel = New Business.General.SignatureInfo()
            For Each row As DataRow In Data.Rows
                SignatureInfoModel.FicheroFirmarOrigen = row(StrCampoFichero)
                ' The replace ignores case, so ".pdf" is matched in any case, and every occurrence
                ' in the path is replaced.
                SignatureInfoModel.FicheroFirmarDestino = Replace(CStr(row(StrCampoFichero)), ".pdf", "_S.pdf", 1, -1, CompareMethod.Text)
                strError = FirmarPDFs(SignatureInfoModel, Certificado, urlTimeStampServer)


                If (Length(strError) = 0) Then
                    'Si no se utiliza la exportacion de documentos a GD, enviamos los documenos firmados al GD
                    If Not DirectoroExpertisSAAS Then
                        Dim filter As New Filter
                        filter.Add(New StringFilterItem("NFactura", row("NFactura")))
                        ' Length's result is used as a Boolean, so the counter filter is added
                        ' only when Contador is non-empty.
                        If Length(row("Contador")) Then
                            filter.Add(New StringFilterItem("IDContador", row("Contador")))
                        End If
                        ' Takes the IDFactura of the first invoice matching the number, and the
                        ' counter when one was given.
                        Dim IdFactura As Integer = CInt(New FacturaVentaCabecera().Filter(filter, Nothing, Nothing).Rows(0)("IDFactura"))
                        FacturacionElectronicaGeneral.AltaGDFactura(IdFactura, "Factura Electrónica: " & row("Factura"), SignatureInfoModel.FicheroFirmarDestino)
                    End If
                    ' Successful files are logged with id 0 and the file path, because these rows
                    ' carry no invoice id.
                    FacturacionElectronicaGeneral.AddElementToLog(log, 0, row(StrCampoFichero))

                    'Eliminamos el fichero original
                    File.Delete(SignatureInfoModel.FicheroFirmarOrigen)
                Else
                    FacturacionElectronicaGeneral.AddErrorToLog(log, row(StrCampoFichero), ExpertisApp.Traslate("No se ha podido firmar el fichero: |.||", row(StrCampoFichero), Environment.NewLine, strError))
                End If
            Next
        Else
            FacturacionElectronicaGeneral.AddErrorToLog(log, ExpertisApp.Traslate("Firma Digital"), ExpertisApp.Traslate("No se ha seleccionado una firma digital para el proceso."))

        End If
        Return log
    End Function
#End Region

End Class
