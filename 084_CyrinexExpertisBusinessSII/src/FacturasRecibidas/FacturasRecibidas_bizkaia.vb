' Maps SII query messages to and from XML through XmlSerializer: the record classes receive the
' rows of a query response, while the filter and header classes build the request. Each class only
' holds fields behind pass-through properties, and the serializer writes elements in declaration
' order, omits reference members left Nothing, and sets each Specified flag when its element is
' read. Identifier, asset and header types sit in the SuministroInformacion namespace, response
' records and their status blocks in RespuestaConsultaLR, and the payments filter in ConsultaLR.
' Option Compare Text makes string = and < in this file case-insensitive; it does not change
' XmlSerializer, which matches element names exactly.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas
    Namespace bizkaia

        ''' <summary>
        ''' One record of a query response on intra-community operations, read from the
        ''' RespuestaConsultaLR namespace. Any child element absent from the response leaves its
        ''' property Nothing. XmlSerializer skips unknown elements by default rather than failing,
        ''' so a namespace mismatch shows up as empty properties, not as an exception.
        ''' </summary>
        <System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
        Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

            ''' <summary>
            ''' Key of this row; Nothing after reading when the response row lacks IDFactura, so
            ''' test it before reaching into NumSerieFacturaEmisor or the issuer.
            ''' </summary>
            Private iDFacturaField As IDFacturaComunitariaType

            ''' <summary>
            ''' Detail block of the operation; its element name DatosDetOperIntracomunitarias comes
            ''' from the property name, since no XmlElement attribute renames it.
            ''' </summary>
            Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

            ''' <summary>
            ''' The intra-community record uses DatosPresentacion2Type and EstadoFactura2Type, not
            ''' the status type of the received and issued records. These are different classes, so
            ''' status values cannot be assigned across them.
            ''' </summary>
            Private datosPresentacionField As DatosPresentacion2Type

            ''' <summary>
            ''' Written after DatosPresentacion because of declaration order; on reading,
            ''' XmlSerializer without explicit Order attributes still fills it if the response
            ''' places it elsewhere among the siblings.
            ''' </summary>
            Private estadoFacturaField As EstadoFactura2Type

            Public Property IDFactura() As IDFacturaComunitariaType
                Get
                    ' Returns the stored reference itself, so editing the returned object changes
                    ' this record as well.
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaComunitariaType)
                    ' Accepts Nothing, in which case a later Serialize leaves IDFactura out of the
                    ' written record.
                    Me.iDFacturaField = value
                End Set
            End Property

            Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
                Get
                    Return Me.datosDetOperIntracomunitariasField
                End Get
                Set(ByVal value As RespuestaDetOperIntracomunitariaType)
                    Me.datosDetOperIntracomunitariasField = value
                End Set
            End Property

            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            Public Property EstadoFactura() As EstadoFactura2Type
                Get
                    Return Me.estadoFacturaField
                End Get
                Set(ByVal value As EstadoFactura2Type)
                    Me.estadoFacturaField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Invoice identifier whose issuer carries a name plus either an NIF or an IDOtro. It is
        ''' shared by the intra-community and investment-goods records.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class IDFacturaComunitariaType

            ''' <summary>
            ''' Nothing omits the whole IDEmisorFactura element; when set, its NombreRazon and NIF
            ''' or IDOtro are written inside it in the SuministroInformacion namespace.
            ''' </summary>
            Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura

            ''' <summary>
            ''' Series and number kept exactly as given; nothing in this class trims, pads or
            ''' changes the case of it.
            ''' </summary>
            Private numSerieFacturaEmisorField As String

            ''' <summary>
            ''' The issue date is text rather than DateTime, so whatever format the caller puts here
            ''' is what the XML carries, with no culture or time zone applied.
            ''' </summary>
            Private fechaExpedicionFacturaEmisorField As String

            Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
                Get
                    Return Me.iDEmisorFacturaField
                End Get
                Set(ByVal value As IDFacturaComunitariaTypeIDEmisorFactura)
                    Me.iDEmisorFacturaField = value
                End Set
            End Property

            Public Property NumSerieFacturaEmisor() As String
                Get
                    Return Me.numSerieFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.numSerieFacturaEmisorField = value
                End Set
            End Property

            Public Property FechaExpedicionFacturaEmisor() As String
                Get
                    Return Me.fechaExpedicionFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.fechaExpedicionFacturaEmisorField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Inline content of IDEmisorFactura. NombreRazon is written before the NIF/IDOtro choice
        ''' because that is the declaration order.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class IDFacturaComunitariaTypeIDEmisorFactura

            ''' <summary>
            ''' Written first inside IDEmisorFactura; leaving it Nothing drops this element but
            ''' still writes the NIF or IDOtro that follows.
            ''' </summary>
            Private nombreRazonField As String

            ''' <summary>
            ''' Holds either a String or an IDOtroType boxed as Object; which element appears
            ''' depends only on the type stored here.
            ''' </summary>
            Private itemField As Object

            Public Property NombreRazon() As String
                Get
                    Return Me.nombreRazonField
                End Get
                Set(ByVal value As String)
                    Me.nombreRazonField = value
                End Set
            End Property

            ''' <summary>
            ''' Schema choice: the element name follows the runtime type of the value. A String is
            ''' written as NIF and an IDOtroType as IDOtro. Any other type, such as an Integer,
            ''' makes Serialize throw InvalidOperationException. Nothing writes neither element.
            ''' After reading, test TypeOf Item Is String to know which one arrived.
            ''' </summary>
            <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
             System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
            Public Property Item() As Object
                Get
                    ' A caller expecting an IDOtroType must cast, and DirectCast throws
                    ' InvalidCastException when a NIF String arrived instead.
                    Return Me.itemField
                End Get
                Set(ByVal value As Object)
                    ' Accepts any object without checking, so a wrong type only fails later,
                    ' inside Serialize, far from this assignment.
                    Me.itemField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Investment-goods record of a query response. It uses the same identifier, presentation
        ''' and status types as the intra-community record, with BienDeInversionType in the middle.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Public Class RegistroRespuestaConsultaBienesType

            ''' <summary>
            ''' Key of the investment-goods invoice; Nothing when the response row lacks IDFactura,
            ''' so test it before reading NumSerieFacturaEmisor.
            ''' </summary>
            Private iDFacturaField As IDFacturaComunitariaType

            ''' <summary>
            ''' Element named DatosBienInversion after the property; its values need parsing by the
            ''' caller before any arithmetic on prorrata or regularization figures.
            ''' </summary>
            Private datosBienInversionField As BienDeInversionType

            ''' <summary>
            ''' Presentation data of the row; the same DatosPresentacion2Type appears in the other
            ''' three records, so one reader method can handle all of them.
            ''' </summary>
            Private datosPresentacionField As DatosPresentacion2Type

            ''' <summary>
            ''' Status in the EstadoFactura2Type form; unlike the received and issued records, no
            ''' DatosDescuadreContraparte follows it.
            ''' </summary>
            Private estadoFacturaField As EstadoFactura2Type

            Public Property IDFactura() As IDFacturaComunitariaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaComunitariaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            Public Property DatosBienInversion() As BienDeInversionType
                Get
                    Return Me.datosBienInversionField
                End Get
                Set(ByVal value As BienDeInversionType)
                    Me.datosBienInversionField = value
                End Set
            End Property

            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            Public Property EstadoFactura() As EstadoFactura2Type
                Get
                    Return Me.estadoFacturaField
                End Get
                Set(ByVal value As EstadoFactura2Type)
                    Me.estadoFacturaField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Every value here is text, including the date and the prorrata. Nothing is parsed on read
        ''' or formatted on write. A culture-dependent ToString, for example one using a comma as
        ''' decimal separator, is sent exactly as produced.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class BienDeInversionType

            ''' <summary>
            ''' First element written in the asset block; the serializer leaves it out when Nothing.
            ''' </summary>
            Private identificacionBienField As String

            ''' <summary>
            ''' Start-of-use date as text; a value built with DateTime.ToString without arguments
            ''' follows the current culture, so pass a format and culture when filling it.
            ''' </summary>
            Private fechaInicioUtilizacionField As String

            ''' <summary>
            ''' Parse it back with an explicit culture such as CultureInfo.InvariantCulture; the
            ''' current culture may not use a period as decimal separator and can read the text as
            ''' another number or reject it.
            ''' </summary>
            Private prorrataAnualDefinitivaField As String

            ''' <summary>
            ''' Nothing and an empty string differ on write: Nothing omits the element, while an
            ''' empty string writes an empty element.
            ''' </summary>
            Private regularizacionAnualDeduccionField As String

            ''' <summary>
            ''' Independent of IdentificacionBien; nothing in this class links or checks the two
            ''' against each other.
            ''' </summary>
            Private identificacionEntregaField As String

            ''' <summary>
            ''' No sign or range is enforced, so a negative or malformed value passes through to the
            ''' XML unchanged.
            ''' </summary>
            Private regularizacionDeduccionEfectuadaField As String

            ''' <summary>
            ''' External reference passed through untouched; no length limit is applied in this
            ''' class.
            ''' </summary>
            Private refExternaField As String

            ''' <summary>
            ''' Stored as String, so leading zeros survive: "000123" is written exactly as given and
            ''' not turned into 123.
            ''' </summary>
            Private numRegistroAcuerdoFacturacionField As String

            ''' <summary>
            ''' Nothing omits it; an instance writes the PersonaFisicaJuridicaUnicaESType content as
            ''' the last child of the asset block, following declaration order.
            ''' </summary>
            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

            Public Property IdentificacionBien() As String
                Get
                    Return Me.identificacionBienField
                End Get
                Set(ByVal value As String)
                    Me.identificacionBienField = value
                End Set
            End Property

            Public Property FechaInicioUtilizacion() As String
                Get
                    Return Me.fechaInicioUtilizacionField
                End Get
                Set(ByVal value As String)
                    Me.fechaInicioUtilizacionField = value
                End Set
            End Property

            Public Property ProrrataAnualDefinitiva() As String
                Get
                    Return Me.prorrataAnualDefinitivaField
                End Get
                Set(ByVal value As String)
                    Me.prorrataAnualDefinitivaField = value
                End Set
            End Property

            Public Property RegularizacionAnualDeduccion() As String
                Get
                    Return Me.regularizacionAnualDeduccionField
                End Get
                Set(ByVal value As String)
                    Me.regularizacionAnualDeduccionField = value
                End Set
            End Property

            Public Property IdentificacionEntrega() As String
                Get
                    Return Me.identificacionEntregaField
                End Get
                Set(ByVal value As String)
                    Me.identificacionEntregaField = value
                End Set
            End Property

            Public Property RegularizacionDeduccionEfectuada() As String
                Get
                    Return Me.regularizacionDeduccionEfectuadaField
                End Get
                Set(ByVal value As String)
                    Me.regularizacionDeduccionEfectuadaField = value
                End Set
            End Property

            Public Property RefExterna() As String
                Get
                    Return Me.refExternaField
                End Get
                Set(ByVal value As String)
                    Me.refExternaField = value
                End Set
            End Property

            Public Property NumRegistroAcuerdoFacturacion() As String
                Get
                    Return Me.numRegistroAcuerdoFacturacionField
                End Get
                Set(ByVal value As String)
                    Me.numRegistroAcuerdoFacturacionField = value
                End Set
            End Property

            Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
                Get
                    Return Me.entidadSucedidaField
                End Get
                Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                    Me.entidadSucedidaField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Received-invoice record. Unlike the intra-community and investment-goods records, it
        ''' uses EstadoFacturaType and may carry DatosDescuadreContraparte.
        ''' </summary>
        <System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
        Public Class RegistroRespuestaConsultaRecibidasType

            ''' <summary>
            ''' Received-invoice key in IDFacturaRecibidaType, a different class from the
            ''' IDFacturaRecibidaNombreBCType that LRFiltroPagosType takes as its IDFactura.
            ''' </summary>
            Private iDFacturaField As IDFacturaRecibidaType

            ''' <summary>
            ''' Invoice data as the response returns it; Nothing when the row carries no
            ''' DatosFacturaRecibida element.
            ''' </summary>
            Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

            Private datosPresentacionField As DatosPresentacion2Type

            ''' <summary>
            ''' Declared before DatosDescuadreContraparte, so on write the status block precedes the
            ''' mismatch block.
            ''' </summary>
            Private estadoFacturaField As EstadoFacturaType

            ''' <summary>
            ''' Nothing when the response has no mismatch block; check for Nothing before reading
            ''' its sums.
            ''' </summary>
            Private datosDescuadreContraparteField As DatosDescuadreContraparteType

            ''' <summary>
            ''' Nothing when IDFactura was absent from the row; otherwise the object the serializer
            ''' created while reading it.
            ''' </summary>
            Public Property IDFactura() As IDFacturaRecibidaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaRecibidaType)
                    Me.iDFacturaField = value
                End Set
            End Property

            Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
                Get
                    Return Me.datosFacturaRecibidaField
                End Get
                Set(ByVal value As FacturaRespuestaRecibidaType)
                    Me.datosFacturaRecibidaField = value
                End Set
            End Property

            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            Public Property EstadoFactura() As EstadoFacturaType
                Get
                    Return Me.estadoFacturaField
                End Get
                Set(ByVal value As EstadoFacturaType)
                    Me.estadoFacturaField = value
                End Set
            End Property

            Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
                Get
                    Return Me.datosDescuadreContraparteField
                End Get
                Set(ByVal value As DatosDescuadreContraparteType)
                    Me.datosDescuadreContraparteField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Status block shared by received and issued records. The timestamps are kept as the raw
        ''' text from the response.
        ''' </summary>
        <System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
        Public Class EstadoFacturaType

            ''' <summary>
            ''' Holds its type's default until the serializer reads an EstadoCuadre element, at
            ''' which point estadoCuadreFieldSpecified is also set True.
            ''' </summary>
            Private estadoCuadreField As EstadoCuadreType

            ''' <summary>
            ''' Companion flag the serializer finds through the EstadoCuadreSpecified name; on
            ''' write, False leaves EstadoCuadre out even when it holds a value.
            ''' </summary>
            Private estadoCuadreFieldSpecified As Boolean

            ''' <summary>
            ''' Timestamp kept as text; converting it to DateTime is up to the caller and needs the
            ''' exact format the response used.
            ''' </summary>
            Private timestampEstadoCuadreField As String

            ''' <summary>
            ''' Comparing two of these timestamps as strings orders them correctly only when both
            ''' use the same fixed-width format.
            ''' </summary>
            Private timestampUltimaModificacionField As String

            ''' <summary>
            ''' Unlike EstadoCuadre it has no Specified companion, so whether the element was
            ''' present in the response is not recorded separately.
            ''' </summary>
            Private estadoRegistroField As EstadoRegistroSIIType1

            ''' <summary>
            ''' Nothing when the response has no CodigoErrorRegistro element, which is distinct from
            ''' a code of zero.
            ''' </summary>
            Private codigoErrorRegistroField As String

            ''' <summary>
            ''' Free text from the response, kept beside the code; nothing in this class ties the
            ''' two together or checks that both are present.
            ''' </summary>
            Private descripcionErrorRegistroField As String

            Public Property EstadoCuadre() As EstadoCuadreType
                Get
                    Return Me.estadoCuadreField
                End Get
                Set(ByVal value As EstadoCuadreType)
                    Me.estadoCuadreField = value
                End Set
            End Property

            ''' <summary>
            ''' This is True only when the response contained EstadoCuadre. When it is False,
            ''' EstadoCuadre holds its type's default rather than a value read from the response, so
            ''' test this flag first.
            ''' </summary>
            <System.Xml.Serialization.XmlIgnoreAttribute()> _
            Public Property EstadoCuadreSpecified() As Boolean
                Get
                    Return Me.estadoCuadreFieldSpecified
                End Get
                Set(ByVal value As Boolean)
                    ' Writing False after a read makes a later Serialize drop EstadoCuadre, even
                    ' though its value still sits in estadoCuadreField.
                    Me.estadoCuadreFieldSpecified = value
                End Set
            End Property

            Public Property TimestampEstadoCuadre() As String
                Get
                    Return Me.timestampEstadoCuadreField
                End Get
                Set(ByVal value As String)
                    Me.timestampEstadoCuadreField = value
                End Set
            End Property

            Public Property TimestampUltimaModificacion() As String
                Get
                    Return Me.timestampUltimaModificacionField
                End Get
                Set(ByVal value As String)
                    Me.timestampUltimaModificacionField = value
                End Set
            End Property

            Public Property EstadoRegistro() As EstadoRegistroSIIType1
                Get
                    Return Me.estadoRegistroField
                End Get
                Set(ByVal value As EstadoRegistroSIIType1)
                    Me.estadoRegistroField = value
                End Set
            End Property

            ''' <summary>
            ''' The value is an xs:integer kept as String. The error code stays as the text received
            ''' and is never converted to a numeric type, so callers parse it themselves if they
            ''' need a number.
            ''' </summary>
            <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
            Public Property CodigoErrorRegistro() As String
                Get
                    Return Me.codigoErrorRegistroField
                End Get
                Set(ByVal value As String)
                    Me.codigoErrorRegistroField = value
                End Set
            End Property

            Public Property DescripcionErrorRegistro() As String
                Get
                    Return Me.descripcionErrorRegistroField
                End Get
                Set(ByVal value As String)
                    Me.descripcionErrorRegistroField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' The sums are carried as text. Compare them numerically, not as strings: as text "10.00"
        ''' and "10" are unequal, and string ordering puts "9" after "10".
        ''' </summary>
        <System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
        Public Class DatosDescuadreContraparteType

            ''' <summary>
            ''' Sum kept as text; Nothing when the element is missing, a case a numeric parse must
            ''' handle apart from zero.
            ''' </summary>
            Private sumBaseImponibleISPField As String

            ''' <summary>
            ''' Decimal.Parse(Nothing) throws ArgumentNullException, so check for Nothing before
            ''' parsing this sum.
            ''' </summary>
            Private sumBaseImponibleField As String

            ''' <summary>
            ''' Parse with CultureInfo.InvariantCulture when the response uses a period as decimal
            ''' separator; under a culture with a comma separator, "10.50" would not read as ten and
            ''' a half.
            ''' </summary>
            Private sumCuotaField As String

            ''' <summary>
            ''' An empty string here, unlike Nothing, writes an empty element that no numeric parse
            ''' accepts.
            ''' </summary>
            Private sumCuotaRecargoEquivalenciaField As String

            ''' <summary>
            ''' Not checked against the other sums in this class; any consistency between the total
            ''' and its parts is for the caller to verify.
            ''' </summary>
            Private importeTotalField As String

            Public Property SumBaseImponibleISP() As String
                Get
                    Return Me.sumBaseImponibleISPField
                End Get
                Set(ByVal value As String)
                    Me.sumBaseImponibleISPField = value
                End Set
            End Property

            Public Property SumBaseImponible() As String
                Get
                    Return Me.sumBaseImponibleField
                End Get
                Set(ByVal value As String)
                    Me.sumBaseImponibleField = value
                End Set
            End Property

            Public Property SumCuota() As String
                Get
                    Return Me.sumCuotaField
                End Get
                Set(ByVal value As String)
                    Me.sumCuotaField = value
                End Set
            End Property

            Public Property SumCuotaRecargoEquivalencia() As String
                Get
                    Return Me.sumCuotaRecargoEquivalenciaField
                End Get
                Set(ByVal value As String)
                    Me.sumCuotaRecargoEquivalenciaField = value
                End Set
            End Property

            Public Property ImporteTotal() As String
                Get
                    Return Me.importeTotalField
                End Get
                Set(ByVal value As String)
                    Me.importeTotalField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Issued-invoice record. Its status and mismatch blocks use the same types as the received
        ''' record, so code that reads them can serve both.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
        Public Class RegistroRespuestaConsultaEmitidasType

            ''' <summary>
            ''' This IDFactura is IDFacturaExpedidaType, not the BC variant the query filters use.
            ''' An identifier read from a response therefore cannot be assigned to
            ''' LRFiltroCobrosType.IDFactura directly; copy it field by field.
            ''' </summary>
            Private iDFacturaField As IDFacturaExpedidaType

            ''' <summary>
            ''' The element name is DatosFacturaEmitida, taken from the property and not from the
            ''' FacturaRespuestaExpedidaType name.
            ''' </summary>
            Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

            Private datosPresentacionField As DatosPresentacion2Type

            ''' <summary>
            ''' Declared after DatosPresentacion and before DatosDescuadreContraparte, and that is
            ''' the order written.
            ''' </summary>
            Private estadoFacturaField As EstadoFacturaType

            Private datosDescuadreContraparteField As DatosDescuadreContraparteType

            Public Property IDFactura() As IDFacturaExpedidaType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaExpedidaType)
                    ' Assigning another IDFacturaExpedidaType replaces the reference; the
                    ' previously held object is left unmodified.
                    Me.iDFacturaField = value
                End Set
            End Property

            Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
                Get
                    Return Me.datosFacturaEmitidaField
                End Get
                Set(ByVal value As FacturaRespuestaExpedidaType)
                    Me.datosFacturaEmitidaField = value
                End Set
            End Property

            Public Property DatosPresentacion() As DatosPresentacion2Type
                Get
                    Return Me.datosPresentacionField
                End Get
                Set(ByVal value As DatosPresentacion2Type)
                    Me.datosPresentacionField = value
                End Set
            End Property

            Public Property EstadoFactura() As EstadoFacturaType
                Get
                    Return Me.estadoFacturaField
                End Get
                Set(ByVal value As EstadoFacturaType)
                    Me.estadoFacturaField = value
                End Set
            End Property

            Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
                Get
                    Return Me.datosDescuadreContraparteField
                End Get
                Set(ByVal value As DatosDescuadreContraparteType)
                    Me.datosDescuadreContraparteField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Received-invoice identifier used by LRFiltroPagosType. The issuer has a name plus the
        ''' NIF/IDOtro choice.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class IDFacturaRecibidaNombreBCType

            ''' <summary>
            ''' Issuer block of the filter identifier; when Nothing, the written identifier carries
            ''' only the series number and date.
            ''' </summary>
            Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

            ''' <summary>
            ''' Written as given after IDEmisorFactura; no trimming or case folding is done in this
            ''' class.
            ''' </summary>
            Private numSerieFacturaEmisorField As String

            ''' <summary>
            ''' Last element of the identifier; its date format is whatever the caller supplies,
            ''' with no conversion.
            ''' </summary>
            Private fechaExpedicionFacturaEmisorField As String

            Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
                Get
                    Return Me.iDEmisorFacturaField
                End Get
                Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
                    Me.iDEmisorFacturaField = value
                End Set
            End Property

            Public Property NumSerieFacturaEmisor() As String
                Get
                    Return Me.numSerieFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.numSerieFacturaEmisorField = value
                End Set
            End Property

            Public Property FechaExpedicionFacturaEmisor() As String
                Get
                    Return Me.fechaExpedicionFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.fechaExpedicionFacturaEmisorField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Issuer content for the payments-filter identifier, laid out like
        ''' IDFacturaComunitariaTypeIDEmisorFactura but declared as a separate class without
        ''' inheritance, so an issuer read from an intra-community record must be copied property by
        ''' property.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

            ''' <summary>
            ''' Written before Item, so NombreRazon precedes NIF or IDOtro in the XML.
            ''' </summary>
            Private nombreRazonField As String

            ''' <summary>
            ''' A String produces NIF and an IDOtroType produces IDOtro; Nothing writes neither,
            ''' leaving the issuer with only a name.
            ''' </summary>
            Private itemField As Object

            Public Property NombreRazon() As String
                Get
                    Return Me.nombreRazonField
                End Get
                Set(ByVal value As String)
                    Me.nombreRazonField = value
                End Set
            End Property

            ''' <summary>
            ''' Same NIF/IDOtro choice as IDFacturaComunitariaTypeIDEmisorFactura. The attributes
            ''' are listed in the other order here, which has no effect because the element is
            ''' picked by the runtime type of Item.
            ''' </summary>
            <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
             System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
            Public Property Item() As Object
                Get
                    ' Test the type with TypeOf before casting; TryCast(Item, IDOtroType) yields
                    ' Nothing when a NIF arrived.
                    Return Me.itemField
                End Get
                Set(ByVal value As Object)
                    Me.itemField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Payments filter. The IDFactura element is in the ConsultaLR namespace, while its content
        ''' is in SuministroInformacion.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
        Public Class LRFiltroPagosType

            ''' <summary>
            ''' Invoice to look up; leaving it Nothing omits IDFactura from the filter.
            ''' </summary>
            Private iDFacturaField As IDFacturaRecibidaNombreBCType

            ''' <summary>
            ''' Its default of 0 is what ClavePaginacion returns when no key was read or set.
            ''' </summary>
            Private clavePaginacionField As Double

            Private clavePaginacionFieldSpecified As Boolean

            Public Property IDFactura() As IDFacturaRecibidaNombreBCType
                Get
                    Return Me.iDFacturaField
                End Get
                Set(ByVal value As IDFacturaRecibidaNombreBCType)
                    Me.iDFacturaField = value
                End Set
            End Property

            Public Property ClavePaginacion() As Double
                Get
                    Return Me.clavePaginacionField
                End Get
                Set(ByVal value As Double)
                    ' XmlSerializer writes a Double with invariant formatting, so a key such as
                    ' 12345 goes out as 12345 regardless of the current culture.
                    Me.clavePaginacionField = value
                End Set
            End Property

            ''' <summary>
            ''' Set this True to send ClavePaginacion; left False, no key is written even if
            ''' ClavePaginacion is nonzero. The key is a Double, exact for whole numbers only up to
            ''' 9007199254740992 (2^53).
            ''' </summary>
            <System.Xml.Serialization.XmlIgnoreAttribute()> _
            Public Property ClavePaginacionSpecified() As Boolean
                Get
                    ' After deserializing, True means a ClavePaginacion element was actually read,
                    ' as opposed to the field holding its default.
                    Return Me.clavePaginacionFieldSpecified
                End Get
                Set(ByVal value As Boolean)
                    Me.clavePaginacionFieldSpecified = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Query header. IDVersionSii is written before Titular, following declaration order, and a
        ''' Titular left Nothing is omitted.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class CabeceraConsultaSii
            ''' <summary>
            ''' No Specified companion exists for it, so nothing besides the value itself decides
            ''' whether it is written.
            ''' </summary>
            Private iDVersionSiiField As VersionSiiType

            ''' <summary>
            ''' Same PersonaFisicaJuridicaUnicaESType as BienDeInversionType.EntidadSucedida; the
            ''' setter stores the reference, so one instance assigned to both would be shared and
            ''' changed in both places.
            ''' </summary>
            Private titularField As PersonaFisicaJuridicaUnicaESType

            Public Property IDVersionSii() As VersionSiiType
                Get
                    Return Me.iDVersionSiiField
                End Get
                Set(ByVal value As VersionSiiType)
                    Me.iDVersionSiiField = value
                End Set
            End Property

            Public Property Titular() As PersonaFisicaJuridicaUnicaESType
                Get
                    Return Me.titularField
                End Get
                Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                    Me.titularField = value
                End Set
            End Property
        End Class

    End Namespace
End Namespace
