' Sends change-of-destination messages for a DAA to the AEAT web services: IE113 for an internal
' change and IE813 for an intra-community change. It also builds the XML Signature block for
' IE810, IE113 and IE813 message objects. Each Envio method asks a Preparar task for the message
' and the service URL, attaches the client certificate when one is found, and fills the Signature
' block through the matching Firmar method. It then calls the service and passes the reply to a
' Tratar task, which produces the LogProcess. On any exception it appends an error to that
' LogProcess and writes a new DAAControl row. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports System.Xml
Imports System.Xml.Serialization
Imports System.Text


Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataCrearFicherosEMCS
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataTratarResultadoIE815
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataTratarResultadoIE704
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataTratarResultadoIE801
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataTratarResultadoIE810
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataTratarResultadoIE113
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataDAACambioDestinoInternoResult
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataDAACambioDestinoIntracomunitarioResult
Imports Cyrinex.Expertis.Business.EMCS.BdgDAAControlEMCS.DataTratarResultadoIE813


Imports Cyrinex.Expertis.Business.EMCS.BdgFicherosTransEMCS
Imports Cyrinex.Expertis.Business.EMCS.BdgFicherosTransEMCS.DataTranformarXMLaClase

Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography 'Per a la importació de certificats

Imports System.Web.Services.Protocols


Namespace Expertis.Application.ERP.EMCS
    Partial Public Class ServiciosEMCS


        'Debe ser igual a la longitud del campo DescError en el que almacena el error en la tabla de DAAControl 

