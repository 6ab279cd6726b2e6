' Defines the XML message contracts for a SOAP exchange of entries (Asiento) and their replies.
' IESM1V1Ent is the inbound request: a header plus a list of entries. MensajeError is the error
' reply: the same header type plus a body that wraps a list of functional errors.
' AsientoRespuestaSM1TyPe is the per-entry reply, assembled from shared date, movement, document,
' party, product, alcohol, container and tobacco blocks. Every class only stores values behind
' plain properties, and XmlSerializer maps them to elements and attributes in the schema namespace
' named on each type, with optional value-type elements gated by paired Specified flags.
Option Compare Text

#Region "Imports..."

Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Diagnostics
Imports System.Web.Services
Imports System.ComponentModel

#End Region

Namespace ImpuestosAlmacenesSuministro

#Region "Contrato SOAPServer..."

    'Contrato de Entrada
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Ent.xsd")> _
    Public Class IESM1V1Ent

        ''' <summary>
        ''' Root request object. Nothing here requires the header, body or attributes to be set, and
        ''' a Nothing Cabecera is left out of the XML because it is not marked nillable. Option
        ''' Compare Text makes any string comparison in this file case-insensitive, though no member
        ''' compares strings.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType

        ''' <summary>
        ''' The setter stores the caller's array reference, not a copy, so later edits to that array
        ''' appear in the next serialization of this object.
        ''' </summary>
        Private cuerpoField() As AsientoSM1TyPe

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraMensajeType)
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as a Cuerpo wrapper with one Asiento child per item. With IsNullable False, a
        ''' Nothing item is skipped instead of being written as nil, so an array of 3 with one
        ''' Nothing yields 2 Asiento elements. A Nothing array leaves Cuerpo out entirely, while an
        ''' empty array writes an empty Cuerpo element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=False)> _
        Public Property Cuerpo() As AsientoSM1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set(ByVal value As AsientoSM1TyPe())
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Mapped to an XML attribute on the root element rather than a child element; a Nothing
        ''' value leaves the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Same attribute mapping as Id; its text is carried unchanged, with no check of content
        ''' anywhere in this type.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set(ByVal value As String)
                Me.testField = value
            End Set
        End Property

    End Class

    'Contrato de cabecera
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Public Class CabeceraMensajeType
        ''' <summary>
        ''' Request header: a message identifier followed by the establishment block, written in
        ''' that order. MensajeError reuses this exact type, while CabeceraMensajeTypeResponse
        ''' repeats these two members and appends presentation data after them.
        ''' </summary>
        Private identificadorMensajeField As String
        Private datosEstablecimientoField As DatosEstablecimientoType

        ''' <summary>
        ''' IsNullable True means a Nothing identifier is still written, as an empty element marked
        ''' xsi:nil, so this element appears in every serialized header.
        ''' </summary>
        <XmlElementAttribute(IsNullable:=True)> _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set(ByVal value As String)
                Me.identificadorMensajeField = value
            End Set
        End Property

        ''' <summary>
        ''' Not nillable: a Nothing establishment block is omitted from the XML rather than written
        ''' as nil.
        ''' </summary>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set(ByVal value As DatosEstablecimientoType)
                Me.datosEstablecimientoField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Establishment block of two text elements. Neither is nillable, so each member left Nothing
    ''' is omitted, and no format or length is checked. SerializableAttribute on this and the other
    ''' types also allows runtime binary serialization, which copies the private fields, Specified
    ''' flags included.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Public Class DatosEstablecimientoType

        ''' <summary>
        ''' Backing field only; the XML element name is taken from the property NIFEs, not from this
        ''' field.
        ''' </summary>
        Private nIFEsField As String

        Private synoLorEsField As String

        Public Property NIFEs() As String
            Get
                Return Me.nIFEsField
            End Get
            Set(ByVal value As String)
                Me.nIFEsField = value
            End Set
        End Property

        ''' <summary>
        ''' The property name differs in case from its backing field; the element written is
        ''' SYNOLOREs, after the property.
        ''' </summary>
        Public Property SYNOLOREs() As String
            Get
                Return Me.synoLorEsField
            End Get
            Set(ByVal value As String)
                Me.synoLorEsField = value
            End Set
        End Property

    End Class

    'contrato de error
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")> _
    Public Class ErrorFuncionalTipo

        ''' <summary>
        ''' One functional error from the service: a code, a reason, a position and the original
        ''' value, each held as text. CodigoError has no DataType, so it maps to an ordinary string
        ''' element, while the other three declare the XSD token type.
        ''' </summary>
        Private codigoErrorField As String

        Private motivoErrorField As String

        Private posicionErrorField As String

        Private valorOriginalField As String

        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType token sets the schema type to token; the member stays a String and nothing in
        ''' this class normalizes its whitespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property MotivoError() As String
            Get
                Return Me.motivoErrorField
            End Get
            Set(ByVal value As String)
                Me.motivoErrorField = value
            End Set
        End Property

        ''' <summary>
        ''' Same token mapping as MotivoError; the position is kept as text, not a number, so any
        ''' form the service sends is accepted here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property PosicionError() As String
            Get
                Return Me.posicionErrorField
            End Get
            Set(ByVal value As String)
                Me.posicionErrorField = value
            End Set
        End Property

        ''' <summary>
        ''' Same token mapping; holds the value as the service reports it, as text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ValorOriginal() As String
            Get
                Return Me.valorOriginalField
            End Get
            Set(ByVal value As String)
                Me.valorOriginalField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Error reply. It uses the same header type and the same Id and Test attributes as IESM1V1Ent.
    ''' Its body, however, is one MensajeErrorCuerpo object that wraps the error list, one level
    ''' deeper than the request's Cuerpo array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")> _
    Public Class MensajeError

        ''' <summary>
        ''' Shares the CabeceraMensajeType shape with the request header, so one header object can
        ''' be assigned to both messages; the reference is stored, not copied.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType

        Private cuerpoField As MensajeErrorCuerpo

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraMensajeType)
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the request, Cuerpo here is an object, so errors sit under Cuerpo then
        ''' ContenidoErrores rather than directly under Cuerpo. A Nothing body omits the whole
        ''' Cuerpo element.
        ''' </summary>
        Public Property Cuerpo() As MensajeErrorCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set(ByVal value As MensajeErrorCuerpo)
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a root attribute under the same name as on IESM1V1Ent; omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Root attribute matching the request's Test attribute; omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set(ByVal value As String)
                Me.testField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' AnonymousType True means the schema defines this body inline inside MensajeError, so
    ''' XmlSerializer gives it no named schema type of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")> _
    Public Class MensajeErrorCuerpo

        Private contenidoErroresField() As ErrorFuncionalTipo

        ''' <summary>
        ''' Each error becomes an ErrorFuncional child of a ContenidoErrores wrapper, and Nothing
        ''' items are skipped. Example: an array of two errors gives ContenidoErrores with two
        ''' ErrorFuncional children, each holding CodigoError, MotivoError, PosicionError and
        ''' ValorOriginal in that order.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=False)> _
        Public Property ContenidoErrores() As ErrorFuncionalTipo()
            Get
                Return Me.contenidoErroresField
            End Get
            Set(ByVal value As ErrorFuncionalTipo())
                Me.contenidoErroresField = value
            End Set
        End Property

    End Class

    'contrato de salida
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Sal.xsd")> _
    Public Class AsientoRespuestaSM1TyPe

        ''' <summary>
        ''' Reply for one entry, written in declaration order: identifiers, dates, movement,
        ''' document, origin or destination, repercussion, product, then Observaciones. Each block
        ''' is a reference that is omitted from the XML when Nothing, except Observaciones, which is
        ''' nillable.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        ''' <summary>
        ''' Typed as the full product block, so alcohol and tobacco details travel nested inside it
        ''' rather than as siblings here.
        ''' </summary>
        Private datosProductoField As DatosProductoAlmDepType

        Private observacionesField As String

        Public Property DatosIdentificativosAsiento() As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set(ByVal value As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento)
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property

        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set(ByVal value As DatosFechaType)
                Me.datosFechaField = value
            End Set
        End Property

        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set(ByVal value As DatosMovimientoType)
                Me.datosMovimientoField = value
            End Set
        End Property

        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set(ByVal value As DatosJustificanteType)
                Me.datosJustificanteField = value
            End Set
        End Property

        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set(ByVal value As DatosOrigenDestinoType)
                Me.datosOrigenDestinoField = value
            End Set
        End Property

        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set(ByVal value As DatosRepercusionType)
                Me.datosRepercusionField = value
            End Set
        End Property

        Public Property DatosProducto() As DatosProductoAlmDepType
            Get
                Return Me.datosProductoField
            End Get
            Set(ByVal value As DatosProductoAlmDepType)
                Me.datosProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable True: a Nothing observation is written as an empty element with xsi:nil
        ''' instead of being dropped.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set(ByVal value As String)
                Me.observacionesField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Anonymous inline type holding the reply's identifiers. NumeroAsiento and TipoAsiento are
    ''' omitted when Nothing, while the two reference fields below are written as nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Sal.xsd")> _
    Public Class AsientoRespuestaSM1TyPeDatosIdentificativosAsiento

        Private numeroAsientoField As String

        Private tipoAsientoField As String

        Private numReferenciaInternoField As String

        Private numAsientoPrevioField As String

        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set(ByVal value As String)
                Me.numeroAsientoField = value
            End Set
        End Property

        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set(ByVal value As String)
                Me.tipoAsientoField = value
            End Set
        End Property

        ''' <summary>
        ''' Nillable, so a reply with no internal reference still carries the element, marked nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set(ByVal value As String)
                Me.numReferenciaInternoField = value
            End Set
        End Property

        ''' <summary>
        ''' Nillable for the same reason as NumReferenciaInterno; Nothing becomes an xsi:nil
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set(ByVal value As String)
                Me.numAsientoPrevioField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Date block. FechaMovimiento has no Specified partner, so it is always written, and if never
    ''' set it carries Date's default value, written as 0001-01-01. FechaRegistroContable is written
    ''' only when FechaRegistroContableSpecified is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosFechaType

        Private fechaMovimientoField As Date

        Private fechaRegistroContableField As Date

        ''' <summary>
        ''' Flag that XmlSerializer reads by the member name plus Specified; it starts False, so the
        ''' registration date is left out unless set.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean

        ''' <summary>
        ''' DataType date writes only the day part: a value with a time of 14:30 is written as its
        ''' yyyy-MM-dd day, and the time is lost on a round trip.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FechaMovimiento() As Date
            Get
                Return Me.fechaMovimientoField
            End Get
            Set(ByVal value As Date)
                Me.fechaMovimientoField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this property alone does not put it in the XML; FechaRegistroContableSpecified
        ''' must also be True. On deserialization XmlSerializer sets that flag to True when the
        ''' element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set(ByVal value As Date)
                Me.fechaRegistroContableField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, so it works only as the write switch for
        ''' FechaRegistroContable.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.fechaRegistroContableFieldSpecified = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Movement block. TipoMovimiento and Regimen are nillable, so Nothing is sent as nil, while a
    ''' Nothing DiferenciasDeMenos is omitted entirely.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosMovimientoType

        Private tipoMovimientoField As String

        Private diferenciasDeMenosField As String

        Private regimenField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set(ByVal value As String)
                Me.tipoMovimientoField = value
            End Set
        End Property

        Public Property DiferenciasDeMenos() As String
            Get
                Return Me.diferenciasDeMenosField
            End Get
            Set(ByVal value As String)
                Me.diferenciasDeMenosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Regimen() As String
            Get
                Return Me.regimenField
            End Get
            Set(ByVal value As String)
                Me.regimenField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Document block; both members are nillable, so each is always present in the XML, as nil when
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosJustificanteType

        Private tipoJustificanteField As String

        Private numJustificanteField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set(ByVal value As String)
                Me.tipoJustificanteField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set(ByVal value As String)
                Me.numJustificanteField = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Origin or destination block of four text elements, none nillable, so each member left
    ''' Nothing is omitted and the rest keep their declared order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosOrigenDestinoType

        Private oD_TipDocumentoIdentField As String

        Private oD_NUMDocumentoIdentField As String

        Private oD_RazonSocialField As String

        ''' <summary>
        ''' Backing field for OD_SYNOLOR_Seed; the element name follows the property as written.
        ''' </summary>
        Private oD_SYNOLOR_SeedField As String

        Public Property OD_TipDocumentoIdent() As String
            Get
                Return Me.oD_TipDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.oD_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_NUMDocumentoIdent() As String
            Get
                Return Me.oD_NUMDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.oD_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_RazonSocial() As String
            Get
                Return Me.oD_RazonSocialField
            End Get
            Set(ByVal value As String)
                Me.oD_RazonSocialField = value
            End Set
        End Property

        Public Property OD_SYNOLOR_Seed() As String
            Get
                Return Me.oD_SYNOLOR_SeedField
            End Get
            Set(ByVal value As String)
                Me.oD_SYNOLOR_SeedField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Repercussion block of three text elements, none nillable, so each member left Nothing is
    ''' omitted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosRepercusionType

        Private rEP_TipDocumentoIdentField As String

        Private rEP_NUMDocumentoIdentField As String

        Private rEP_RazonSocialField As String

        Public Property REP_TipDocumentoIdent() As String
            Get
                Return Me.rEP_TipDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.rEP_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_NUMDocumentoIdent() As String
            Get
                Return Me.rEP_NUMDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.rEP_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_RazonSocial() As String
            Get
                Return Me.rEP_RazonSocialField
            End Get
            Set(ByVal value As String)
                Me.rEP_RazonSocialField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Product block. Cantidad is a Decimal with no Specified flag, so it is always written, as 0
    ''' when unset. The alcohol and tobacco blocks are references omitted when Nothing, so either,
    ''' both or neither can appear.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosProductoAlmDepType

        Private epigrafeFiscalField As String

        Private codigoEpigrafeField As String

        Private codigoNCField As String

        ''' <summary>
        ''' Value type: it can never be Nothing, so an unset quantity is indistinguishable in the
        ''' XML from an explicit 0.
        ''' </summary>
        Private cantidadField As Decimal

        Private unidadMedidaField As String

        Private descripcionProductoField As String

        Private refProductoField As String

        Private datosAlcoholField As DatosProductoAlmDepTypeDatosAlcohol

        Private datosTabacoField As DatosTabacoType

        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set(ByVal value As String)
                Me.epigrafeFiscalField = value
            End Set
        End Property

        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set(ByVal value As String)
                Me.codigoEpigrafeField = value
            End Set
        End Property

        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set(ByVal value As String)
                Me.codigoNCField = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps the quantity exact in text: 12.5 is written as 12.5 with no binary
        ''' floating-point rounding.
        ''' </summary>
        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set(ByVal value As Decimal)
                Me.cantidadField = value
            End Set
        End Property

        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set(ByVal value As String)
                Me.unidadMedidaField = value
            End Set
        End Property

        Public Property DescripcionProducto() As String
            Get
                Return Me.descripcionProductoField
            End Get
            Set(ByVal value As String)
                Me.descripcionProductoField = value
            End Set
        End Property

        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set(ByVal value As String)
                Me.refProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' Omitted when Nothing; when present, its own optional decimals still depend on their
        ''' Specified flags.
        ''' </summary>
        Public Property DatosAlcohol() As DatosProductoAlmDepTypeDatosAlcohol
            Get
                Return Me.datosAlcoholField
            End Get
            Set(ByVal value As DatosProductoAlmDepTypeDatosAlcohol)
                Me.datosAlcoholField = Value
            End Set
        End Property

        ''' <summary>
        ''' Omitted when Nothing; independent of DatosAlcohol, since nothing here rejects both being
        ''' set.
        ''' </summary>
        Public Property DatosTabaco() As DatosTabacoType
            Get
                Return Me.datosTabacoField
            End Get
            Set(ByVal value As DatosTabacoType)
                Me.datosTabacoField = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Anonymous inline type inside DatosProductoAlmDepType. Its two Decimals are written only when
    ''' their flags are True, and the container block is omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosProductoAlmDepTypeDatosAlcohol

        Private gradoAlcoholicoField As Decimal

        Private gradoAlcoholicoFieldSpecified As Boolean

        Private cantidadAbsolutaField As Decimal

        Private cantidadAbsolutaFieldSpecified As Boolean

        Private datosEnvaseField As DatosEnvaseType

        ''' <summary>
        ''' Written only when GradoAlcoholicoSpecified is True, and setting this property does not
        ''' set the flag. For example, GradoAlcoholico = 40 with the flag left False sends no
        ''' GradoAlcoholico element at all.
        ''' </summary>
        Public Property GradoAlcoholico() As Decimal
            Get
                Return Me.gradoAlcoholicoField
            End Get
            Set(ByVal value As Decimal)
                Me.gradoAlcoholicoField = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore hides the flag from the XML; XmlSerializer sets it True when reading a message
        ''' that contains GradoAlcoholico.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property GradoAlcoholicoSpecified() As Boolean
            Get
                Return Me.gradoAlcoholicoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.gradoAlcoholicoFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Same pattern: set CantidadAbsolutaSpecified to True as well, or the value is dropped on
        ''' serialization.
        ''' </summary>
        Public Property CantidadAbsoluta() As Decimal
            Get
                Return Me.cantidadAbsolutaField
            End Get
            Set(ByVal value As Decimal)
                Me.cantidadAbsolutaField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CantidadAbsolutaSpecified() As Boolean
            Get
                Return Me.cantidadAbsolutaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cantidadAbsolutaFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Container block, nested under the alcohol data; a Nothing reference omits it.
        ''' </summary>
        Public Property DatosEnvase() As DatosEnvaseType
            Get
                Return Me.datosEnvaseField
            End Get
            Set(ByVal value As DatosEnvaseType)
                Me.datosEnvaseField = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Container block. TipoEnvase and NumeroEnvases are text omitted when Nothing, and
    ''' CapacidadEnvase is written only when its Specified flag is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosEnvaseType

        Private tipoEnvaseField As String

        Private capacidadEnvaseField As Decimal

        Private capacidadEnvaseFieldSpecified As Boolean

        Private numeroEnvasesField As String

        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set(ByVal value As String)
                Me.tipoEnvaseField = Value
            End Set
        End Property

        ''' <summary>
        ''' Written only when CapacidadEnvaseSpecified is True; a capacity of 0.75 with the flag
        ''' False produces no element.
        ''' </summary>
        Public Property CapacidadEnvase() As Decimal
            Get
                Return Me.capacidadEnvaseField
            End Get
            Set(ByVal value As Decimal)
                Me.capacidadEnvaseField = value
            End Set
        End Property

        ''' <summary>
        ''' Write switch for CapacidadEnvase; not itself serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CapacidadEnvaseSpecified() As Boolean
            Get
                Return Me.capacidadEnvaseFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.capacidadEnvaseFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer accepts DataType integer only on a String member, which lets the count
        ''' hold more digits than any fixed-size numeric type. The text is not parsed into a number
        ''' in this class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property NumeroEnvases() As String
            Get
                Return Me.numeroEnvasesField
            End Get
            Set(ByVal value As String)
                Me.numeroEnvasesField = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Tobacco block: four Decimal amounts, each written only when its own Specified flag is True,
    ''' plus a description omitted when Nothing. For example, PesoBruto = 1.2 with only
    ''' PesoBrutoSpecified True produces just PesoBruto, plus DescripcionUnidadVenta if it is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
    Public Class DatosTabacoType

        Private pesoBrutoField As Decimal

        ''' <summary>
        ''' Each Decimal here has its own flag, so the four amounts can be sent in any combination.
        ''' </summary>
        Private pesoBrutoFieldSpecified As Boolean

        Private valorGlobalTabacoField As Decimal

        Private valorGlobalTabacoFieldSpecified As Boolean

        Private precioVentaPublicoField As Decimal

        Private precioVentaPublicoFieldSpecified As Boolean

        Private contenidoUnidadVentaField As Decimal

        Private contenidoUnidadVentaFieldSpecified As Boolean

        Private descripcionUnidadVentaField As String

        ''' <summary>
        ''' Only written when PesoBrutoSpecified is True; both must be set together.
        ''' </summary>
        Public Property PesoBruto() As Decimal
            Get
                Return Me.pesoBrutoField
            End Get
            Set(ByVal value As Decimal)
                Me.pesoBrutoField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PesoBrutoSpecified() As Boolean
            Get
                Return Me.pesoBrutoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.pesoBrutoFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Only written when ValorGlobalTabacoSpecified is True.
        ''' </summary>
        Public Property ValorGlobalTabaco() As Decimal
            Get
                Return Me.valorGlobalTabacoField
            End Get
            Set(ByVal value As Decimal)
                Me.valorGlobalTabacoField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ValorGlobalTabacoSpecified() As Boolean
            Get
                Return Me.valorGlobalTabacoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.valorGlobalTabacoFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Only written when PrecioVentaPublicoSpecified is True.
        ''' </summary>
        Public Property PrecioVentaPublico() As Decimal
            Get
                Return Me.precioVentaPublicoField
            End Get
            Set(ByVal value As Decimal)
                Me.precioVentaPublicoField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PrecioVentaPublicoSpecified() As Boolean
            Get
                Return Me.precioVentaPublicoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.precioVentaPublicoFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Only written when ContenidoUnidadVentaSpecified is True.
        ''' </summary>
        Public Property ContenidoUnidadVenta() As Decimal
            Get
                Return Me.contenidoUnidadVentaField
            End Get
            Set(ByVal value As Decimal)
                Me.contenidoUnidadVentaField = Value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ContenidoUnidadVentaSpecified() As Boolean
            Get
                Return Me.contenidoUnidadVentaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.contenidoUnidadVentaFieldSpecified = Value
            End Set
        End Property

        ''' <summary>
        ''' Reference type with no flag: included whenever it is not Nothing.
        ''' </summary>
        Public Property DescripcionUnidadVenta() As String
            Get
                Return Me.descripcionUnidadVentaField
            End Get
            Set(ByVal value As String)
                Me.descripcionUnidadVentaField = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Presentation block used only by CabeceraMensajeTypeResponse. FechaPresentacion has no
    ''' DataType, so unlike the fields in DatosFechaType it is written as a full xsd dateTime
    ''' including the time. It has no Specified flag, so it is always written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Public Class DatosPresentacionType

        Private fechaPresentacionField As Date

        Private cSVField As String

        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud

        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As Date)
                Me.fechaPresentacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' Plain text element named after the property, CSV; omitted when Nothing.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = Value
            End Set
        End Property

        ''' <summary>
        ''' Submitter details; a Nothing reference omits the element.
        ''' </summary>
        Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
            Get
                Return Me.datosPresentadorSolicitudField
            End Get
            Set(ByVal value As DatosPresentacionTypeDatosPresentadorSolicitud)
                Me.datosPresentadorSolicitudField = Value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Anonymous inline type inside DatosPresentacionType holding two text elements, each omitted
    ''' when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Public Class DatosPresentacionTypeDatosPresentadorSolicitud

        Private nIFPrField As String

        Private razonSocialPrField As String

        Public Property NIFPr() As String
            Get
                Return Me.nIFPrField
            End Get
            Set(ByVal value As String)
                Me.nIFPrField = Value
            End Set
        End Property

        Public Property RazonSocialPr() As String
            Get
                Return Me.razonSocialPrField
            End Get
            Set(ByVal value As String)
                Me.razonSocialPrField = Value
            End Set
        End Property

    End Class

    ''' <summary>Nueva cabecera de respuesta que soporta los datos de presentación</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
      System.SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")> _
    Public Class CabeceraMensajeTypeResponse
        ''' <summary>
        ''' Starts with the same two members as CabeceraMensajeType, in the same order and schema
        ''' namespace, and appends DatosPresentacion last. So a header with DatosPresentacion left
        ''' Nothing serializes to the same child elements as CabeceraMensajeType.
        ''' </summary>
        Private identificadorMensajeField As String
        Private datosEstablecimientoField As DatosEstablecimientoType
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Nillable like the request header's identifier: Nothing is written as an xsi:nil element,
        ''' not dropped.
        ''' </summary>
        <XmlElementAttribute(IsNullable:=True)> _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set(ByVal value As String)
                Me.identificadorMensajeField = value
            End Set
        End Property

        ''' <summary>
        ''' Same establishment type as the request header, so the object read from a request can be
        ''' assigned here; the reference is shared, not copied.
        ''' </summary>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set(ByVal value As DatosEstablecimientoType)
                Me.datosEstablecimientoField = value
            End Set
        End Property

        ''' <summary>
        ''' Not nillable, so a Nothing presentation block is omitted from the XML.
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

    End Class

#End Region

End Namespace
