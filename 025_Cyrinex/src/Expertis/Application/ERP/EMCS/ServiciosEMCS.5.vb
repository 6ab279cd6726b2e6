' Builds XML digital signature blocks for EMCS messages and sends the internal and intra-community
' cancellation messages to the AEAT web services. FirmarIE815 and FirmarIE110 fill a message's
' Signature tree only with values copied from one EMCSSecurity.GetDataSignature call. The two
' Envio methods share one sequence: prepare the message through ExpertisApp.ExecuteTask, point the
' service proxy at the prepared URL, add the client certificate, sign, call the service and hand
' its response to BdgDAAControlEMCS. On an exception they return a LogProcess carrying the error
' and write a control row with CodigoError -1. Option Compare Text makes string comparisons in
' this file case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Engine.BE
Imports System.Xml
Imports Cyrinex.Expertis.Business.General

Namespace Expertis.Application.ERP.EMCS
        Partial Public Class ServiciosEMCS

            ''' <summary>
            ''' Fills the Signature of data.ObjetoFirmar in place and returns that same object, so
            ''' the caller's reference already holds the result. No digest or signature is computed
            ''' here; DigestValue and SignatureValue are copied as given.
            ''' </summary>
            Public Function FirmarIE815(ByVal data As DataFirmarIE815) As Business.EMCS.IE815_DAA_Intra.CD815AType

                ' One DataSignature supplies every value below, so all blocks come from a single
                ' fetch.
                Dim DSignature As DataSignature = New EMCSSecurity().GetDataSignature()

                ' Assigning a new SignatureType discards any signature the object already carried,
                ' so a second call rebuilds every block from scratch.
                data.ObjetoFirmar.Signature = New Business.EMCS.IE815_DAA_Intra.SignatureType()
                data.ObjetoFirmar.Signature.Id = DSignature.Signature_ID


                'Bloque SignedInfo
                data.ObjetoFirmar.Signature.SignedInfo = New Business.EMCS.IE815_DAA_Intra.SignedInfoType()
                data.ObjetoFirmar.Signature.SignedInfo.Id = DSignature.SignedInfo_Id

                data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New Business.EMCS.IE815_DAA_Intra.CanonicalizationMethodType()
                data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = DSignature.SignedInfo_CanonicalizationMethod_Algorithm
                data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New Business.EMCS.IE815_DAA_Intra.SignatureMethodType()
                data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = DSignature.SignedInfo_SignatureMethod_Algorithm

                data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = DSignature.SignedInfo_SignatureMethod_HMACOutputLength

                'Bloque Reference
                ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(-1)

                Dim ReferenceNuevo As Business.EMCS.IE815_DAA_Intra.ReferenceType
                ' ArrayReference starts as the zero-length array just created, because ReDim to
                ' upper bound -1 gives no elements.
                Dim ArrayReference() As Business.EMCS.IE815_DAA_Intra.ReferenceType = data.ObjetoFirmar.Signature.SignedInfo.Reference
                ReferenceNuevo = New Business.EMCS.IE815_DAA_Intra.ReferenceType
                ' ReDim Preserve to Length (0) gives upper bound 0, one slot; index Length - 1 = 0
                ' receives the new reference.
                ReDim Preserve ArrayReference(ArrayReference.Length)
                ArrayReference(ArrayReference.Length - 1) = ReferenceNuevo
                ' Writing back is required because ReDim Preserve allocates a new array; without
                ' it the property would keep the empty one.
                data.ObjetoFirmar.Signature.SignedInfo.Reference = ArrayReference
                ' The fields can be set after storing because the array holds a reference to the
                ' same ReferenceType object.
                ReferenceNuevo.Id = DSignature.SignedInfo_Reference_ID
                ReferenceNuevo.Type = DSignature.SignedInfo_Reference_Type
                ReferenceNuevo.URI = DSignature.SignedInfo_Reference_URI
                '
                'Bloque Transforms
                ReDim ReferenceNuevo.Transforms(-1)
                Dim TransformsNuevo As Business.EMCS.IE815_DAA_Intra.TransformType
                ' Same append pattern: Transforms ends with exactly one TransformType.
                Dim ArrayTransforms() As Business.EMCS.IE815_DAA_Intra.TransformType = ReferenceNuevo.Transforms


                TransformsNuevo = New Business.EMCS.IE815_DAA_Intra.TransformType
                ReDim Preserve ArrayTransforms(ArrayTransforms.Length)
                ArrayTransforms(ArrayTransforms.Length - 1) = TransformsNuevo
                ReferenceNuevo.Transforms = ArrayTransforms

                TransformsNuevo.Algorithm = DSignature.SignedInfo_Reference_Transforms_Algorithm
                ReDim TransformsNuevo.Items(-1)
                ' Items is an Object array, so Item0 is stored as whatever type DataSignature
                ' exposes; it ends with one element.
                Dim ArrayItems() As Object = TransformsNuevo.Items
                ReDim Preserve ArrayItems(ArrayItems.Length)
                ArrayItems(ArrayItems.Length - 1) = DSignature.SignedInfo_Reference_Transforms_Item0
                TransformsNuevo.Items = ArrayItems


                'Bloque DigestMethod
                ReferenceNuevo.DigestMethod = New Business.EMCS.IE815_DAA_Intra.DigestMethodType()
                ' DigestMethod and DigestValue sit on the single Reference built above.
                ReferenceNuevo.DigestMethod.Algorithm = DSignature.SignedInfo_Reference_DigestMethod_Algorithm

                'Bloque DigestValue
                ReferenceNuevo.DigestValue = DSignature.SignedInfo_Reference_DigestValue

                'Bloque SignatureValue 
                data.ObjetoFirmar.Signature.SignatureValue = New Business.EMCS.IE815_DAA_Intra.SignatureValueType()
                data.ObjetoFirmar.Signature.SignatureValue.Id = DSignature.SignatureValue_ID
                ' The signature value is taken verbatim from DataSignature.
                data.ObjetoFirmar.Signature.SignatureValue.Value = DSignature.SignatureValue_Value

                'Bloque KeyInfo 
                data.ObjetoFirmar.Signature.KeyInfo = New Business.EMCS.IE815_DAA_Intra.KeyInfoType
                data.ObjetoFirmar.Signature.KeyInfo.Id = DSignature.KeyInfo_ID
                ' KeyInfo carries only an Id and a text value here.
                data.ObjetoFirmar.Signature.KeyInfo.Text = DSignature.KeyInfo_Text

                'Bloque Object 

                ReDim data.ObjetoFirmar.Signature.Object(-1)
                Dim ObjectNuevo As Business.EMCS.IE815_DAA_Intra.ObjectType
                ' Same pattern as Reference: Object ends with one ObjectType.
                Dim ArrayObject() As Business.EMCS.IE815_DAA_Intra.ObjectType = data.ObjetoFirmar.Signature.Object
                ObjectNuevo = New Business.EMCS.IE815_DAA_Intra.ObjectType
                ReDim Preserve ArrayObject(ArrayObject.Length)
                ArrayObject(ArrayObject.Length - 1) = ObjectNuevo
                data.ObjetoFirmar.Signature.Object = ArrayObject

                ' Encoding, Id and MimeType are copied before the payload node is attached.
                ObjectNuevo.Encoding = DSignature.ObjectType_Encoding
                ObjectNuevo.Id = DSignature.ObjectType_ID
                ObjectNuevo.MimeType = DSignature.ObjectType_MimeType

                'Bloque Others
                Dim XDoc As XmlDocument = New XmlDocument()

                ' XDoc only creates the nodes; root is never appended to XDoc, so it stays a
                ' detached node that lives only inside Any. The empty namespace URI leaves both
                ' elements without a namespace.
                Dim root As XmlNode = XDoc.CreateNode(XmlNodeType.Element, DSignature.XMLRaiz_Name, String.Empty)
                'El elemento que se va a firmar debe incluirse 
                Dim child As XmlNode = XDoc.CreateNode(XmlNodeType.Element, DSignature.XMLData_Name, String.Empty)
                ' Setting InnerText stores the value as text, so markup characters in it are
                ' escaped instead of parsed.
                child.InnerText = DSignature.XMLData_InnerText
                root.AppendChild(child)
                ' Resizing to upper bound -1 empties Any, then growing by Length (0) leaves one
                ' slot, so Any ends holding only root.
                ReDim Preserve ObjectNuevo.Any(-1)
                ReDim Preserve ObjectNuevo.Any(ObjectNuevo.Any.Length)
                ObjectNuevo.Any(ObjectNuevo.Any.Length - 1) = root
                Return data.ObjetoFirmar

            End Function

            ''' <summary>
            ''' The preparation call is outside the Try, so an exception raised while preparing
            ''' reaches the caller and writes no control row.
            ''' </summary>
            Public Function EnvioCancelacionDAAInterno(ByVal IDDAA As Guid, ByVal NDaa As String) As LogProcess
                Dim DatosEnvio As DataEnviosDAA = New DataEnviosDAA(IDDAA, NDaa)
                ' The prepared result supplies the service URL, the IE110 message, the processed
                ' file path and the message identifier used below.
                Dim datosencolar As BdgDAAControlEMCS.DataDAACancelInternoResult = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DataEnviosDAA, BdgDAAControlEMCS.DataDAACancelInternoResult)(AddressOf BdgDAAControlEMCS.PrepararMensajeCancelacionDAAInterno, DatosEnvio)
                Dim Result As LogProcess
                ' True only from just before the web call until it returns, so only failures in
                ' that window get the AEAT prefix.
                Dim EnLlamadaAEAT As Boolean

                Try
                    'El paso de parametros no tiene que ser obligatorio
                    Dim entrada As Business.EMCS.IE110_DAA_Cancel_Inter.Ie110V1Service = New Business.EMCS.IE110_DAA_Cancel_Inter.Ie110V1Service()
                    ' The endpoint comes from the prepared data.
                    entrada.Url = datosencolar.UrlServicio
                    'Cargamos los datos del certificado
                    Dim Certificate As Security.Cryptography.X509Certificates.X509Certificate2 = New EMCSSecurity().GetCertificateX509_2
                    ' With no certificate the request is sent without a client certificate.
                    If Certificate IsNot Nothing Then
                        entrada.ClientCertificates.Add(Certificate)
                    End If
                    'La entrada se firma por XMLDigitalSignature, lenguaje estandar que utiliza las librerías de la plataforma.
                    Dim data As DataFirmarIE110 = New DataFirmarIE110(datosencolar.IE110, Certificate)
                    ' The signed message replaces the original in datosencolar, so the service
                    ' call sends the signed version.
                    datosencolar.IE110 = FirmarIE110(data)
                    ' Set after signing, so an exception thrown by FirmarIE110 is reported without
                    ' the AEAT prefix.
                    EnLlamadaAEAT = True
                    'Objeto que se envía al Servicios Web en XML
                    Dim salida As Business.EMCS.IE110_DAA_Cancel_Inter.IE104Tipo = New Business.EMCS.IE110_DAA_Cancel_Inter.IE104Tipo()
                    'El paso de parametros no tiene que ser obligatorio
                    Dim errores As Business.EMCS.IE110_DAA_Cancel_Inter.IE110Tipo1 = entrada.Ie110V1(datosencolar.IE110, salida)
                    ' Reset once the call returns, so an exception while processing the result is
                    ' not blamed on AEAT.
                    EnLlamadaAEAT = False
                    Dim os As New BdgDAAControlEMCS.DataTratarResultadoIE110(IDDAA, NDaa, errores, salida, datosencolar.RutaFicheroProcesado)
                    os.MessageIdentifierExpertis = datosencolar.MessageIdentifier
                    ' On success the returned log is whatever TratarResultadoIE110 produces.
                    Result = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE110, General.LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE110, os)


                Catch ex As Exception
                    ' Error1.MessageError is the AEAT line (only when EnLlamadaAEAT is True)
                    ' followed by the exception message.
                    Dim Error1 As ClassErrors = New ClassErrors()
                    If EnLlamadaAEAT Then
                        Error1.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                    End If
                    Error1.MessageError += ex.Message
                    ' Result is still Nothing here unless the exception came after it was
                    ' assigned.
                    If Result Is Nothing Then Result = New LogProcess()
                    ' Grows Errors by one: with 2 entries the upper bound becomes 2, giving 3
                    ' slots, and index 2 gets the new error.
                    ReDim Preserve Result.Errors(Result.Errors.Count)
                    Result.Errors(Result.Errors.Count - 1) = Error1
                    Dim bdg As BdgDAAControlEMCS = New BdgDAAControlEMCS()
                    ' AddNewForm supplies a table whose row 0 is filled as a failed control record
                    ' for this DAA.
                    Dim dt As DataTable = bdg.AddNewForm()
                    dt.Rows(0)("IDDaaControl") = Guid.NewGuid
                    dt.Rows(0)("IDDaa") = IDDAA
                    ' Fichero and FicheroProcesado both receive the same processed path.
                    dt.Rows(0)("Fichero") = datosencolar.RutaFicheroProcesado
                    dt.Rows(0)("FicheroProcesado") = datosencolar.RutaFicheroProcesado
                    dt.Rows(0)("MessageIdentifierExpertis") = datosencolar.MessageIdentifier
                    ' -1 marks a locally caught failure rather than a code returned by the
                    ' service.
                    dt.Rows(0)("CodigoError") = -1
                    ' Left returns the whole message when it is shorter than LENG_MAX_ERROR,
                    ' otherwise its first LENG_MAX_ERROR characters.
                    dt.Rows(0)("DescError") = Left(Error1.MessageError, LENG_MAX_ERROR)
                    ' This runs inside the Catch, so an exception while saving the row leaves the
                    ' method unhandled.
                    bdg.Update(dt)
                End Try

                ' Returns either the log from TratarResultadoIE110 or the log carrying the caught
                ' error.
                Return Result
            End Function

            ''' <summary>
            ''' Builds the same signature tree as FirmarIE815, step by step, over the IE110
            ''' generated types. It fills data.ObjetoFirmar in place, returns that same object, and
            ''' copies every value from one DataSignature fetch without computing any digest.
            ''' </summary>
            Public Function FirmarIE110(ByVal data As DataFirmarIE110) As Business.EMCS.IE110_DAA_Cancel_Inter.IE110Tipo

                Dim DSignature As DataSignature = New EMCSSecurity().GetDataSignature()

                ' A new SignatureType replaces any earlier signature on the message.
                data.ObjetoFirmar.Signature = New Business.EMCS.IE110_DAA_Cancel_Inter.SignatureType()
                data.ObjetoFirmar.Signature.Id = DSignature.Signature_ID


                'Bloque SignedInfo
                data.ObjetoFirmar.Signature.SignedInfo = New Business.EMCS.IE110_DAA_Cancel_Inter.SignedInfoType()
                data.ObjetoFirmar.Signature.SignedInfo.Id = DSignature.SignedInfo_Id

                data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New Business.EMCS.IE110_DAA_Cancel_Inter.CanonicalizationMethodType()
                data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = DSignature.SignedInfo_CanonicalizationMethod_Algorithm
                data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New Business.EMCS.IE110_DAA_Cancel_Inter.SignatureMethodType()
                data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = DSignature.SignedInfo_SignatureMethod_Algorithm

                data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = DSignature.SignedInfo_SignatureMethod_HMACOutputLength

                'Bloque Reference
                ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(-1)

                Dim ReferenceNuevo As Business.EMCS.IE110_DAA_Cancel_Inter.ReferenceType
                Dim ArrayReference() As Business.EMCS.IE110_DAA_Cancel_Inter.ReferenceType = data.ObjetoFirmar.Signature.SignedInfo.Reference
                ReferenceNuevo = New Business.EMCS.IE110_DAA_Cancel_Inter.ReferenceType
                ' Upper bound 0 after growing from empty: Reference ends with one element, which
                ' must be written back below.
                ReDim Preserve ArrayReference(ArrayReference.Length)
                ArrayReference(ArrayReference.Length - 1) = ReferenceNuevo
                data.ObjetoFirmar.Signature.SignedInfo.Reference = ArrayReference
                ReferenceNuevo.Id = DSignature.SignedInfo_Reference_ID
                ReferenceNuevo.Type = DSignature.SignedInfo_Reference_Type
                ReferenceNuevo.URI = DSignature.SignedInfo_Reference_URI
                '
                'Bloque Transforms
                ReDim ReferenceNuevo.Transforms(-1)
                Dim TransformsNuevo As Business.EMCS.IE110_DAA_Cancel_Inter.TransformType
                Dim ArrayTransforms() As Business.EMCS.IE110_DAA_Cancel_Inter.TransformType = ReferenceNuevo.Transforms


                TransformsNuevo = New Business.EMCS.IE110_DAA_Cancel_Inter.TransformType
                ReDim Preserve ArrayTransforms(ArrayTransforms.Length)
                ' One TransformType is appended and written back to Transforms.
                ArrayTransforms(ArrayTransforms.Length - 1) = TransformsNuevo
                ReferenceNuevo.Transforms = ArrayTransforms

                TransformsNuevo.Algorithm = DSignature.SignedInfo_Reference_Transforms_Algorithm
                ReDim TransformsNuevo.Items(-1)
                Dim ArrayItems() As Object = TransformsNuevo.Items
                ReDim Preserve ArrayItems(ArrayItems.Length)
                ' Items ends with the single Item0 value.
                ArrayItems(ArrayItems.Length - 1) = DSignature.SignedInfo_Reference_Transforms_Item0
                TransformsNuevo.Items = ArrayItems


                'Bloque DigestMethod
                ReferenceNuevo.DigestMethod = New Business.EMCS.IE110_DAA_Cancel_Inter.DigestMethodType()
                ' DigestMethod and DigestValue belong to the single Reference.
                ReferenceNuevo.DigestMethod.Algorithm = DSignature.SignedInfo_Reference_DigestMethod_Algorithm

                'Bloque DigestValue
                ReferenceNuevo.DigestValue = DSignature.SignedInfo_Reference_DigestValue

                'Bloque SignatureValue 
                data.ObjetoFirmar.Signature.SignatureValue = New Business.EMCS.IE110_DAA_Cancel_Inter.SignatureValueType()
                data.ObjetoFirmar.Signature.SignatureValue.Id = DSignature.SignatureValue_ID
                ' SignatureValue is copied, not calculated.
                data.ObjetoFirmar.Signature.SignatureValue.Value = DSignature.SignatureValue_Value

                'Bloque KeyInfo 
                data.ObjetoFirmar.Signature.KeyInfo = New Business.EMCS.IE110_DAA_Cancel_Inter.KeyInfoType
                data.ObjetoFirmar.Signature.KeyInfo.Id = DSignature.KeyInfo_ID
                ' KeyInfo holds the Id and text from DataSignature.
                data.ObjetoFirmar.Signature.KeyInfo.Text = DSignature.KeyInfo_Text

                'Bloque Object 

                ReDim data.ObjetoFirmar.Signature.Object(-1)
                Dim ObjectNuevo As Business.EMCS.IE110_DAA_Cancel_Inter.ObjectType
                Dim ArrayObject() As Business.EMCS.IE110_DAA_Cancel_Inter.ObjectType = data.ObjetoFirmar.Signature.Object
                ObjectNuevo = New Business.EMCS.IE110_DAA_Cancel_Inter.ObjectType
                ReDim Preserve ArrayObject(ArrayObject.Length)
                ArrayObject(ArrayObject.Length - 1) = ObjectNuevo
                ' Object ends with exactly one ObjectType, filled below.
                data.ObjetoFirmar.Signature.Object = ArrayObject

                ObjectNuevo.Encoding = DSignature.ObjectType_Encoding
                ObjectNuevo.Id = DSignature.ObjectType_ID
                ObjectNuevo.MimeType = DSignature.ObjectType_MimeType

                'Bloque Others
                Dim XDoc As XmlDocument = New XmlDocument()

                ' The nodes are created by XDoc but never attached to it; root only ends up in
                ' Any.
                Dim root As XmlNode = XDoc.CreateNode(XmlNodeType.Element, DSignature.XMLRaiz_Name, String.Empty)
                'El elemento que se va a firmar debe incluirse 
                Dim child As XmlNode = XDoc.CreateNode(XmlNodeType.Element, DSignature.XMLData_Name, String.Empty)
                child.InnerText = DSignature.XMLData_InnerText
                root.AppendChild(child)
                ' Empty then grow by one, so Any holds only root.
                ReDim Preserve ObjectNuevo.Any(-1)
                ReDim Preserve ObjectNuevo.Any(ObjectNuevo.Any.Length)
                ObjectNuevo.Any(ObjectNuevo.Any.Length - 1) = root
                ' The returned object is the same instance passed in data.
                Return data.ObjetoFirmar

            End Function

            ''' <summary>
            ''' Follows the same sequence as EnvioCancelacionDAAInterno with IE810 types, but has no
            ''' EnLlamadaAEAT flag: any exception in the Try, including certificate loading and
            ''' signing, gets the AEAT prefix.
            ''' </summary>
            Public Function EnvioCancelacionDAAIntracomunitario(ByVal IDDAA As Guid, ByVal NDaa As String) As LogProcess
                Dim DatosEnvio As DataEnviosDAA = New DataEnviosDAA(IDDAA, NDaa)
                ' As in the internal variant, preparation runs outside the Try and its exceptions
                ' go to the caller.
                Dim datosencolar As BdgDAAControlEMCS.DataDAACancelIntracomunitarioResult = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DataEnviosDAA, BdgDAAControlEMCS.DataDAACancelIntracomunitarioResult)(AddressOf BdgDAAControlEMCS.PrepararMensajeCancelacionDAAIntracomunitario, DatosEnvio)
                Dim Result As LogProcess
                Try
                    'El paso de parametros no tiene que ser obligatorio
                    Dim entrada As Business.EMCS.IE810_DAA_Cancel_Intra.Ie810V32Service = New Business.EMCS.IE810_DAA_Cancel_Intra.Ie810V32Service()
                    entrada.Url = datosencolar.UrlServicio
                    'Cargamos los datos del certificado
                    Dim Certificate As Security.Cryptography.X509Certificates.X509Certificate2 = New EMCSSecurity().GetCertificateX509_2
                    ' The request goes without a client certificate when none is returned.
                    If Certificate IsNot Nothing Then
                        entrada.ClientCertificates.Add(Certificate)
                    End If
                    'La entrada se firma por XMLDigitalSignature, lenguaje estandar que utiliza las librerías de la plataforma.
                    Dim data As DataFirmarIE810 = New DataFirmarIE810(datosencolar.IE810, Certificate)
                    ' The signed IE810 replaces the prepared one before the call.
                    datosencolar.IE810 = FirmarIE810(data)
                    'Objeto que se envía al Servicios Web en XML
                    Dim salida As Business.EMCS.IE810_DAA_Cancel_Intra.CD704AType = New Business.EMCS.IE810_DAA_Cancel_Intra.CD704AType()
                    'El paso de parametros no tiene que ser obligatorio
                    Dim errores As Business.EMCS.IE810_DAA_Cancel_Intra.CD810AType1 = entrada.Ie810V32(datosencolar.IE810, salida)
                    Dim os As New BdgDAAControlEMCS.DataTratarResultadoIE810(IDDAA, NDaa, errores, salida, datosencolar.RutaFicheroProcesado)
                    os.MessageIdentifierExpertis = datosencolar.MessageIdentifier
                    ' On success Result is the log built by TratarResultadoIE810.
                    Result = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of BdgDAAControlEMCS.DataTratarResultadoIE810, General.LogProcess)(AddressOf BdgDAAControlEMCS.TratarResultadoIE810, os)


                Catch ex As Exception
                    Dim Error1 As ClassErrors = New ClassErrors()
                    ' The AEAT line is always prepended here, whatever step failed.
                    Error1.MessageError = ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                    Error1.MessageError += ex.Message
                    If Result Is Nothing Then Result = New LogProcess()
                    ' Appends one error, using the same Count-based growth as the internal
                    ' variant.
                    ReDim Preserve Result.Errors(Result.Errors.Count)
                    Result.Errors(Result.Errors.Count - 1) = Error1
                    Dim bdg As BdgDAAControlEMCS = New BdgDAAControlEMCS()
                    ' Writes a failed control row with the same fields and -1 code as the internal
                    ' variant.
                    Dim dt As DataTable = bdg.AddNewForm()
                    dt.Rows(0)("IDDaaControl") = Guid.NewGuid
                    dt.Rows(0)("IDDaa") = IDDAA
                    dt.Rows(0)("Fichero") = datosencolar.RutaFicheroProcesado
                    dt.Rows(0)("FicheroProcesado") = datosencolar.RutaFicheroProcesado
                    dt.Rows(0)("MessageIdentifierExpertis") = datosencolar.MessageIdentifier
                    dt.Rows(0)("CodigoError") = -1
                    dt.Rows(0)("DescError") = Left(Error1.MessageError, LENG_MAX_ERROR)
                    ' Saving happens inside the Catch, so a failure here propagates.
                    bdg.Update(dt)
                End Try

                ' Returns the service log or the error log.
                Return Result
            End Function


        End Class


End Namespace