#Region "Firmar Mensaje"

        ''' <summary>
        ''' Fills the Signature element of data.ObjetoFirmar in place and returns that same object.
        ''' Every attribute and value is copied from one DataSignature, so no digest or signature
        ''' value is computed here. Only the Signature node is replaced; the rest of the message is
        ''' left as it is.
        ''' </summary>
        Public Function FirmarIE810(ByVal data As DataFirmarIE810) As Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.CD810AType

            Dim o As New EMCSSecurity

            ' The single source for every Id, algorithm, digest, signature value and XML name used
            ' below; changing what EMCSSecurity returns changes the whole block.
            Dim ds As DataSignature = o.GetDataSignature

            'Componemos 
            ' Elemento Signature
            data.ObjetoFirmar.Signature = New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.SignatureType
            data.ObjetoFirmar.Signature.Id = ds.Signature_ID

            ' Elemento SignedInfo
            data.ObjetoFirmar.Signature.SignedInfo = New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.SignedInfoType
            data.ObjetoFirmar.Signature.SignedInfo.Id = ds.SignedInfo_Id
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.CanonicalizationMethodType()
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = ds.SignedInfo_CanonicalizationMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.SignatureMethodType()
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = ds.SignedInfo_SignatureMethod_Algorithm
            ' The HMAC output length is copied as given, even when the signature method is not
            ' HMAC-based.
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = ds.SignedInfo_SignatureMethod_HMACOutputLength

            ' Elementos Reference
            'Edición de los elementos Reference
            ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(-1)
            ' Reference was just reset to a zero-length array, so the grow step below always
            ' leaves exactly one Reference: Length 0, ReDim Preserve to upper bound 0, one slot,
            ' filled at index 0.
            With data.ObjetoFirmar.Signature.SignedInfo
                Dim a_Reference() As Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.ReferenceType = .Reference
                Dim o_ReferenceTipo As New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.ReferenceType
                ' ReDim Preserve allocates a new array, so it must be written back to .Reference.
                ' Setting the Id, Type and URI on o_ReferenceTipo afterwards still reaches the
                ' stored element, because the array holds a reference to that same object.
                ReDim Preserve a_Reference(a_Reference.Length) : a_Reference(a_Reference.Length - 1) = o_ReferenceTipo : .Reference = a_Reference
                o_ReferenceTipo.Id = ds.SignedInfo_Reference_ID
                o_ReferenceTipo.Type = ds.SignedInfo_Reference_Type
                o_ReferenceTipo.URI = ds.SignedInfo_Reference_URI

                ' Elementos Transform
                'Edición de los elementos Transform
                ReDim o_ReferenceTipo.Transforms(-1)
                ' The same reset-then-grow pattern gives exactly one Transform inside the
                ' Reference.
                With o_ReferenceTipo
                    Dim a_Transforms() As Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.TransformType = .Transforms
                    Dim o_TransformTipo As New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.TransformType
                    ReDim Preserve a_Transforms(a_Transforms.Length) : a_Transforms(a_Transforms.Length - 1) = o_TransformTipo : .Transforms = a_Transforms
                    o_TransformTipo.Algorithm = ds.SignedInfo_Reference_Transforms_Algorithm

                    'Elementos del tipo Transform
                    ReDim o_TransformTipo.Items(-1)
                    Dim a_Items() As Object = o_TransformTipo.Items
                    ' Items is reset and then grown to one element, so the Transform carries only
                    ' ds.SignedInfo_Reference_Transforms_Item0.
                    ReDim Preserve a_Items(a_Items.Length) : a_Items(a_Items.Length - 1) = ds.SignedInfo_Reference_Transforms_Item0 : o_TransformTipo.Items = a_Items

                    ' Final del nodo Transforms

                End With

                ' Resto de datos del elemento Reference
                o_ReferenceTipo.DigestMethod = New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.DigestMethodType()
                o_ReferenceTipo.DigestMethod.Algorithm = ds.SignedInfo_Reference_DigestMethod_Algorithm
                ' The digest is taken as supplied rather than calculated over this message's
                ' content.
                o_ReferenceTipo.DigestValue = ds.SignedInfo_Reference_DigestValue

            End With

            ' Final del nodo SignedInfo

            ' Elemento SignatureValue
            data.ObjetoFirmar.Signature.SignatureValue = New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.SignatureValueType()
            data.ObjetoFirmar.Signature.SignatureValue.Id = ds.SignatureValue_ID
            ' The signature value is likewise copied from DataSignature.
            data.ObjetoFirmar.Signature.SignatureValue.Value = ds.SignatureValue_Value

            ' Elemento KeyInfo
            data.ObjetoFirmar.Signature.KeyInfo = New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.KeyInfoType()
            data.ObjetoFirmar.Signature.KeyInfo.Id = ds.KeyInfo_ID
            ' KeyInfo gets only an Id and a text value; the certificate passed in data is not
            ' added here.
            data.ObjetoFirmar.Signature.KeyInfo.Text = ds.KeyInfo_Text

            'Elemento Object.
            ReDim data.ObjetoFirmar.Signature.Object(-1)
            ' The Object array is reset and grown to one ObjectType, following the same write-back
            ' rule as the Reference array.
            With data.ObjetoFirmar.Signature
                Dim a_Object() As Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.ObjectType = .Object
                Dim o_ObjetctTipeo As New Cyrinex.Expertis.Business.EMCS.IE810_DAA_Cancel_Intra.ObjectType
                ReDim Preserve a_Object(a_Object.Length) : a_Object(a_Object.Length - 1) = o_ObjetctTipeo : .Object = a_Object

                ' Contenido variable del en cada documento, definido por la clase que implementa el interfaz.

                ' Atributos del elemento
                o_ObjetctTipeo.Encoding = ds.ObjectType_Encoding
                o_ObjetctTipeo.Id = ds.ObjectType_ID
                ' Encoding, Id and MimeType all come from DataSignature.
                o_ObjetctTipeo.MimeType = ds.ObjectType_MimeType

                ' Elementos del elemento Object

                Dim doc As New System.Xml.XmlDocument
                ' Definición del elemento "raiz" del contenido (En este caso de ejemplo <ExampleXML>)
                Dim xml_raiz As XmlNode = doc.CreateNode(System.Xml.XmlNodeType.Element, ds.XMLRaiz_Name, String.Empty)

                ' Definianmos un elemento dentro de la raiz definida (En este caso de ejemplo <Data>) 
                Dim xml_Data As XmlNode = doc.CreateNode(XmlNodeType.Element, ds.XMLData_Name, String.Empty)
                ' Builds a root element with one child holding the text from DataSignature, both
                ' created with an empty namespace URI. The nodes belong to doc but are never
                ' appended to it.
                xml_Data.InnerText = ds.XMLData_InnerText
                xml_raiz.AppendChild(xml_Data)

                With o_ObjetctTipeo
                    ' Empties .Any and grows it to one slot, so Any ends up holding only the root
                    ' node, whatever it contained before.
                    ReDim Preserve .Any(-1) : ReDim Preserve .Any(.Any.Length) : .Any(.Any.Length - 1) = xml_raiz
                End With

            End With

            ' Agregamos
            Return data.ObjetoFirmar
        End Function


