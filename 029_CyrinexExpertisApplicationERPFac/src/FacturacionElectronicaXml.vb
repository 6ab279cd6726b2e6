' Generates Facturae XML invoice files from invoice rows, can sign them with an X.509 certificate
' in XAdES form, and can queue the signed files for email. GenerarFirmarEnviarFacturaXML reads the
' settings and asks for the certificate and mail details once. It then works through the invoices
' one at a time. For each one, GenerarFicheroXml writes the bytes through CrearXML and patches the
' text, and FirmarXmlFacturae turns the .xml into an _S.xsig file. All queued emails go out in one
' batch after the loop. FirmarFicherosXML reuses the same signing routine for a table of existing
' file paths.
Option Compare Text

Imports System.IO
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Consts
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business

Partial Public Class FacturacionElectronicaXml
    '------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Proceso para la generación/firma/envío de facturas electrónicas en formato XML.
    ''' </summary>
    ''' <param name="log">Registro de logs.</param>
    ''' <param name="datosFacturas">Facturas Electrónicas a generar.</param>
    ''' <param name="opcionGeneracion">Accíon a realizar:
    ''' 0 ·Generar XMLs
    ''' 1 ·Generar XMLs y Firmarlos
    ''' 2 ·Generar XMLs, Firmarlos y enviarlos por email</param>
    ''' <remarks>
    ''' Pasos a realizar:
    ''' Generar ficheros XML del tipo "FACTURAE" en la ruta configurada en la tabla FicheroParametros
    ''' Firmar dichos ficheros: Se deberá elegir un certificado
    ''' Enviar por correo electrónico los ficheros 
    ''' </remarks>
    Public Shared Sub GenerarFirmarEnviarFacturaXML(ByVal log As LogProcess, ByVal datosFacturas As DataTable, _
                                                ByVal opcionGeneracion As Integer)

        ''' Inicializar
        Dim certificado As X509Certificate2 = Nothing
        Dim cerrarTransaccion As Boolean
        Dim mailArray() As EmailInfo = New EmailInfo() {}
        Dim notificar As Boolean
        Dim frmCorreo As New frmSendMail
        Dim frmPass As New FrmPassword
        Dim dtDatosEmpresa As DataTable

        ''' Inicializar - Datos empresa
        dtDatosEmpresa = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

        ''' Inicializar - Facturae
        Dim p As New Business.General.Parametro

        ' When activaCifrado is true, signed files are not registered through AltaGDFactura, and
        ' the flag is also passed on to the mail follow-up.
        Dim activaCifrado As Boolean = p.ExpertisSAAS()
        Dim servidorTimeStampCert As String = p.ServidorTimeStampCert()
        Dim useXades As Boolean = ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf FacturaElec.GetUseXADESXL, Nothing)
        ' This flag means IDContador is prefixed to the invoice number in file names and mail
        ' subjects; it has nothing to do with transactions.
        cerrarTransaccion = FacturacionElectronicaGeneral.ConcatenarSerieFacturaVenta()
        ' Only a batch of exactly one invoice is treated as a notification, and this value reaches
        ' both the mail dialog and each queued email.
        notificar = (datosFacturas.Rows.Count = 1)
        Dim dt As DataTable = GetInformacionFicheroFacturae()
        ' Only the first FACTURAE row supplies the base folder, so an empty result fails here
        ' before any file is written.
        Dim strRutaFact As String = dt.Rows(0)("RutaFichero")
        ' Sets ModalidadFacturae to "I" before any invoice is generated.
        ActualizarModalidadFacturae()

        ''' 1 - Confirmar Cert.
        If opcionGeneracion >= 1 Then
            certificado = FacturacionElectronicaGeneral.GetCertificateX509_2(log, True)

            ' With no certificate chosen, the mail dialogs are skipped, but the loop still runs
            ' and passes Nothing to FirmarXmlFacturae.
            If Not certificado Is Nothing Then
                ''' 2 - Confirmar envío XML
                If opcionGeneracion >= 2 Then
                    Dim smtpServer As SmtpServerInfo = FacturacionElectronicaGeneral.GetSmtpServerInfo()
                    ' The dialog defaults always come from the first invoice, even in a batch. For
                    ' example, IDContador "A" and NFactura "15" give "A15" when concatenation is
                    ' on.
                    frmCorreo = FacturacionElectronicaGeneral.GetEmailConfig(smtpServer, _
                                                   True, _
                                                   IIf(cerrarTransaccion, datosFacturas.Rows(0)("IDContador") & datosFacturas.Rows(0)("NFactura"), datosFacturas.Rows(0)("NFactura")), _
                                                   datosFacturas.Rows(0)("RazonSocial"), datosFacturas.Rows(0)("Email"), _
                                                   dtDatosEmpresa, _
                                                   notificar)

                    ' Cancelling either dialog ends the run before any folder or file is created.
                    If frmCorreo Is Nothing Then
                        Exit Sub
                    End If

                    ' frmPass is kept because its DatosInfo is needed after the loop to send the
                    ' mails.
                    frmPass = CType(FacturacionElectronicaGeneral.GetEmailPassConfig(smtpServer), FrmPassword)

                    If frmPass Is Nothing Then
                        Exit Sub
                    End If
                End If
            End If

        End If

        ''' Crear directorio
        If Not IO.Directory.Exists(strRutaFact) Then
            IO.Directory.CreateDirectory(strRutaFact)
        End If

        For Each dr As DataRow In datosFacturas.Rows


            'Vemos si hay que pasar la factura a directorios de pendientes (y firmadas) o rechazados (y no firmadas).
            Dim nombreDirNuevo As String = strRutaFact & "\" & "Pendientes" & "\" & FacturacionElectronicaGeneral.GetYearOfDateString(CType(dr("FechaFactura"), Date)) & "\"
            If Not IO.Directory.Exists(nombreDirNuevo) Then
                IO.Directory.CreateDirectory(nombreDirNuevo)
            End If


            Dim idFactura As String = FacturacionElectronicaGeneral.GetFormattedDate(CType(dr("FechaFactura"), Date))
            Dim nFactura As String = FacturacionElectronicaGeneral.TratarSimbolosEspeciales(dr("NFactura"))
            'Si el IDContador se concatena a la Serie, hay que incorporarlo en el nº de factura
            'de cara a las denominaciones de fichero
            If cerrarTransaccion Then
                nFactura = dr("IDContador") & nFactura
            End If

            ' With a formatted date D, IDContador "A" and number "15", the files are D_A15.xml,
            ' D_A15_S.xsig, D_A15_<email>.direc and D_A15_A.serie.
            Dim nombreFich As String = idFactura & "_" & nFactura
            Dim rutaFich As String = nombreDirNuevo & nombreFich
            Dim rutaFichPteFirmar As String = rutaFich & ".xml"

            Dim rutaFichFirma As String = nombreDirNuevo & nombreFich & "_S.xsig"

            Dim rutaFichEmail As String = rutaFich & "_" & dr("Email") & ".direc"
            Dim rutaFichSerie As String = rutaFich & "_" & dr("IDContador") & ".serie"

            'Si esta factura no esta firmada --> Generar Ficheros
            If (Not IO.File.Exists(rutaFichPteFirmar)) AndAlso (Not IO.File.Exists(rutaFichFirma)) Then

                'Generar los pendientes
                Try
                    If Not IO.File.Exists(rutaFichFirma) Then
                        GenerarFicheroXml(dr, rutaFichPteFirmar, dt)
                        FacturacionElectronicaGeneral.GenerarFicheroDirec(dr, rutaFichEmail)
                        If Length(rutaFichSerie) Then
                            FacturacionElectronicaGeneral.GenerarFicheroSerie(dr, rutaFichSerie)
                        End If


                    End If

                    'Vemos si se quiere firmar este fichero
                    If opcionGeneracion >= 1 Then
                        ' A successful signature moves the .xml to rutaFichFirma, so later steps
                        ' attach or register the _S.xsig path.
                        Dim errorFirmando As String = FirmarXmlFacturae(rutaFichPteFirmar, certificado, useXades, servidorTimeStampCert)
                        If errorFirmando.Length > 0 Then
                            FacturacionElectronicaGeneral.AddErrorToLog(log, nFactura, ExpertisApp.Traslate("El fichero de la factura: |.Error: |", nFactura, errorFirmando))
                        Else
                            If Not activaCifrado Then FacturacionElectronicaGeneral.AltaGDFactura(dr("IDFactura"), "Factura Electrónica: " & nFactura, rutaFichFirma)
                            If opcionGeneracion >= 2 Then FacturacionElectronicaGeneral.PrepararEnvioEmail(mailArray, nFactura, dr("Email"), dr("RazonSocial"), frmCorreo, rutaFichFirma, dtDatosEmpresa.Rows(0)("DescEmpresa"), notificar)
                            FacturacionElectronicaGeneral.AddElementToLog(log, dr("IDFactura"), nFactura)
                        End If

                    Else
                        'Si solo queremos generar los pendientes, no hay nada más que hacer
                        FacturacionElectronicaGeneral.AddElementToLog(log, dr("IDFactura"), nFactura)
                    End If

                Catch ex As Exception
                    FacturacionElectronicaGeneral.AddErrorToLog(log, nFactura, ex.Message)
                End Try

            Else
                'Si exite el directorio de pendientes --> Ya esta firmado.
                FacturacionElectronicaGeneral.AddErrorToLog(log, nFactura, ExpertisApp.Traslate("El Fichero de la factura: | ya existe en el directorio de pendientes.", nFactura))
            End If

        Next dr      'Siguiente factura

        ' Mails are sent once, after every invoice has been processed. mailArray only grows when
        ' signing succeeds with opcionGeneracion 2.
        If opcionGeneracion >= 2 AndAlso Not (mailArray Is Nothing) AndAlso mailArray.Length > 0 Then
            Dim logCorreos As LogProcess = FacturacionElectronicaGeneral.EnviarCorreos(frmPass.DatosInfo, mailArray)
            FacturacionElectronicaGeneral.TareasPendientesEnvioCorreo(log, logCorreos, True, activaCifrado)
        End If
    End Sub

    ''' <summary>
    ''' Returns the FicherosModeloDetalle rows for FACTURAE. GenerarFicheroXml uses the first row's
    ''' NombreCampo and Expresion and searches the table for the DatosIniciales row.
    ''' </summary>
    Private Shared Function GetInformacionFicheroFacturae() As DataTable
        ' Filtrar los datos del formato Facturae
        Dim ficheroDetalleHelper As New FicherosModeloDetalle
        Return ficheroDetalleHelper.Filter(New FilterItem("IDTipoFichero", FilterOperator.Equal, "FACTURAE"))

    End Function


    Private Shared Sub ActualizarModalidadFacturae()

        ' Only the ID and ModalidadFacturae columns are loaded, and the first row is assumed to
        ' exist.
        Dim pHelper As New FicheroParametros
        Dim dt As DataTable = pHelper.Filter(New Filter, , "ID, ModalidadFacturae")
        dt.Rows(0)("ModalidadFacturae") = "I"
        pHelper.Update(dt)

    End Sub


    ''' <summary>
    ''' Writes the raw XML first, reads it back as text, then patches the declaration, the root tag
    ''' and the namespace prefix. Finally it rewrites the file in the chosen encoding.
    ''' </summary>
    Private Shared Sub GenerarFicheroXml(ByVal factura As DataRow, ByVal pathFicheroPdteFirma As String, datosFacturae As DataTable)

        ' Definición Variables
        Dim pos As Integer
        Dim filaContenido As String

        ' Rellenar datos del Fichero
        Dim Dato As FicherosModeloDetalle.EstDatosFichero = GetDatosFicheroFacturae(factura("IDFactura"))

        Dato.StrRutaFichero = pathFicheroPdteFirma
        CrearXML(Dato.StrRutaFichero, Dato.XmlDoc)

        ' Leer Fichero
        Dim strReadText As String 'creamos varibles para cargar el texto leido
        ' UTF-8 without a byte order mark is the default unless an EncodingXML preference replaces
        ' it.
        Dim encodingSalida As System.Text.Encoding = New System.Text.UTF8Encoding(False)
        Dim ficheroXML As System.IO.FileStream
        Using srFicheroR As New System.IO.StreamReader(Dato.StrRutaFichero)
            strReadText = srFicheroR.ReadToEnd 'leemos el archivo
        End Using

        ' A DatosIniciales expression takes priority over the EncodingXML preference, and then the
        ' output stays UTF-8.
        filaContenido = (From f In datosFacturae
                         Where DirectCast(f, DataRow)("IDTipoFichero") = "FACTURAE" AndAlso DirectCast(f, DataRow)("Tipo") = BusinessEnum.enumtbTipoDeclaracion.DatosIniciales
                         Select CStr(DirectCast(f, DataRow)("Expresion"))).FirstOrDefault


        If Not filaContenido Is Nothing Then
            ' Index 19 is just past `<?xml version="1.0"`, so for `<?xml version="1.0"?>` the text
            ' goes in before "?>".
            strReadText = strReadText.Insert(19, " " & filaContenido)
        Else
            'PartialMig - 20101006
            'Si se ha especificado que el encoding ha de ser ISO-8859-1
            'Hay que añadir esta información en la cabecera del XML
            Dim dtPreferencias As DataTable = (New FicheroParametros).Filter(New Filter, , "EncodingXML")
            If Not dtPreferencias Is Nothing AndAlso dtPreferencias.Rows.Count > 0 AndAlso Length(dtPreferencias.Rows(0)("EncodingXML")) > 0 Then

                'Nos piden <?xml version="1.0" encoding="ISO-8859-1"?>
                'El texto sin encoding es (l.19): <?xml version="1.0"?>

                strReadText = strReadText.Insert(19, " encoding=""" & dtPreferencias.Rows(0)("EncodingXML") & """")
                ' The writer must use the encoding named in the declaration, or the bytes would
                ' not match the header.
                encodingSalida = System.Text.Encoding.GetEncoding(CStr(dtPreferencias.Rows(0)("EncodingXML")))

            End If

        End If

        ' Seleccionar posición a insertar
        pos = CInt(strReadText.IndexOf("<" & datosFacturae.Rows(0)("NombreCampo") & ">", 0))
        pos = pos + (Len(datosFacturae.Rows(0)("NombreCampo")) + 1)
        strReadText = strReadText.Insert(pos, " " & datosFacturae.Rows(0)("Expresion"))

        'Hack para tratar espacios de nombre en el XML.
        If strReadText.Contains("<->") Then
            ' Removes the "<->" wrapper tags that the generated XML uses around namespace content.
            strReadText = strReadText.Replace("<->", "")
            strReadText = strReadText.Replace("</->", "")
        End If

        'Pasaportes FACe
        If strReadText.Contains("Facturae") Then
            ' This depends on the attribute insert above, which creates "<Facturae " with a
            ' trailing space; a bare "<Facturae>" would not be prefixed.
            strReadText = strReadText.Replace("<Facturae ", "<fe:Facturae ")
            strReadText = strReadText.Replace("</Facturae>", "</fe:Facturae>")
        End If


        File.Delete(Dato.StrRutaFichero)
        ficheroXML = File.Create(Dato.StrRutaFichero)
        ficheroXML.Close()


        ' Insertar datos en fichero
        Using srFicheroW As New System.IO.StreamWriter(Dato.StrRutaFichero, False, encodingSalida)
            ' The whole file is rewritten from the patched string.
            srFicheroW.Write(strReadText) ' escribimos el contenido.
        End Using
    End Sub

    ''' <summary>
    ''' Writes the byte array as is, creating or overwriting the file, and no encoding changes are
    ''' applied.
    ''' </summary>
    Private Shared Sub CrearXML(ByVal StrRutaFichero As String, ByVal XmlDoc() As Byte)

        Dim fs As New FileStream(StrRutaFichero, FileMode.Create)
        fs.Write(XmlDoc, 0, XmlDoc.Length)
        fs.Close()
    End Sub

    ''' <summary>
    ''' Returns an empty string on success or an error message on failure, and never throws. On
    ''' success only the _S.xsig file is left, because the .xml is moved before saving.
    ''' </summary>
    Private Shared Function FirmarXmlFacturae(ByVal pathFicheroPdteFirma As String, _
                                     ByVal certificado As X509Certificate2, ByVal useXades As Boolean, ByVal servidorTimeStamp As String) As String

        Dim doc As New XmlDocument
        ' Whitespace is preserved so the signed content matches the file text byte for byte.
        doc.PreserveWhitespace = True

        Dim firmaXades As New Xades.XadesSignature
        Dim strFirmado As String = String.Empty

        Try
            doc.Load(pathFicheroPdteFirma)
            If Not certificado Is Nothing Then
                ' When remembering the last certificate is enabled, its serial number is stored
                ' for the next run.
                If ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf FacturaElec.GetUseLastCert, New Object) Then
                    ExpertisApp.ExecuteTask(Of String)(AddressOf FacturaElec.SaveLastCerID, certificado.SerialNumber)
                End If
                If useXades Then
                    ' XAdES-XL needs a timestamp server. The exception below is turned into the
                    ' returned message by the Catch block.
                    If Length(servidorTimeStamp) > 0 Then
                        firmaXades.XadesXL(doc, "supplier", servidorTimeStamp, certificado, "FactOffice")
                    Else
                        Throw New Exception("Se ha de configurar un servidor de estampado de tiempo para firmar en formato XADES-XL.")
                    End If
                Else
                    firmaXades.XadesEpes(doc, "supplier", certificado, "FactOffice")
                End If
                ' This case-insensitive replace changes every ".xml" in the path. For example,
                ' "x_1.xml" becomes "x_1_S.xsig".
                strFirmado = Replace(pathFicheroPdteFirma, ".xml", "_S.xsig", , , CompareMethod.Text)
                File.Move(pathFicheroPdteFirma, strFirmado)

            End If
            ' The signed document overwrites the file that was just moved to strFirmado.
            doc.Save(strFirmado)
            Return String.Empty

        Catch ex As Exception
            Return "Ocurrió un error en el proceso de Firma: " & ex.Message & "."
        End Try

    End Function

    '------------------------------------------------------------------------------------------------------------




    '''-----------------------------------------------------------------------
    ''' <summary>
    ''' Nuevo proceso de Firma (Feb 2011)
    ''' </summary>
    ''' <param name="Data">Fichero a Firmar</param>
    Public Shared Function FirmarFicherosXML( _
        ByVal Data As DataTable, _
            ByVal StrCampoFichero As String) As LogProcess

        'Sustituye al otro FirmarFichero((....) pues se usa para firmar Facturas.
        Dim plog As LogProcess = New LogProcess
        ' One certificate is chosen for the whole table, and files are read from the NombreFichero
        ' column. StrCampoFichero only names the log entries.
        Dim certificado As X509Certificate2 = FacturacionElectronicaGeneral.GetCertificateX509_2(plog, False)

        If Not certificado Is Nothing Then
            Dim useXades As Boolean = ExpertisApp.ExecuteTask(Of Object, Boolean)(AddressOf FacturaElec.GetUseXADESXL, Nothing)
            Dim servidorTimeStamp As String = String.Empty
            If useXades Then
                ' The timestamp server is only read when XAdES-XL signing is enabled.
                servidorTimeStamp = New Parametro().ServidorTimeStampCert
            End If
            For Each dr As DataRow In Data.Rows
                Dim strFirmado As String = FirmarXmlFacturae(dr("NombreFichero"), certificado, useXades, servidorTimeStamp)
                If Length(strFirmado) = 0 Then
                    ' Success entries use ID 0 because these rows carry no invoice ID.
                    FacturacionElectronicaGeneral.AddElementToLog(plog, 0, dr(StrCampoFichero))
                Else
                    FacturacionElectronicaGeneral.AddErrorToLog(plog, dr(StrCampoFichero), _
                                  ExpertisApp.Traslate("No se ha podido firmar el fichero: |.||", dr(StrCampoFichero), Environment.NewLine, strFirmado))
                End If
            Next
        Else
            FacturacionElectronicaGeneral.AddErrorToLog(plog, ExpertisApp.Traslate("Firma Digital"), ExpertisApp.Traslate("No se ha seleccionado una firma digital para el proceso."))
        End If

        Return plog
    End Function
End Class
