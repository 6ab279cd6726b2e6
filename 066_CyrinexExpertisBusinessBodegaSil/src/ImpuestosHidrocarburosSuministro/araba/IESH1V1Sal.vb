' Defines the object model that XmlSerializer binds to the IESH1V1Sal response document. The root
' carries Id and Test attributes, a Cabecera header and a Cuerpo list of Asiento entries, and each
' entry groups several Datos* blocks plus Observaciones. The classes only keep values in backing
' fields behind plain properties, so all behaviour comes from the attributes: which members become
' XML attributes or elements, how Nothing is written, how dates are formatted, and when optional
' value-type elements are emitted. The types belong to three schema namespaces (response, common
' types and headers), and each type's child elements are qualified with that type's namespace.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosSuministro.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1Sal.xsd")>  _
    Partial Public Class IESH1V1Sal

        ''' <summary>
        ''' Header block of the response. It has no IsNullable setting, so a Nothing value means no
        ''' Cabecera element is written at all.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeTypeResponse

        ''' <summary>
        ''' Body entries, each serialized as an Asiento element inside a Cuerpo wrapper (see the
        ''' attribute on Cuerpo).
        ''' </summary>
        Private cuerpoField() As AsientoRespuestaSH1TyPe

        Private idField As String

        Private testField As String

        ''' <summary>
        ''' This getter and setter, like every accessor in this file, only passes the field through
        ''' without validation or copying, so callers share the same object or array instance.
        ''' </summary>
        Public Property Cabecera() As CabeceraMensajeTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Cuerpo becomes a wrapper element holding one Asiento element per array item. A Nothing
        ''' array leaves out Cuerpo entirely, and an empty array yields an empty Cuerpo element.
        ''' Because IsNullable is False, a Nothing item is skipped rather than written as a nil
        ''' Asiento. On read, the array is rebuilt from the Asiento children in document order, and
        ''' duplicates are kept as separate items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoRespuestaSH1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as an XML attribute on the root element rather than as a child element. A
        ''' Nothing string leaves the attribute out, and on read an absent attribute leaves the
        ''' property Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' Also an attribute of the root element. It is held as raw text, so any check of its value
        ''' falls to the caller.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1Sal.xsd")>  _
    Partial Public Class AsientoRespuestaSH1TyPe

        ''' <summary>
        ''' One Asiento entry of the body. Each Datos* block is a reference, and one left Nothing is
        ''' simply omitted from the XML. The serializer writes child elements following the order of
        ''' these properties, so reordering them changes the element sequence that the schema
        ''' expects.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoRespuestaSH1TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosOpeTransformacionField As DatosOpeTransformacionType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        Private datosProductoField As DatosProductoTypeHidrocarburos

        Private observacionesField As String

        ''' <summary>
        ''' The identification block uses an anonymous schema type, so it is only valid in this
        ''' position and carries no type name of its own.
        ''' </summary>
        Public Property DatosIdentificativosAsiento() As AsientoRespuestaSH1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property

        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set
                Me.datosFechaField = value
            End Set
        End Property

        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set
                Me.datosMovimientoField = value
            End Set
        End Property

        Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
            Get
                Return Me.datosOpeTransformacionField
            End Get
            Set
                Me.datosOpeTransformacionField = value
            End Set
        End Property

        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set
                Me.datosJustificanteField = value
            End Set
        End Property

        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set
                Me.datosOrigenDestinoField = value
            End Set
        End Property

        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set
                Me.datosRepercusionField = value
            End Set
        End Property

        Public Property DatosProducto() As DatosProductoTypeHidrocarburos
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the Datos* blocks, Observaciones is nillable. A Nothing value is written as an
        ''' empty element marked xsi:nil instead of being left out, and a nil element reads back as
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1Sal.xsd")>  _
    Partial Public Class AsientoRespuestaSH1TyPeDatosIdentificativosAsiento

        ''' <summary>
        ''' Identification block of an entry. NumeroAsiento and TipoAsiento are plain elements that
        ''' are omitted when Nothing, while the two members below are nillable.
        ''' </summary>
        Private numeroAsientoField As String

        Private tipoAsientoField As String

        Private numReferenciaInternoField As String

        Private numAsientoPrevioField As String

        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set
                Me.numeroAsientoField = value
            End Set
        End Property

        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set
                Me.tipoAsientoField = value
            End Set
        End Property

        ''' <summary>
        ''' Nillable, so Nothing produces an xsi:nil element rather than no element;
        ''' NumAsientoPrevio behaves the same way.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set
                Me.numReferenciaInternoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set
                Me.numAsientoPrevioField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosFechaType

        ''' <summary>
        ''' Always written, because this value-type member has no matching Specified flag. An unset
        ''' field therefore goes out as the Date default (Date.MinValue) rather than being absent.
        ''' </summary>
        Private fechaMovimientoField As Date

        ''' <summary>
        ''' Optional element, emitted only while FechaRegistroContableSpecified is True.
        ''' </summary>
        Private fechaRegistroContableField As Date

        ''' <summary>
        ''' Starts False, so a freshly created DatosFechaType omits FechaRegistroContable until the
        ''' flag is raised.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean

        ''' <summary>
        ''' DataType "date" makes the serializer write only the calendar day and drop the time part.
        ''' For example, a value set at 14:30 is written as just its day and reads back at midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaMovimiento() As Date
            Get
                Return Me.fechaMovimientoField
            End Get
            Set
                Me.fechaMovimientoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set
                Me.fechaRegistroContableField = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the serializer's Specified convention. FechaRegistroContable is written only
        ''' while this flag is True, and on read the flag is set True when the element is present.
        ''' XmlIgnore keeps the flag itself out of the XML. Setting the date without raising the
        ''' flag silently drops the date from the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set
                Me.fechaRegistroContableFieldSpecified = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosMovimientoType

        ''' <summary>
        ''' Movement block from the common types schema. TipoMovimiento and Regimen are nillable
        ''' here, while DiferenciasDeMenos is a plain element.
        ''' </summary>
        Private tipoMovimientoField As String

        Private diferenciasDeMenosField As String

        Private regimenField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain element, so unlike its nillable neighbours a Nothing value leaves no element at
        ''' all.
        ''' </summary>
        Public Property DiferenciasDeMenos() As String
            Get
                Return Me.diferenciasDeMenosField
            End Get
            Set
                Me.diferenciasDeMenosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Regimen() As String
            Get
                Return Me.regimenField
            End Get
            Set
                Me.regimenField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosOpeTransformacionType

        ''' <summary>
        ''' Transformation block made of four plain strings. Any member left Nothing is omitted, and
        ''' no format check is made here.
        ''' </summary>
        Private tipoOpTransformacionField As String

        Private numOpTransformacionField As String

        Private uniProcFracDescripcionField As String

        Private uniProcFracCodigoField As String

        Public Property TipoOpTransformacion() As String
            Get
                Return Me.tipoOpTransformacionField
            End Get
            Set
                Me.tipoOpTransformacionField = value
            End Set
        End Property

        Public Property NumOpTransformacion() As String
            Get
                Return Me.numOpTransformacionField
            End Get
            Set
                Me.numOpTransformacionField = value
            End Set
        End Property

        Public Property UniProcFracDescripcion() As String
            Get
                Return Me.uniProcFracDescripcionField
            End Get
            Set
                Me.uniProcFracDescripcionField = value
            End Set
        End Property

        Public Property UniProcFracCodigo() As String
            Get
                Return Me.uniProcFracCodigoField
            End Get
            Set
                Me.uniProcFracCodigoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosJustificanteType

        ''' <summary>
        ''' Supporting-document block. Both members are nillable, so a Nothing value produces an
        ''' xsi:nil element rather than a missing one.
        ''' </summary>
        Private tipoJustificanteField As String

        Private numJustificanteField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set
                Me.tipoJustificanteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set
                Me.numJustificanteField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosOrigenDestinoType

        ''' <summary>
        ''' Party block whose members carry the OD_ prefix. All four are plain string elements,
        ''' omitted when Nothing and carried as text without validation.
        ''' </summary>
        Private oD_TipDocumentoIdentField As String

        Private oD_NUMDocumentoIdentField As String

        Private oD_RazonSocialField As String

        Private oD_SYNOLOR_SeedField As String

        Public Property OD_TipDocumentoIdent() As String
            Get
                Return Me.oD_TipDocumentoIdentField
            End Get
            Set
                Me.oD_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_NUMDocumentoIdent() As String
            Get
                Return Me.oD_NUMDocumentoIdentField
            End Get
            Set
                Me.oD_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_RazonSocial() As String
            Get
                Return Me.oD_RazonSocialField
            End Get
            Set
                Me.oD_RazonSocialField = value
            End Set
        End Property

        Public Property OD_SYNOLOR_Seed() As String
            Get
                Return Me.oD_SYNOLOR_SeedField
            End Get
            Set
                Me.oD_SYNOLOR_SeedField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosRepercusionType

        ''' <summary>
        ''' Same shape as the OD_ block but without the fourth member and with REP_ prefixed names.
        ''' Its elements are likewise omitted when Nothing.
        ''' </summary>
        Private rEP_TipDocumentoIdentField As String

        Private rEP_NUMDocumentoIdentField As String

        Private rEP_RazonSocialField As String

        Public Property REP_TipDocumentoIdent() As String
            Get
                Return Me.rEP_TipDocumentoIdentField
            End Get
            Set
                Me.rEP_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_NUMDocumentoIdent() As String
            Get
                Return Me.rEP_NUMDocumentoIdentField
            End Get
            Set
                Me.rEP_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_RazonSocial() As String
            Get
                Return Me.rEP_RazonSocialField
            End Get
            Set
                Me.rEP_RazonSocialField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosProductoTypeHidrocarburos

        ''' <summary>
        ''' Product block. Codes, unit and descriptions are plain strings omitted when Nothing. The
        ''' two Decimal members differ in how absence is expressed: Cantidad has no flag, while
        ''' Densidad has DensidadSpecified.
        ''' </summary>
        Private epigrafeFiscalField As String

        Private codigoEpigrafeField As String

        Private codigoNCField As String

        ''' <summary>
        ''' Has no Specified flag, so it is always written. An unset quantity goes out as 0 rather
        ''' than being absent, and readers cannot tell the two cases apart.
        ''' </summary>
        Private cantidadField As Decimal

        Private unidadMedidaField As String

        Private descripcionProductoField As String

        Private refProductoField As String

        ''' <summary>
        ''' Written only when DensidadSpecified is True; otherwise the stored value, even a non-zero
        ''' one, is ignored on write.
        ''' </summary>
        Private densidadField As Decimal

        ''' <summary>
        ''' Starts False, so Densidad stays out of the XML until a caller raises DensidadSpecified.
        ''' </summary>
        Private densidadFieldSpecified As Boolean

        Private datosHidrocarburosField As DatosProductoTypeHidrocarburosDatosHidrocarburos

        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set
                Me.epigrafeFiscalField = value
            End Set
        End Property

        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set
                Me.codigoEpigrafeField = value
            End Set
        End Property

        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set
                Me.codigoNCField = value
            End Set
        End Property

        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property

        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property

        Public Property DescripcionProducto() As String
            Get
                Return Me.descripcionProductoField
            End Get
            Set
                Me.descripcionProductoField = value
            End Set
        End Property

        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set
                Me.refProductoField = value
            End Set
        End Property

        Public Property Densidad() As Decimal
            Get
                Return Me.densidadField
            End Get
            Set
                Me.densidadField = value
            End Set
        End Property

        ''' <summary>
        ''' Specified flag for Densidad, following the same convention as
        ''' FechaRegistroContableSpecified: it is hidden from the XML, decides whether Densidad is
        ''' emitted, and is set True on read when the element is present. For example, Densidad =
        ''' 0.84 with this flag False produces no Densidad element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DensidadSpecified() As Boolean
            Get
                Return Me.densidadFieldSpecified
            End Get
            Set
                Me.densidadFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A nested anonymous block. When it is Nothing, no DatosHidrocarburos element is written,
        ''' so PoderCalorifico cannot be sent.
        ''' </summary>
        Public Property DatosHidrocarburos() As DatosProductoTypeHidrocarburosDatosHidrocarburos
            Get
                Return Me.datosHidrocarburosField
            End Get
            Set
                Me.datosHidrocarburosField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class DatosProductoTypeHidrocarburosDatosHidrocarburos

        ''' <summary>
        ''' Anonymous inner type holding a single Decimal. With no Specified flag, PoderCalorifico
        ''' is always written whenever the enclosing block exists, and it defaults to 0.
        ''' </summary>
        Private poderCalorificoField As Decimal

        Public Property PoderCalorifico() As Decimal
            Get
                Return Me.poderCalorificoField
            End Get
            Set
                Me.poderCalorificoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class CabeceraMensajeTypeResponse

        ''' <summary>
        ''' Response header from the headers schema. Its child elements are qualified with that
        ''' schema's namespace, so on read any children found in another namespace are ignored and
        ''' the matching properties stay Nothing.
        ''' </summary>
        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Nillable, so a Nothing identifier is sent as an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property

        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class DatosPresentacionType

        ''' <summary>
        ''' Presentation block. FechaPresentacion has no date DataType, so unlike the DatosFecha
        ''' members it keeps its time of day when serialized.
        ''' </summary>
        Private fechaPresentacionField As Date

        Private cSVField As String

        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud

        ''' <summary>
        ''' Always written because it has no Specified flag, so an unset value goes out as the Date
        ''' default.
        ''' </summary>
        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property

        Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
            Get
                Return Me.datosPresentadorSolicitudField
            End Get
            Set
                Me.datosPresentadorSolicitudField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class DatosPresentacionTypeDatosPresentadorSolicitud

        ''' <summary>
        ''' Anonymous presenter block. NIFPr and RazonSocialPr are plain strings, each omitted from
        ''' the XML when Nothing.
        ''' </summary>
        Private nIFPrField As String

        Private razonSocialPrField As String

        Public Property NIFPr() As String
            Get
                Return Me.nIFPrField
            End Get
            Set
                Me.nIFPrField = value
            End Set
        End Property

        Public Property RazonSocialPr() As String
            Get
                Return Me.razonSocialPrField
            End Get
            Set
                Me.razonSocialPrField = value
            End Set
        End Property
    End Class
End Namespace