#End Region

#Region "Envío Cambio Destino DAA Interno"

        ''' <summary>
        ''' Sends an internal change of destination (IE113) for the DAA and returns the LogProcess
        ''' from the result handler. On failure it returns a LogProcess carrying the error.
        ''' </summary>
        Public Function EnvioCambioDestinoDAAInterno(ByVal IDDAA As Guid, ByVal NDaa As String) As Cyrinex.Expertis.Business.General.LogProcess
            Dim o As New Business.EMCS.DataEnviosDAA(IDDAA, NDaa)
            ' Preparation runs outside the Try, so an exception here reaches the caller directly
            ' and no DAAControl error row is written.
            Dim resultSend As DataDAACambioDestinoInternoResult = Engine.UI.ExpertisApp.ExecuteTask(Of Business.EMCS.DataEnviosDAA, DataDAACambioDestinoInternoResult)(AddressOf PrepararMensajeCambioDestinoDAAInterno, o)

            Dim result As Business.General.LogProcess

            ' Marks whether the failure came from the AEAT call. It is True only between setting
            ' it just before Ie113V1 and clearing it right after. Errors during certificate
            ' lookup, signing or result handling leave it False.
            Dim errorProduccido As Boolean

            Try
                ' Creación del servicio
                Dim servicio As New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.Ie113V1Service
                ' The endpoint comes from preparation, not from the proxy's default URL.
                servicio.Url = resultSend.UrlServicio

                'Obtención del certificado del servidor
                Dim certificado As System.Security.Cryptography.X509Certificates.X509Certificate2 = New EMCSSecurity().GetCertificateX509_2
                ' With no certificate the request goes out without a client certificate, and
                ' Nothing is passed on to the signing data.
                If Not certificado Is Nothing Then servicio.ClientCertificates.Add(certificado)

                ' Firmamos el mensaje
                Dim DatosIE113 As New DataFirmarIE113(resultSend.IE113, certificado)
                ' Signing must come before the send; FirmarIE113 returns the same object with its
                ' Signature filled in.
                resultSend.IE113 = FirmarIE113(DatosIE113)

                errorProduccido = True
                ' Enviamos el documento.
                Dim ie104 As New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.IE104Tipo
                Dim IE113Result As Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.IE113Tipo1
                ' ie104 is created beforehand and passed to the call, then handed to the result
                ' handler along with the IE113 reply.
                IE113Result = servicio.Ie113V1(resultSend.IE113, ie104)
                errorProduccido = False

                ' Tratamos el resultado positivo 
                Dim dataTratar As New DataTratarResultadoIE113(IDDAA, NDaa, IE113Result, ie104, resultSend.RutaFicheroProcesado)
                ' Carries the message identifier from preparation into the handler's data.
                dataTratar.MessageIdentifierExpertis = resultSend.MessageIdentifier
                ' The result handler runs as an application task; its LogProcess is the method's
                ' result on success.
                result = Engine.UI.ExpertisApp.ExecuteTask(Of DataTratarResultadoIE113, Business.General.LogProcess)(AddressOf TratarResultadoIE113, dataTratar)

            Catch ex As Exception

                Dim objError As New Business.General.ClassErrors
                ' The AEAT prefix and line break are added only when the service call itself
                ' failed. Otherwise the message is the bare exception text.
                If errorProduccido = True Then objError.MessageError = Engine.UI.ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                objError.MessageError &= ex.Message

                ' Creates the LogProcess when the failure happened before the handler returned
                ' one.
                If IsNothing(result) Then result = New Business.General.LogProcess
                ' Grows Errors by one slot and stores the new error last. Example: with no
                ' entries, the array is resized to upper bound 0 and the error goes to index 0.
                ReDim Preserve result.Errors(result.Errors.Count)
                result.Errors(result.Errors.Count - 1) = objError

                'GUARDAR EL ERROR EN DAACONTROL
                Dim o_businessHelper As New Business.EMCS.BdgDAAControlEMCS
                ' AddNewForm supplies a table whose first row is filled in. Each failed attempt
                ' therefore adds one new DAAControl row under a fresh Guid.
                Dim DataDaaControl As DataTable = o_businessHelper.AddNewForm
                DataDaaControl.Rows(0).Item("IDDaaControl") = Guid.NewGuid
                DataDaaControl.Rows(0).Item("IDDaa") = IDDAA
                ' Both file columns get the same processed-file path from preparation.
                DataDaaControl.Rows(0).Item("Fichero") = resultSend.RutaFicheroProcesado
                DataDaaControl.Rows(0).Item("FicheroProcesado") = resultSend.RutaFicheroProcesado
                DataDaaControl.Rows(0).Item("MessageIdentifierExpertis") = resultSend.MessageIdentifier
                ' The error code is -1 whatever the exception was.
                DataDaaControl.Rows(0).Item("CodigoError") = -1
                ' Left keeps at most LENG_MAX_ERROR characters, so a longer message, including the
                ' AEAT prefix, is cut to that length. A shorter one is stored whole.
                DataDaaControl.Rows(0).Item("DescError") = Left(objError.MessageError, LENG_MAX_ERROR)

                ' The error row is saved before the method returns. An exception in this save is
                ' not caught here and goes to the caller.
                o_businessHelper.Update(DataDaaControl)

            End Try

            ' Returns the handler's log on success or the log carrying the appended error.
            Return result
        End Function

