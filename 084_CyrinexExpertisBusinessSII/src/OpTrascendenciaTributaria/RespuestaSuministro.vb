' Maps the XML replies to record-deletion submissions, along with several shared header and
' per-record result shapes, onto plain classes that XmlSerializer reads and writes. Every class is
' a set of private fields behind pass-through properties, so no validation or defaulting happens
' here; that is left to the serializer and to the code that fills or reads the objects. In each
' RespuestaLRBaja* class, the members inherited from RespuestaComunBajaType (CSV,
' DatosPresentacion, Cabecera, EstadoEnvio) are serialized first, followed by the repeated
' RespuestaLinea items that report one record each. The types are split between two schema
' namespaces, and the XmlInclude list on the common base names the concrete response classes the
' serializer may meet in its place.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Web.Services
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria

    ''' <summary>
    ''' One per-record result inside RespuestaLRBajaFEmitidasType. XmlType places this type and its
    ''' child elements in the RespuestaSuministro schema namespace. DebuggerStepThrough makes the
    ''' debugger step over the accessors, and Serializable also lets runtime serialization copy the
    ''' private fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaExpedidaBajaType

        ''' <summary>
        ''' Holds Nothing until the serializer finds an IDFactura element, and it stays Nothing if
        ''' the reply omits it, so readers must check it before reading into it.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' Raw text with no length or format rule enforced in this class.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' Nothing in this class ties this status to the two error fields below: no status clears
        ''' them or requires them, so readers decide which combination to trust.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Held as a String even though it is exchanged as an xs:integer, so the digits arrive as
        ''' text. For example, an element containing 42 becomes the String "42", and comparing it
        ''' with the number 42 needs an explicit conversion under Option Strict.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Free text that pairs with CodigoErrorRegistro. Neither field is checked against the
        ''' other.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Separate from the CSV on the common response envelope, so each line can carry its own
        ''' value. Both are opaque strings here.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' XmlSerializer uses the property name as the element name, so renaming this property
        ''' changes the XML it reads and writes unless an XmlElement attribute keeps the old name.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                ' Returns the stored reference itself, so changes a caller makes to the returned
                ' object are seen by every later reader of this line.
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                ' Stores the reference as given, without a copy or a null check.
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional element. When the value is Nothing, XmlSerializer writes no RefExterna element
        ''' at all.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' The element order follows declaration order: IDFactura, RefExterna, EstadoRegistro, then
        ''' the error fields and CSV. Reordering these properties reorders the XML output.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The DataType has to agree with the CLR type: "integer" is a String-backed schema type,
        ''' so changing this property to a numeric type means changing this attribute too.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Returns the text exactly as the serializer stored it. No trimming or number
                ' parsing happens here.
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Descriptive text accompanying the error code. It is read and written unchanged.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' CSV for this individual line. The envelope-level CSV is a different property on
        ''' RespuestaComunBajaType.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Per-record result inside RespuestaLRBajaFRecibidasPagosType. Unlike
    ''' RespuestaExpedidaBajaType, it has no RefExterna or CSV member, so such elements in a reply
    ''' are not mapped to any property; by default XmlSerializer skips unknown elements and raises
    ''' its UnknownElement event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Typed as IDFacturaRecibidaNombreBCType, not the issued-invoice identifier, so values
        ''' cannot be moved between this class and RespuestaExpedidaBajaType without converting.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Same status type as the issued-invoice line, so code that inspects EstadoRegistro can
        ''' treat both line kinds alike.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Element name IDFactura, in the RespuestaSuministro namespace declared on this class.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Status for this single payment line, independent of the envelope's EstadoEnvio.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same String-for-xs:integer mapping as in the other line classes, with the same rule that
        ''' the DataType and the CLR type change together.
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

        ''' <summary>
        ''' Carried as text only. No link to the code above is enforced.
        ''' </summary>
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
    ''' Shared envelope for the eight deletion responses listed in the XmlInclude attributes. Those
    ''' attributes let the serializer accept or emit xsi:type for each listed subclass where this
    ''' base type is declared. A new subclass that is not added to this list makes the serializer
    ''' throw when it meets that subclass through the base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    XmlInclude(GetType(RespuestaLRBajaOperacionesSegurosType)), _
    XmlInclude(GetType(RespuestaLRBajaFRecibidasPagosType)), _
    XmlInclude(GetType(RespuestaLRBajaFEmitidasType)), _
    XmlInclude(GetType(RespuestaLRBajaFRecibidasType)), _
    XmlInclude(GetType(RespuestaLRBajaBienesInversionType)), _
    XmlInclude(GetType(RespuestaLRBajaOComunitariasType)), _
    XmlInclude(GetType(RespuestaLRBajaIMetalicoType)), _
    XmlInclude(GetType(RespuestaLRBajaAgenciasViajesType))> _
    Public Class RespuestaComunBajaType

        ''' <summary>
        ''' Envelope-level CSV, held as opaque text. Each line class that has a CSV member keeps its
        ''' own value apart from this one.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Presentation data from the SuministroInformacion namespace. It is Nothing when the reply
        ''' carries no DatosPresentacion element.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Uses the same CabeceraSiiBaja class as SuministroInformacionBaja.Cabecera, so one header
        ''' object can be read from a reply and assigned to a request by reference.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        ''' <summary>
        ''' Overall outcome of the submission. Each line still carries its own EstadoRegistro, and
        ''' nothing here keeps the two consistent.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' Because XmlSerializer writes base-class members before derived ones, CSV,
        ''' DatosPresentacion, Cabecera and EstadoEnvio always come before the RespuestaLinea
        ''' elements of every subclass.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Element DatosPresentacion, written in this class's RespuestaSuministro namespace even
        ''' though its content type is declared in the SuministroInformacion namespace.
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Shared header. Replacing it swaps the whole object rather than copying its values.
        ''' </summary>
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Written last among the base members, directly before the subclass's lines.
        ''' </summary>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Presentation details, held as two strings. This type lives in the SuministroInformacion
    ''' schema namespace, so its child elements are qualified with that namespace rather than the
    ''' RespuestaSuministro one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/SuministroInformacion.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class DatosPresentacionType

        ''' <summary>
        ''' Identifier text, stored as received. No format check is done here.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' Kept as a String, not a DateTime, so the timestamp keeps the exact text it arrived with
        ''' and callers must parse it themselves, including any offset it contains.
        ''' </summary>
        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the raw timestamp text. An empty string and Nothing are both possible and are
        ''' not told apart here.
        ''' </summary>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Header shared by the deletion request (SuministroInformacionBaja) and the response envelope
    ''' (RespuestaComunBajaType). It is declared in the SuministroInformacion namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/SuministroInformacion.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CabeceraSiiBaja

        ''' <summary>
        ''' Version marker. Its type, VersionSiiType, is declared elsewhere in the namespace, and
        ''' this class only carries it.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Holder of the records. It uses the three-string PersonaFisicaJuridicaESType below.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Element IDVersionSii, written before Titular because of declaration order.
        ''' </summary>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        ''' <summary>
        ''' Element Titular. When the value is Nothing, no element is written.
        ''' </summary>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Names a party by name plus identifier, with an optional representative identifier. The three
    ''' strings are written in declaration order: NombreRazon, NIFRepresentante, NIF.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/SuministroInformacion.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Name text, kept as given, with no length limit applied in this class.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Optional. When the value is Nothing, its element is omitted and the remaining two are
        ''' still written.
        ''' </summary>
        Private nIFRepresentanteField As String

        ''' <summary>
        ''' Identifier text, stored unchecked. Format rules, if any, live outside this class.
        ''' </summary>
        Private nIFField As String

        ''' <summary>
        ''' Moving this property below NIF would change the element order in the XML, because order
        ''' follows declaration.
        ''' </summary>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property

        ''' <summary>
        ''' Element NIF, the last child of this type.
        ''' </summary>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion response whose lines are RespuestaOperacionesSegurosBajaType. It inherits the
    ''' envelope members and adds only the RespuestaLinea array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Array of line results. It is Nothing until the serializer fills it, and assigning it
        ''' shares the array instead of copying it.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' XmlElement("RespuestaLinea") flattens the array: each item becomes its own
        ''' RespuestaLinea element directly under the response, with no wrapper element. A Nothing
        ''' array writes no line elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                ' Returns the live array. Writing to an element of it changes what this response
                ' will serialize.
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosBajaType())
                ' Replaces the whole array reference. The old array is not changed.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion response whose lines are RespuestaAgenciasViajesBajaType. It has the same shape as
    ''' the other RespuestaLRBaja* classes, and only the line type differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Line results in document order. The serializer adds one element per RespuestaLinea it
        ''' reads.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' Same flattening as the other responses: repeated RespuestaLinea elements follow the
        ''' envelope members directly.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion response whose lines are RespuestaMetalicoBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Array element type RespuestaMetalicoBajaType. Putting any other line type here does not
        ''' compile under Option Strict.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoBajaType

        ''' <summary>
        ''' Element name RespuestaLinea is fixed by the attribute, so renaming the property does not
        ''' change the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion response whose lines are RespuestaComunitariaBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Line results for this response. The array may be Nothing when no lines are present.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaBajaType

        ''' <summary>
        ''' Items are written as sibling RespuestaLinea elements after EstadoEnvio.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion response whose lines are RespuestaBienBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Array of RespuestaBienBajaType, stored by reference.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienBajaType

        ''' <summary>
        ''' Flattened RespuestaLinea elements. There is no wrapper element around them.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion response whose lines are RespuestaRecibidaBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Line results. Each array slot corresponds to one RespuestaLinea element, in reading
        ''' order.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaBajaType

        ''' <summary>
        ''' Same RespuestaLinea element name as every other response. Only the item type tells the
        ''' line kinds apart, so each subclass must be deserialized as its own root type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion response whose lines are RespuestaExpedidaBajaType, the first class in this
    ''' namespace block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Holds RespuestaExpedidaBajaType items, each with IDFactura, RefExterna, status, error
        ''' and CSV members.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaBajaType

        ''' <summary>
        ''' Flattened array. A reply with three RespuestaLinea elements yields an array of length 3.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaBajaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion response whose lines are RespuestaRecibidaPagoType, the line class without
    ''' RefExterna or CSV.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Array of payment-line results, stored by reference.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

        ''' <summary>
        ''' Repeated RespuestaLinea elements with no wrapper, placed after the inherited envelope
        ''' members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Deletion request body that holds only the header. It is declared in the
    ''' SuministroInformacion namespace and reuses CabeceraSiiBaja, just as the response envelope
    ''' does.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/SuministroInformacion.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SuministroInformacionBaja

        ''' <summary>
        ''' The only member of this class. A Nothing value produces no Cabecera element.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        ''' <summary>
        ''' Element Cabecera. It is the same class as RespuestaComunBajaType.Cabecera.
        ''' </summary>
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Per-record result without an IDFactura. The period, Contraparte and ClaveOperacion stand in
    ''' its place, followed by status, error fields, CSV and RegistroDuplicado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' Typed to the anonymous period class declared just below, which belongs only to this
        ''' element.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Counterpart, typed as PersonaFisicaJuridicaType. That is a different class from
        ''' PersonaFisicaJuridicaESType used in the header.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Key value. Its type, ClaveOperacionType, is declared elsewhere in this namespace.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Status for this record. RegistroDuplicado carries a separate status of its own.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Numeric-in-XML, text-in-code error code, mapped the same way as in the other line
        ''' classes.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Per-record CSV, held as opaque text.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Nested result that is Nothing unless the reply includes a RegistroDuplicado element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' First element of each line, written before Contraparte and ClaveOperacion because of
        ''' declaration order.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' xs:integer kept as a String. The DataType and the String type must change together.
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

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Written last among this class's elements.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType marks this as the inline type of the PeriodoLiquidacion element rather than a
    ''' named schema type. It holds a year string and a period value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl" & _
        "icaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Year kept as text, with no numeric or range check here.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period value of TipoPeriodoType, which is declared elsewhere in this namespace.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Element Ejercicio, written before Periodo.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Status and error details of a matching earlier record. It is declared in the
    ''' SuministroInformacion namespace, so its child elements use that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/SuministroInformacion.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RegistroDuplicadoType

        ''' <summary>
        ''' Typed EstadoRegistroSIIType, distinct from the EstadoRegistroType on the enclosing line,
        ''' so the two statuses are held separately and cannot be assigned to each other directly.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        ''' <summary>
        ''' Same xs:integer-as-String mapping as the line-level error code.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' String-backed integer. Callers parse it if they need a number.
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

        ''' <summary>
        ''' Free text describing the duplicate's error.
        ''' </summary>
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
    ''' Per-record result with the same members as the insurance-operations result except
    ''' ClaveOperacion: period, Contraparte, status, errors, CSV and RegistroDuplicado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' Uses its own anonymous period class. The period classes are separate types even though
        ''' their members match.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Counterpart, using the same PersonaFisicaJuridicaType as the other period-based results.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Nothing when there is no RegistroDuplicado element in the line.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' First element of the line, because of declaration order.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' xs:integer carried as text, with the usual DataType and CLR type pairing.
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

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inline period type for RespuestaAgenciasViajesType, with the same two members as the other
    ''' PeriodoLiquidacion classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl" & _
        "icaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Year as text, unchecked here.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period value, carried without conversion.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Per-record result whose members match RespuestaAgenciasViajesType member for member, with a
    ''' period class of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaMetalicoType

        ''' <summary>
        ''' Typed to RespuestaMetalicoTypePeriodoLiquidacion, so a period object from another result
        ''' class cannot be assigned here without copying its members.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Line status, held independently of any RegistroDuplicado status.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Optional nested duplicate result.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a String despite the integer schema type.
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

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inline period type for RespuestaMetalicoType, holding a year string and a TipoPeriodoType
    ''' value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl" & _
        "icaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Year text. No range or length rule is applied here.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period value, passed through as stored.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Per-record result that identifies its record by IDFactura (IDFacturaComunitariaType) rather
    ''' than by period. Besides the identifier, it holds RefExterna, status, error fields, CSV and
    ''' RegistroDuplicado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a" & _
        "eat/ssii/fact/ws/RespuestaSuministro.xsd"), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaComunitariaType

        ''' <summary>
        ''' Community-invoice identifier. It is Nothing if the line omits IDFactura.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Optional text. When the value is Nothing, no RefExterna element is written.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' Status for this line. It is not tied to the error fields by anything in this class.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Error code as text, mapped from xs:integer.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Per-line CSV, separate from any envelope value.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Duplicate-record details, present only when the reply includes them.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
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

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The DataType "integer" requires this property to stay a String. A numeric type would
        ''' need a different DataType.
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

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Written last in the line, after CSV, because of declaration order.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

End Namespace
