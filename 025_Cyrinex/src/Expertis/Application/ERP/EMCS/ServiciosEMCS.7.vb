' Adds signing and sending support for EMCS messages to ServiciosEMCS. Nine small holder classes
' each pair one message object with an X509 certificate so both travel as a single argument.
' FirmarIE813 and FirmarIE871 fill the message's Signature element entirely from one DataSignature
' returned by EMCSSecurity.GetDataSignature. EnvioPerdidasExcesosDAAIntracomunitario prepares an
' IE871 message through a BdgDAAControlEMCS task, signs it, sends it over the IE871 web service
' with the client certificate and turns the reply into a LogProcess. If anything fails after
' preparation, it records a failed control row instead. Cerrar forwards a list of IDs to the inbox
' close task.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI


Namespace Expertis.Application.ERP.EMCS
    Partial Public Class ServiciosEMCS

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE118
            ''' <summary>
            ''' The IE118 message that a signing step fills in; Option Compare Text above makes
            ''' string comparisons in this file case-insensitive.
            ''' </summary>
            Public ObjetoFirmar As IE118_CertRecep_Inter.IE118Tipo
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            ''' <summary>
            ''' Stores both arguments exactly as given, with no checks, so a Nothing message or
            ''' certificate is accepted here and only fails later where it is used.
            ''' </summary>
            Public Sub New(ByVal ObjetoFirmar As IE118_CertRecep_Inter.IE118Tipo, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE818
            ''' <summary>
            ''' The IE818 message to sign, kept together with the certificate in the same way as the
            ''' other holder classes.
            ''' </summary>
            Public ObjetoFirmar As IE818_CertRecep_Intra.CD818AType
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            Public Sub New(ByVal ObjetoFirmar As IE818_CertRecep_Intra.CD818AType, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE115
            ''' <summary>
            ''' The IE115 message to sign; same two-field shape as every holder in this class.
            ''' </summary>
            Public ObjetoFirmar As IE115_DAA_Inter.IE115Tipo
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            Public Sub New(ByVal ObjetoFirmar As IE115_DAA_Inter.IE115Tipo, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE815
            ''' <summary>
            ''' The IE815 message to sign; the certificate field beside it is filled by the
            ''' constructor only.
            ''' </summary>
            Public ObjetoFirmar As IE815_DAA_Intra.CD815AType
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            Public Sub New(ByVal ObjetoFirmar As IE815_DAA_Intra.CD815AType, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE110
            ''' <summary>
            ''' The IE110 message to sign.
            ''' </summary>
            Public ObjetoFirmar As IE110_DAA_Cancel_Inter.IE110Tipo
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            Public Sub New(ByVal ObjetoFirmar As IE110_DAA_Cancel_Inter.IE110Tipo, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE810
            ''' <summary>
            ''' The IE810 message to sign.
            ''' </summary>
            Public ObjetoFirmar As IE810_DAA_Cancel_Intra.CD810AType
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            Public Sub New(ByVal ObjetoFirmar As IE810_DAA_Cancel_Intra.CD810AType, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE113
            ''' <summary>
            ''' The IE113 message to sign.
            ''' </summary>
            Public ObjetoFirmar As IE113_DAA_CambioDest_Inter.IE113Tipo
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            Public Sub New(ByVal ObjetoFirmar As IE113_DAA_CambioDest_Inter.IE113Tipo, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE813
            ''' <summary>
            ''' The IE813 message that FirmarIE813 receives and returns with its Signature filled
            ''' in.
            ''' </summary>
            Public ObjetoFirmar As IE813_DAA_CambioDest_Intra.CD813AType
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            Public Sub New(ByVal ObjetoFirmar As IE813_DAA_CambioDest_Intra.CD813AType, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        'Constructores de clases auxiliares para la firma de documentos
        Public Class DataFirmarIE871
            ''' <summary>
            ''' The IE871 message to sign; EnvioPerdidasExcesosDAAIntracomunitario builds this
            ''' holder from the prepared message and the certificate from EMCSSecurity.
            ''' </summary>
            Public ObjetoFirmar As IE871_PE_Intra.IE871Type
            Public Certificado As Security.Cryptography.X509Certificates.X509Certificate2

            Public Sub New(ByVal ObjetoFirmar As IE871_PE_Intra.IE871Type, _
                                ByVal Certificado As Security.Cryptography.X509Certificates.X509Certificate2)
                Me.ObjetoFirmar = ObjetoFirmar
                Me.Certificado = Certificado
            End Sub
        End Class

        ''' <summary>
        ''' Builds the signature structure in a fixed order: Signature, SignedInfo with one
        ''' Reference, SignatureValue, KeyInfo and one Object, then returns data.ObjetoFirmar.
        ''' </summary>
        Public Function FirmarIE813(ByVal data As DataFirmarIE813) As IE813_DAA_CambioDest_Intra.CD813AType
            ' Every value written below comes from this one DataSignature; the message content
            ' itself is not read, so the digest and signature value are exactly what
            ' GetDataSignature supplies.
            Dim data_Sign As DataSignature = New EMCSSecurity().GetDataSignature()

            'Referenciamos la firma
            data.ObjetoFirmar.Signature = New IE813_DAA_CambioDest_Intra.SignatureType
            ' Assigning a new SignatureType replaces any Signature the message already had, so
            ' calling this twice leaves only the second set of values.
            data.ObjetoFirmar.Signature.Id = data_Sign.Signature_ID

            'Creamos el SignedInfo
            data.ObjetoFirmar.Signature.SignedInfo = New IE813_DAA_CambioDest_Intra.SignedInfoType
            data.ObjetoFirmar.Signature.SignedInfo.Id = data_Sign.SignedInfo_Id
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New IE813_DAA_CambioDest_Intra.CanonicalizationMethodType
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = data_Sign.SignedInfo_CanonicalizationMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New IE813_DAA_CambioDest_Intra.SignatureMethodType()
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = data_Sign.SignedInfo_SignatureMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = data_Sign.SignedInfo_SignatureMethod_HMACOutputLength

            'Señalamos las referencias
            ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(-1)
            With data.ObjetoFirmar.Signature.SignedInfo
                ' The ReDim to (-1) just before leaves a zero-length array; growing to index
                ' .Length (0) gives exactly one element, and Length - 1 = 0 addresses it.
                ReDim Preserve .Reference(.Reference.Length)
                .Reference(.Reference.Length - 1) = New IE813_DAA_CambioDest_Intra.ReferenceType()

                With .Reference(.Reference.Length - 1)
                    .Id = data_Sign.SignedInfo_Reference_ID
                    .Type = data_Sign.SignedInfo_Reference_Type
                    .URI = data_Sign.SignedInfo_Reference_URI

                    'Señalamos las Transformaciones
                    ReDim .Transforms(-1)
                    ' Same grow-by-one pattern as Reference: after the reset to (-1), Transforms
                    ' ends up with a single entry at index 0.
                    ReDim Preserve .Transforms(.Transforms.Length)
                    .Transforms(.Transforms.Length - 1) = New IE813_DAA_CambioDest_Intra.TransformType()
                    With .Transforms(.Transforms.Length - 1)
                        .Algorithm = data_Sign.SignedInfo_Reference_Transforms_Algorithm
                        ' Items is reset and grown the same way, so the transform carries only
                        ' Transforms_Item0.
                        ReDim .Items(-1)
                        ReDim Preserve .Items(.Items.Length)
                        .Items(.Items.Length - 1) = data_Sign.SignedInfo_Reference_Transforms_Item0
                    End With

                    'Indicamos el metodo de resumen (digest)
                    .DigestMethod = New IE813_DAA_CambioDest_Intra.DigestMethodType
                    .DigestMethod.Algorithm = data_Sign.SignedInfo_Reference_DigestMethod_Algorithm
                    ' The digest value is taken as supplied rather than computed here from the
                    ' message.
                    .DigestValue = data_Sign.SignedInfo_Reference_DigestValue


                End With

            End With

            'Creamos la firma
            data.ObjetoFirmar.Signature.SignatureValue = New IE813_DAA_CambioDest_Intra.SignatureValueType()
            data.ObjetoFirmar.Signature.SignatureValue.Id = data_Sign.SignatureValue_ID
            ' The signature value is copied in as given; no cryptographic operation happens in
            ' this method.
            data.ObjetoFirmar.Signature.SignatureValue.Value = data_Sign.SignatureValue_Value

            'KeyInfo. Solo nos interesa el campo Text
            data.ObjetoFirmar.Signature.KeyInfo = New IE813_DAA_CambioDest_Intra.KeyInfoType()
            data.ObjetoFirmar.Signature.KeyInfo.Id = data_Sign.KeyInfo_ID
            data.ObjetoFirmar.Signature.KeyInfo.Text = data_Sign.KeyInfo_Text

            'Añadimos un nodo XML de contenido a firmar
            ReDim data.ObjetoFirmar.Signature.[Object](-1)
            With data.ObjetoFirmar.Signature
                ' After the reset to (-1), Object gets a single element, which the nested With
                ' fills.
                ReDim Preserve .[Object](.[Object].Length)
                .[Object](.[Object].Length - 1) = New IE813_DAA_CambioDest_Intra.ObjectType()

                With .[Object](.[Object].Length - 1)
                    .Encoding = data_Sign.ObjectType_Encoding
                    .Id = data_Sign.ObjectType_ID
                    .MimeType = data_Sign.ObjectType_MimeType

                    'Añadimos el XML
                    Dim Documento As Xml.XmlDocument = New Xml.XmlDocument
                    ' The XmlDocument only serves to create the nodes; Raiz is never appended to
                    ' Documento but is stored directly in Any. Both names use an empty namespace
                    ' URI.
                    Dim Raiz As Xml.XmlNode = Documento.CreateNode(Xml.XmlNodeType.Element, data_Sign.XMLRaiz_Name, String.Empty)
                    Dim Dato As Xml.XmlNode = Documento.CreateNode(Xml.XmlNodeType.Element, data_Sign.XMLData_Name, String.Empty)
                    Dato.InnerText = data_Sign.XMLData_InnerText
                    Raiz.AppendChild(Dato)
                    ' ReDim Preserve down to (-1) keeps nothing, so any earlier entries in Any are
                    ' dropped before the one root node is added.
                    ReDim Preserve .Any(-1)
                    ReDim Preserve .Any(.Any.Length)
                    .Any(.Any.Length - 1) = Raiz
                End With

            End With

            'Devolvemos el mensaje firmado
            Return data.ObjetoFirmar
        End Function

        ''' Envío de la solicitud de pérdidas y excesos en una DAA AUTOREPARTO
        ''' Intracomunitario
        Public Function EnvioPerdidasExcesosDAAIntracomunitario(ByVal IDDAA As Guid, ByVal NDaa As String) As LogProcess
            'Preparamos los datos para el envío de los documentos
            Dim BdgLog As LogProcess
            ' Preparation runs outside the Try. An exception here reaches the caller directly, and
            ' no control row is written.
            Dim Ie871Data As BdgDAAControlEMCS.DataDAAPerdidasExcesosIntraResult = _
             ExpertisApp.ExecuteTask(Of DataEnviosDAA, BdgDAAControlEMCS.DataDAAPerdidasExcesosIntraResult)(AddressOf BdgDAAControlEMCS.PrepararMensajePerdidasExcesosDAAIntracomunitario, New DataEnviosDAA(IDDAA, NDaa))
            Try
                'Creamos el Servicio
                Dim Servicio As IE871_PE_Intra.Ie871V32Service = New IE871_PE_Intra.Ie871V32Service()
                ' The endpoint comes from the prepared data, so the target URL is chosen during
                ' preparation rather than in this class.
                Servicio.Url = Ie871Data.UrlServicio

                'Obtenemos el certificado.
                Dim Certificado As System.Security.Cryptography.X509Certificates.X509Certificate2 = New EMCSSecurity().GetCertificateX509_2()

                'Al servicio de Web Service, le añadimos el certificado
                If Not Certificado Is Nothing Then
                    ' With no certificate found, the request goes out without a client
                    ' certificate; signing still runs, with Nothing stored in the holder.
                    Servicio.ClientCertificates.Add(Certificado)
                End If

                'Firmamos el mensaje
                Dim data As DataFirmarIE871 = New DataFirmarIE871(Ie871Data.IE871, Certificado)
                ' Signing must happen before the call, and its result is written back into
                ' Ie871Data.IE871 so that the object sent is the signed one.
                Ie871Data.IE871 = Me.FirmarIE871(data)

                'Enviamos el documento y obtenemos la respuesta
                Dim Callback As IE871_PE_Intra.CD704AType = New IE871_PE_Intra.CD704AType()
                ' An empty CD704AType is handed to the service together with the message; both the
                ' return value IE and Callback then go to the result processing.
                Dim IE = Servicio.Ie871V32(Ie871Data.IE871, Callback)

                'Tratamos el resultdo
                Dim Result As BdgDAAControlEMCS.DataTratarResultadoIE871 = _
                   New BdgDAAControlEMCS.DataTratarResultadoIE871(IDDAA, NDaa, IE, Callback, _
                   Ie871Data.RutaFicheroProcesado)
                ' Copies the identifier generated during preparation so the processing step can
                ' tie the reply to the message that was sent.
                Result.MessageIdentifierExpertis = Ie871Data.MessageIdentifier
                ' This is the only assignment to BdgLog on the success path; the processing task
                ' decides what the returned log contains.
                BdgLog = ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE871, LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE871, Result)

            Catch ex As Exception
                Dim BdgError As ClassErrors = New ClassErrors()
                ' The error text is the translated fixed prefix, a line break, then the exception
                ' message.
                BdgError.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbNewLine
                BdgError.MessageError &= ex.Message
                ' BdgLog is only set by the last statement of the Try, so the Catch creates a new
                ' log when that statement has not completed.
                If BdgLog Is Nothing Then
                    BdgLog = New LogProcess()
                End If
                ' Grows Errors by one and writes to the last slot; for example, Count 0 gives
                ' ReDim (0), one element, and the error goes to index 0.
                ReDim Preserve BdgLog.Errors(BdgLog.Errors.Count)
                BdgLog.Errors(BdgLog.Errors.Count - 1) = BdgError

                'Actualizamos el DDA de control
                Dim DDAControl As New BdgDAAControlEMCS
                ' AddNewForm supplies the table, and only row 0 is filled, so one control row is
                ' written per failed send.
                Dim DtDDAControl As DataTable = DDAControl.AddNewForm

                ' A fresh Guid per failure means repeated failures for the same DAA add separate
                ' rows instead of overwriting one.
                DtDDAControl.Rows(0)("IDDaaControl") = System.Guid.NewGuid
                DtDDAControl.Rows(0)("IDDaa") = IDDAA
                ' Fichero and FicheroProcesado both receive the same processed-file path from
                ' preparation.
                DtDDAControl.Rows(0)("Fichero") = Ie871Data.RutaFicheroProcesado
                DtDDAControl.Rows(0)("FicheroProcesado") = Ie871Data.RutaFicheroProcesado
                DtDDAControl.Rows(0)("MessageIdentifierExpertis") = Ie871Data.MessageIdentifier
                ' -1 marks the failure as raised on this side, distinct from any code that result
                ' processing writes from the service reply.
                DtDDAControl.Rows(0)("CodigoError") = -1
                ' Left cuts the text to LENG_MAX_ERROR characters; a message longer than that
                ' limit keeps only its first LENG_MAX_ERROR characters, and a shorter one is
                ' stored whole.
                DtDDAControl.Rows(0)("DescError") = Left(BdgError.MessageError, LENG_MAX_ERROR)

                ' If this write throws, the exception leaves the Catch and the method returns no
                ' log.
                DDAControl.Update(DtDDAControl)

            End Try

            'Devolvemos el log
            Return BdgLog
        End Function

        'Objetivo: Firmar un mensaje
        Public Function FirmarIE871(ByVal data As DataFirmarIE871) As IE871_PE_Intra.IE871Type
            ''Obtenemos la estructura de datos que contiene la informacion necesaria para firmar el documento
            Dim data_Sign As DataSignature = New EMCSSecurity().GetDataSignature()

            'Referenciamos la firma
            data.ObjetoFirmar.Signature = New IE871_PE_Intra.SignatureType
            ' Follows the same steps and values as FirmarIE813, using IE871_PE_Intra types; this
            ' is the signing step the IE871 send calls before the service call.
            data.ObjetoFirmar.Signature.Id = data_Sign.Signature_ID

            'Creamos el SignedInfo
            data.ObjetoFirmar.Signature.SignedInfo = New IE871_PE_Intra.SignedInfoType
            data.ObjetoFirmar.Signature.SignedInfo.Id = data_Sign.SignedInfo_Id
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New IE871_PE_Intra.CanonicalizationMethodType
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = data_Sign.SignedInfo_CanonicalizationMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New IE871_PE_Intra.SignatureMethodType()
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = data_Sign.SignedInfo_SignatureMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = data_Sign.SignedInfo_SignatureMethod_HMACOutputLength

            'Señalamos las referencias
            ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(-1)
            With data.ObjetoFirmar.Signature.SignedInfo
                ' Reference has just been reset to zero length, so this grow-by-one leaves exactly
                ' one reference at index 0.
                ReDim Preserve .Reference(.Reference.Length)
                .Reference(.Reference.Length - 1) = New IE871_PE_Intra.ReferenceType()

                With .Reference(.Reference.Length - 1)
                    .Id = data_Sign.SignedInfo_Reference_ID
                    .Type = data_Sign.SignedInfo_Reference_Type
                    .URI = data_Sign.SignedInfo_Reference_URI

                    'Señalamos las Transformaciones
                    ReDim .Transforms(-1)
                    ' As in FirmarIE813, the transform list ends up with one transform holding the
                    ' single Item0 value.
                    ReDim Preserve .Transforms(.Transforms.Length)
                    .Transforms(.Transforms.Length - 1) = New IE871_PE_Intra.TransformType()
                    With .Transforms(.Transforms.Length - 1)
                        .Algorithm = data_Sign.SignedInfo_Reference_Transforms_Algorithm
                        ' Resetting Items first ensures only one item remains even if the
                        ' transform object came with values.
                        ReDim .Items(-1)
                        ReDim Preserve .Items(.Items.Length)
                        .Items(.Items.Length - 1) = data_Sign.SignedInfo_Reference_Transforms_Item0
                    End With

                    'Indicamos el metodo de resumen (digest)
                    .DigestMethod = New IE871_PE_Intra.DigestMethodType
                    .DigestMethod.Algorithm = data_Sign.SignedInfo_Reference_DigestMethod_Algorithm
                    .DigestValue = data_Sign.SignedInfo_Reference_DigestValue


                End With

            End With

            'Creamos la firma
            data.ObjetoFirmar.Signature.SignatureValue = New IE871_PE_Intra.SignatureValueType()
            data.ObjetoFirmar.Signature.SignatureValue.Id = data_Sign.SignatureValue_ID
            data.ObjetoFirmar.Signature.SignatureValue.Value = data_Sign.SignatureValue_Value

            'KeyInfo. Solo nos interesa el campo Text
            data.ObjetoFirmar.Signature.KeyInfo = New IE871_PE_Intra.KeyInfoType()
            data.ObjetoFirmar.Signature.KeyInfo.Id = data_Sign.KeyInfo_ID
            data.ObjetoFirmar.Signature.KeyInfo.Text = data_Sign.KeyInfo_Text

            'Añadimos un nodo XML de contenido a firmar
            ReDim data.ObjetoFirmar.Signature.[Object](-1)
            ' One Object element is created after the reset; its Any gets the root node built
            ' below.
            With data.ObjetoFirmar.Signature
                ReDim Preserve .[Object](.[Object].Length)
                .[Object](.[Object].Length - 1) = New IE871_PE_Intra.ObjectType()

                With .[Object](.[Object].Length - 1)
                    .Encoding = data_Sign.ObjectType_Encoding
                    .Id = data_Sign.ObjectType_ID
                    .MimeType = data_Sign.ObjectType_MimeType

                    'Añadimos el XML
                    Dim Documento As Xml.XmlDocument = New Xml.XmlDocument
                    ' The root node is created by Documento but not attached to it; the element
                    ' names and inner text all come from DataSignature.
                    Dim Raiz As Xml.XmlNode = Documento.CreateNode(Xml.XmlNodeType.Element, data_Sign.XMLRaiz_Name, String.Empty)
                    Dim Dato As Xml.XmlNode = Documento.CreateNode(Xml.XmlNodeType.Element, data_Sign.XMLData_Name, String.Empty)
                    Dato.InnerText = data_Sign.XMLData_InnerText
                    Raiz.AppendChild(Dato)
                    ' Shrinking to (-1) with Preserve empties Any, then the next line grows it to
                    ' one slot for Raiz.
                    ReDim Preserve .Any(-1)
                    ReDim Preserve .Any(.Any.Length)
                    .Any(.Any.Length - 1) = Raiz
                End With

            End With

            'Devolvemos el mensaje firmado
            Return data.ObjetoFirmar
        End Function

        ''' <summary>
        ''' Closes the inbox requests whose IDs are given by running
        ''' EMCSBandejaEntrada.CerrarSolicitudes as a task.
        ''' </summary>
        Public Sub Cerrar(ByVal IDs As List(Of Guid))
            ' The list is passed through unchanged and nothing is returned, so the caller gets no
            ' result back.
            ExpertisApp.ExecuteTask(Of List(Of Guid))(AddressOf EMCSBandejaEntrada.CerrarSolicitudes, IDs)
        End Sub

    End Class

End Namespace