#Region "Firmar Mensaje"

        ''' <summary>
        ''' Builds the Signature block for an IE113 message, mirroring FirmarIE810 step for step but
        ''' with the IE113 namespace types. A change to one builder's layout must be repeated in the
        ''' others to keep the messages alike.
        ''' </summary>
        Public Function FirmarIE113(ByVal data As DataFirmarIE113) As Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.IE113Tipo

            Dim o As New EMCSSecurity

            ' As in FirmarIE810, every value written below comes from this DataSignature.
            Dim ds As DataSignature = o.GetDataSignature

            'Componemos 
            ' Elemento Signature
            data.ObjetoFirmar.Signature = New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.SignatureType
            data.ObjetoFirmar.Signature.Id = ds.Signature_ID

            ' Elemento SignedInfo
            data.ObjetoFirmar.Signature.SignedInfo = New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.SignedInfoType
            data.ObjetoFirmar.Signature.SignedInfo.Id = ds.SignedInfo_Id
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod = New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.CanonicalizationMethodType()
            data.ObjetoFirmar.Signature.SignedInfo.CanonicalizationMethod.Algorithm = ds.SignedInfo_CanonicalizationMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod = New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.SignatureMethodType()
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.Algorithm = ds.SignedInfo_SignatureMethod_Algorithm
            data.ObjetoFirmar.Signature.SignedInfo.SignatureMethod.HMACOutputLength = ds.SignedInfo_SignatureMethod_HMACOutputLength

            ' Elementos Reference
            'Edición de los elementos Reference
            ReDim data.ObjetoFirmar.Signature.SignedInfo.Reference(-1)
            With data.ObjetoFirmar.Signature.SignedInfo
                Dim a_Reference() As Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.ReferenceType = .Reference
                Dim o_ReferenceTipo As New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.ReferenceType
                ' The reset-then-grow steps leave exactly one Reference. The new array must be
                ' assigned back because ReDim Preserve replaces it.
                ReDim Preserve a_Reference(a_Reference.Length) : a_Reference(a_Reference.Length - 1) = o_ReferenceTipo : .Reference = a_Reference
                o_ReferenceTipo.Id = ds.SignedInfo_Reference_ID
                o_ReferenceTipo.Type = ds.SignedInfo_Reference_Type
                o_ReferenceTipo.URI = ds.SignedInfo_Reference_URI

                ' Elementos Transform
                'Edición de los elementos Transform
                ReDim o_ReferenceTipo.Transforms(-1)
                With o_ReferenceTipo
                    Dim a_Transforms() As Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.TransformType = .Transforms
                    Dim o_TransformTipo As New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.TransformType
                    ReDim Preserve a_Transforms(a_Transforms.Length) : a_Transforms(a_Transforms.Length - 1) = o_TransformTipo : .Transforms = a_Transforms
                    o_TransformTipo.Algorithm = ds.SignedInfo_Reference_Transforms_Algorithm

                    'Elementos del tipo Transform
                    ReDim o_TransformTipo.Items(-1)
                    Dim a_Items() As Object = o_TransformTipo.Items
                    ' One Transform carrying one item, the same as in the IE810 builder.
                    ReDim Preserve a_Items(a_Items.Length) : a_Items(a_Items.Length - 1) = ds.SignedInfo_Reference_Transforms_Item0 : o_TransformTipo.Items = a_Items

                    ' Final del nodo Transforms

                End With

                ' Resto de datos del elemento Reference
                o_ReferenceTipo.DigestMethod = New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.DigestMethodType()
                o_ReferenceTipo.DigestMethod.Algorithm = ds.SignedInfo_Reference_DigestMethod_Algorithm
                o_ReferenceTipo.DigestValue = ds.SignedInfo_Reference_DigestValue

            End With

            ' Final del nodo SignedInfo

            ' Elemento SignatureValue
            data.ObjetoFirmar.Signature.SignatureValue = New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.SignatureValueType()
            data.ObjetoFirmar.Signature.SignatureValue.Id = ds.SignatureValue_ID
            data.ObjetoFirmar.Signature.SignatureValue.Value = ds.SignatureValue_Value

            ' Elemento KeyInfo
            data.ObjetoFirmar.Signature.KeyInfo = New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.KeyInfoType()
            data.ObjetoFirmar.Signature.KeyInfo.Id = ds.KeyInfo_ID
            data.ObjetoFirmar.Signature.KeyInfo.Text = ds.KeyInfo_Text

            'Elemento Object.
            ReDim data.ObjetoFirmar.Signature.Object(-1)
            With data.ObjetoFirmar.Signature
                Dim a_Object() As Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.ObjectType = .Object
                Dim o_ObjetctTipeo As New Cyrinex.Expertis.Business.EMCS.IE113_DAA_CambioDest_Inter.ObjectType
                ' One ObjectType is added to the freshly emptied Object array.
                ReDim Preserve a_Object(a_Object.Length) : a_Object(a_Object.Length - 1) = o_ObjetctTipeo : .Object = a_Object

                ' Contenido variable del en cada documento, definido por la clase que implementa el interfaz.

                ' Atributos del elemento
                o_ObjetctTipeo.Encoding = ds.ObjectType_Encoding
                o_ObjetctTipeo.Id = ds.ObjectType_ID
                o_ObjetctTipeo.MimeType = ds.ObjectType_MimeType

                ' Elementos del elemento Object

                Dim doc As New System.Xml.XmlDocument
                ' Definición del elemento "raiz" del contenido (En este caso de ejemplo <ExampleXML>)
                Dim xml_raiz As XmlNode = doc.CreateNode(System.Xml.XmlNodeType.Element, ds.XMLRaiz_Name, String.Empty)

                ' Definianmos un elemento dentro de la raiz definida (En este caso de ejemplo <Data>) 
                Dim xml_Data As XmlNode = doc.CreateNode(XmlNodeType.Element, ds.XMLData_Name, String.Empty)
                ' Root and child element names and the text come from DataSignature, created with
                ' no namespace.
                xml_Data.InnerText = ds.XMLData_InnerText
                xml_raiz.AppendChild(xml_Data)

                With o_ObjetctTipeo
                    ' Any is emptied and then holds the root node alone.
                    ReDim Preserve .Any(-1) : ReDim Preserve .Any(.Any.Length) : .Any(.Any.Length - 1) = xml_raiz
                End With

            End With

            ' Agregamos
            Return data.ObjetoFirmar
        End Function


#End Region


#End Region

#Region "Envio Cambio Destino DAA a Intracomunitario"

        ''' <summary>
        ''' Sends an intra-community change of destination (IE813). The flow matches the internal
        ''' send, except that every caught error is reported as an AEAT error.
        ''' </summary>
        Public Function EnvioCambioDestinoDAAIntracomunitario(ByVal IDDAA As Guid, ByVal NDaa As String) As Cyrinex.Expertis.Business.General.LogProcess
            Dim o As New Business.EMCS.DataEnviosDAA(IDDAA, NDaa)
            ' As in the internal send, a failure during preparation is not caught here and writes
            ' no DAAControl row.
            Dim resultSend As DataDAACambioDestinoIntracomunitarioResult = Engine.UI.ExpertisApp.ExecuteTask(Of Business.EMCS.DataEnviosDAA, DataDAACambioDestinoIntracomunitarioResult)(AddressOf PrepararMensajeCambioDestinoDAAIntracomunitario, o)

            Dim result As Business.General.LogProcess
            Try
                ' Creación del servicio
                Dim servicio As New Cyrinex.Expertis.Business.EMCS.IE813_DAA_CambioDest_Intra.Ie813V32Service
                servicio.Url = resultSend.UrlServicio

                'Obtención del certificado del servidor
                Dim certificado As System.Security.Cryptography.X509Certificates.X509Certificate2 = New EMCSSecurity().GetCertificateX509_2
                ' The client certificate is added only when one is found; the same value, possibly
                ' Nothing, goes into the signing data.
                If Not certificado Is Nothing Then servicio.ClientCertificates.Add(certificado)

                ' Firmamos el mensaje
                Dim DatosIE813 As New DataFirmarIE813(resultSend.IE813, certificado)
                ' The message must be signed before Ie813V32 is called.
                resultSend.IE813 = FirmarIE813(DatosIE813)

                ' Enviamos el documento.
                Dim cd704 As New Cyrinex.Expertis.Business.EMCS.IE813_DAA_CambioDest_Intra.CD704AType
                Dim IE813Result As Cyrinex.Expertis.Business.EMCS.IE813_DAA_CambioDest_Intra.CD813AType1
                ' cd704 is created beforehand, passed to the call, and then handed to the result
                ' handler together with the IE813 reply.
                IE813Result = servicio.Ie813V32(resultSend.IE813, cd704)

                ' Tratamos el resultado positivo 
                Dim Datos As New DataTratarResultadoIE813(IDDAA, NDaa, IE813Result, cd704, resultSend.RutaFicheroProcesado)
                Datos.MessageIdentifierExpertis = resultSend.MessageIdentifier
                ' Tags the handler data with the preparation's message identifier and runs the
                ' IE813 result handler as an application task.
                result = Engine.UI.ExpertisApp.ExecuteTask(Of DataTratarResultadoIE813, Business.General.LogProcess)(AddressOf TratarResultadoIE813, Datos)

            Catch ex As Exception

                Dim objError As New Business.General.ClassErrors
                ' Unlike the internal send, the AEAT prefix is always added, even when the failure
                ' came from certificate lookup, signing or result handling.
                objError.MessageError = Engine.UI.ExpertisApp.Traslate("Ha ocurrido un error en el sistema de AEAT.") & vbCrLf
                objError.MessageError &= ex.Message

                ' Creates the LogProcess when none came back from the handler, then appends the
                ' error as the last entry.
                If IsNothing(result) Then result = New Business.General.LogProcess
                ReDim Preserve result.Errors(result.Errors.Count)
                result.Errors(result.Errors.Count - 1) = objError

                'GUARDAR EL ERROR EN DAACONTROL
                Dim o_businessHelper As New Business.EMCS.BdgDAAControlEMCS
                ' Writes one new DAAControl row per failure, with the same columns and the -1 code
                ' as the internal send.
                Dim DataDaaControl As DataTable = o_businessHelper.AddNewForm
                DataDaaControl.Rows(0).Item("IDDaaControl") = Guid.NewGuid
                DataDaaControl.Rows(0).Item("IDDaa") = IDDAA
                DataDaaControl.Rows(0).Item("Fichero") = resultSend.RutaFicheroProcesado
                DataDaaControl.Rows(0).Item("FicheroProcesado") = resultSend.RutaFicheroProcesado
                DataDaaControl.Rows(0).Item("MessageIdentifierExpertis") = resultSend.MessageIdentifier
                DataDaaControl.Rows(0).Item("CodigoError") = -1
                ' The stored description is cut to LENG_MAX_ERROR characters, prefix included.
                DataDaaControl.Rows(0).Item("DescError") = Left(objError.MessageError, LENG_MAX_ERROR)

                o_businessHelper.Update(DataDaaControl)
            End Try

            ' Returns the handler's log, or the log carrying the error after a failure.
            Return result
        End Function


#End Region


    End Class
End Namespace
