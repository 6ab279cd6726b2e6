' Maps the XML messages of the IEST2V1 query to plain classes that XmlSerializer reads and writes.
' A reply arrives as IEST2V1SalType, whose Item holds either a MensajeError (a header plus a body
' listing ErrorFuncionalTipo items) or an IEST2V1Sal (a header plus a body of
' AsientoCompletoST2TyPe entries and paging data). Each entry nests the Datos*Type groups, and
' CuerpoConsultaTyPe carries the page number and filter of a request. No property holds logic:
' each one stores and returns its field unchanged, so the XML shape is set entirely by names,
' declaration order and attributes. Option Strict Off lets callers late-bind on the Object-typed
' Item without casting.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' One functional error inside an error reply; its four properties become child elements named
''' after the properties, in the Error.xsd namespace, written in declaration order. A property left
''' as Nothing is not written, and an element missing on read leaves Nothing, so readers must
''' null-check each of the four values before use.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
Public Class ErrorFuncionalTipo

    Private codigoErrorField As String

    Private motivoErrorField As String

    Private posicionErrorField As String

    Private valorOriginalField As String

    ''' <summary>
    ''' Unlike its three siblings, this element has no DataType and so maps to plain xs:string
    ''' rather than xs:token.
    ''' </summary>
    Public Property CodigoError() As String
        Get
            Return Me.codigoErrorField
        End Get
        Set
            Me.codigoErrorField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType "token" maps the element to xs:token in the schema; the setter stores the text as
    ''' given, with no trimming or checks of its own.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MotivoError() As String
        Get
            Return Me.motivoErrorField
        End Get
        Set
            Me.motivoErrorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property PosicionError() As String
        Get
            Return Me.posicionErrorField
        End Get
        Set
            Me.posicionErrorField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ValorOriginal() As String
        Get
            Return Me.valorOriginalField
        End Get
        Set
            Me.valorOriginalField = value
        End Set
    End Property
End Class

''' <summary>
''' Root of an error reply: Cabecera and Cuerpo are written as child elements, while Id and Test are
''' written as XML attributes of this same element. It reaches callers through IEST2V1SalType.Item,
''' as the ErrorSalida choice.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
Public Class MensajeError

    Private cabeceraField As CabeceraMensajeType

    Private cuerpoField As MensajeErrorCuerpo

    Private idField As String

    Private testField As String

    Public Property Cabecera() As CabeceraMensajeType
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property

    Public Property Cuerpo() As MensajeErrorCuerpo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property

    ''' <summary>
    ''' Written as an attribute, not a child element; when it is Nothing the attribute is left out
    ''' entirely rather than written empty.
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
    ''' Same attribute handling as Id: Nothing means no Test attribute appears on the element.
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

''' <summary>
''' AnonymousType marks this as the unnamed inline type of the Cuerpo element in Error.xsd, so no
''' schema type of this name exists; the class name only joins parent and element names.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet"& _
    "/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
Public Class MensajeErrorCuerpo

    ''' <summary>
    ''' Kept as an array, so the whole list is replaced on set; there are no add or remove helpers.
    ''' </summary>
    Private contenidoErroresField() As ErrorFuncionalTipo

    ''' <summary>
    ''' Serializes as a ContenidoErrores wrapper holding one ErrorFuncional child per array item;
    ''' with two errors the XML has one wrapper and two ErrorFuncional elements. A Nothing array
    ''' leaves out the wrapper element.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
    Public Property ContenidoErrores() As ErrorFuncionalTipo()
        Get
            Return Me.contenidoErroresField
        End Get
        Set
            Me.contenidoErroresField = value
        End Set
    End Property
End Class

''' <summary>
''' Numeric tobacco data where every Decimal is optional in the XML. Each value is paired with a
''' *Specified flag, and XmlSerializer writes the number only when its flag is True.
''' DescripcionUnidadVenta, being a string, is optional through Nothing instead.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosTabacoType

    Private pesoBrutoField As Decimal

    ''' <summary>
    ''' Presence flag for PesoBruto. Setting PesoBruto to 12.5 but leaving this False writes no
    ''' PesoBruto element at all. On read, the serializer sets it True only when the element was
    ''' present, which tells a real 0 apart from an absent value.
    ''' </summary>
    Private pesoBrutoFieldSpecified As Boolean

    Private valorGlobalTabacoField As Decimal

    Private valorGlobalTabacoFieldSpecified As Boolean

    ''' <summary>
    ''' Same pairing as PesoBruto: this value reaches the XML only when
    ''' precioVentaPublicoFieldSpecified is True.
    ''' </summary>
    Private precioVentaPublicoField As Decimal

    Private precioVentaPublicoFieldSpecified As Boolean

    Private contenidoUnidadVentaField As Decimal

    Private contenidoUnidadVentaFieldSpecified As Boolean

    Private descripcionUnidadVentaField As String

    Public Property PesoBruto() As Decimal
        Get
            Return Me.pesoBrutoField
        End Get
        Set
            Me.pesoBrutoField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML; the serializer matches it to PesoBruto by
    ''' the name suffix "Specified", so renaming either property breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PesoBrutoSpecified() As Boolean
        Get
            Return Me.pesoBrutoFieldSpecified
        End Get
        Set
            Me.pesoBrutoFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Read or written only together with ValorGlobalTabacoSpecified; check that flag before
    ''' trusting a 0 returned here.
    ''' </summary>
    Public Property ValorGlobalTabaco() As Decimal
        Get
            Return Me.valorGlobalTabacoField
        End Get
        Set
            Me.valorGlobalTabacoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ValorGlobalTabacoSpecified() As Boolean
        Get
            Return Me.valorGlobalTabacoFieldSpecified
        End Get
        Set
            Me.valorGlobalTabacoFieldSpecified = value
        End Set
    End Property

    Public Property PrecioVentaPublico() As Decimal
        Get
            Return Me.precioVentaPublicoField
        End Get
        Set
            Me.precioVentaPublicoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PrecioVentaPublicoSpecified() As Boolean
        Get
            Return Me.precioVentaPublicoFieldSpecified
        End Get
        Set
            Me.precioVentaPublicoFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Like the other Decimals here, its default 0 is never written unless
    ''' ContenidoUnidadVentaSpecified is set to True.
    ''' </summary>
    Public Property ContenidoUnidadVenta() As Decimal
        Get
            Return Me.contenidoUnidadVentaField
        End Get
        Set
            Me.contenidoUnidadVentaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ContenidoUnidadVentaSpecified() As Boolean
        Get
            Return Me.contenidoUnidadVentaFieldSpecified
        End Get
        Set
            Me.contenidoUnidadVentaFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Has no Specified flag: a Nothing string is simply omitted on write.
    ''' </summary>
    Public Property DescripcionUnidadVenta() As String
        Get
            Return Me.descripcionUnidadVentaField
        End Get
        Set
            Me.descripcionUnidadVentaField = value
        End Set
    End Property
End Class

''' <summary>
''' Product line for an entry, nested in AsientoCompletoST2TyPe.DatosProducto; its elements follow
''' the order in which the properties are declared.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoTabacoType

    Private epigrafeFiscalField As String

    Private codigoEpigrafeField As String

    Private codigoNCField As String

    ''' <summary>
    ''' Unlike the Decimals in DatosTabacoType, Cantidad has no Specified flag, so it is always
    ''' written; an unset quantity goes out as 0.
    ''' </summary>
    Private cantidadField As Decimal

    Private unidadMedidaField As String

    Private descripcionProductoField As String

    Private refProductoField As String

    Private datosTabacoField As DatosTabacoType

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

    ''' <summary>
    ''' A Nothing reference omits the whole DatosTabaco element, together with all four numeric
    ''' values and their flags.
    ''' </summary>
    Public Property DatosTabaco() As DatosTabacoType
        Get
            Return Me.datosTabacoField
        End Get
        Set
            Me.datosTabacoField = value
        End Set
    End Property
End Class

''' <summary>
''' Three plain strings; the REP_ prefixed property names are the element names as written, so
''' renaming a property renames its XML element. Each one is omitted when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosRepercusionType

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

''' <summary>
''' As in DatosRepercusionType, the OD_ property names are the element names. OD_SYNOLOR_Seed must
''' keep exactly this spelling to match.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosOrigenDestinoType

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

''' <summary>
''' Both properties are nillable: a Nothing value is still written, as an empty element marked
''' xsi:nil="true", rather than left out.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosJustificanteType

    Private tipoJustificanteField As String

    Private numJustificanteField As String

    ''' <summary>
    ''' With TipoJustificante = Nothing the XML holds a TipoJustificante element with
    ''' xsi:nil="true"; on read, that nil element comes back as Nothing.
    ''' </summary>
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

''' <summary>
''' Four plain strings without IsNullable, so each one is dropped from the XML when Nothing instead
''' of being written as nil.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosOpeTransformacionType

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

''' <summary>
''' Mixes the two Nothing behaviours: TipoMovimiento and Regimen are written as nil elements, while
''' DiferenciasDeMenos is left out when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosMovimientoType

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

''' <summary>
''' Dates of an entry. FechaMovimiento has no presence flag and is always written, while
''' FechaRegistroContable appears only when FechaRegistroContableSpecified is True.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosFechaType

    Private fechaMovimientoField As Date

    Private fechaRegistroContableField As Date

    Private fechaRegistroContableFieldSpecified As Boolean

    ''' <summary>
    ''' DataType "date" writes only the calendar day as yyyy-MM-dd; any time of day on the Date
    ''' value is dropped, and a read value comes back at midnight.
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

    ''' <summary>
    ''' An unset Date is Date.MinValue; it stays out of the XML only while the Specified flag below
    ''' is False.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaRegistroContable() As Date
        Get
            Return Me.fechaRegistroContableField
        End Get
        Set
            Me.fechaRegistroContableField = value
        End Set
    End Property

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

''' <summary>
''' One Asiento record of the response. Its ten child groups are written in this declaration order,
''' and each reference property is Nothing after a read when its element was absent. The five
''' Datos*Type groups come from Tipos.xsd, while the identifying and presentation groups are inline
''' types of IEST2V1Sal.xsd.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class AsientoCompletoST2TyPe

    Private datosIdentificativosAsientoField As AsientoCompletoST2TyPeDatosIdentificativosAsiento

    Private datosFechaField As DatosFechaType

    Private datosMovimientoField As DatosMovimientoType

    Private datosOpeTransformacionField As DatosOpeTransformacionType

    Private datosJustificanteField As DatosJustificanteType

    Private datosOrigenDestinoField As DatosOrigenDestinoType

    Private datosRepercusionField As DatosRepercusionType

    ''' <summary>
    ''' Typed as the tobacco product group, so DatosProducto always carries DatosProductoTabacoType
    ''' content.
    ''' </summary>
    Private datosProductoField As DatosProductoTabacoType

    Private observacionesField As String

    Private datosPresentacionField As AsientoCompletoST2TyPeDatosPresentacion

    Public Property DatosIdentificativosAsiento() As AsientoCompletoST2TyPeDatosIdentificativosAsiento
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

    Public Property DatosProducto() As DatosProductoTabacoType
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property

    ''' <summary>
    ''' Nillable: a Nothing Observaciones is written as an xsi:nil element instead of being omitted.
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

    Public Property DatosPresentacion() As AsientoCompletoST2TyPeDatosPresentacion
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Inline type of the DatosIdentificativosAsiento element; NumReferenciaInterno and
''' NumAsientoPrevio are nillable, while the other three strings are omitted when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/i"& _
    "nternet/dep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class AsientoCompletoST2TyPeDatosIdentificativosAsiento

    Private numeroAsientoField As String

    Private numReferenciaInternoField As String

    Private numAsientoPrevioField As String

    Private tipoAsientoField As String

    Private motivoAnulacionField As String

    Public Property NumeroAsiento() As String
        Get
            Return Me.numeroAsientoField
        End Get
        Set
            Me.numeroAsientoField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing here produces a nil NumReferenciaInterno element, not a missing one.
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

    Public Property TipoAsiento() As String
        Get
            Return Me.tipoAsientoField
        End Get
        Set
            Me.tipoAsientoField = value
        End Set
    End Property

    Public Property MotivoAnulacion() As String
        Get
            Return Me.motivoAnulacionField
        End Get
        Set
            Me.motivoAnulacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Inline type of DatosPresentacion. FechaPresentacion has no DataType, so it maps to xs:dateTime
''' and keeps the time of day, unlike the date-only fields in DatosFechaType. It has no Specified
''' flag, so it is always written.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/i"& _
    "nternet/dep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class AsientoCompletoST2TyPeDatosPresentacion

    Private fechaPresentacionField As Date

    ''' <summary>
    ''' A plain string, omitted when Nothing.
    ''' </summary>
    Private cSVField As String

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
End Class

''' <summary>
''' Response header from Cabeceras.xsd. IdentificadorMensaje is written as nil when Nothing.
''' FechaConsulta has neither a flag nor a DataType, so it is always written as a full date-time.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraConsultaTypeResponse

    Private identificadorMensajeField As String

    Private datosEstablecimientoField As DatosEstablecimientoType

    Private fechaConsultaField As Date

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

    Public Property FechaConsulta() As Date
        Get
            Return Me.fechaConsultaField
        End Get
        Set
            Me.fechaConsultaField = value
        End Set
    End Property
End Class

''' <summary>
''' Root of a successful reply: a header and a body as child elements, with Id and Test as
''' attributes. It reaches callers as the IEST2V1Sal choice of IEST2V1SalType.Item.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class IEST2V1Sal

    Private cabeceraField As CabeceraConsultaTypeResponse

    Private cuerpoField As IEST2V1SalCuerpo

    Private idField As String

    Private testField As String

    Public Property Cabecera() As CabeceraConsultaTypeResponse
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property

    Public Property Cuerpo() As IEST2V1SalCuerpo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property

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

''' <summary>
''' Inline body type holding the returned entries followed by the paging block.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/i"& _
    "nternet/dep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class IEST2V1SalCuerpo

    ''' <summary>
    ''' Callers iterate this array directly; it may be Nothing when no Asiento element was read, so
    ''' check before looping.
    ''' </summary>
    Private asientoField() As AsientoCompletoST2TyPe

    Private paginacionField As IEST2V1SalCuerpoPaginacion

    ''' <summary>
    ''' XmlElement on an array means no wrapper: each entry becomes a sibling Asiento element
    ''' directly inside Cuerpo. Three entries give three consecutive Asiento elements, not one list
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Asiento")>  _
    Public Property Asiento() As AsientoCompletoST2TyPe()
        Get
            Return Me.asientoField
        End Get
        Set
            Me.asientoField = value
        End Set
    End Property

    Public Property Paginacion() As IEST2V1SalCuerpoPaginacion
        Get
            Return Me.paginacionField
        End Get
        Set
            Me.paginacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Paging state of a reply, which sits next to CuerpoConsultaTyPeClavePaginacion.Pagina on the
''' request side.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/i"& _
    "nternet/dep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class IEST2V1SalCuerpoPaginacion

    ''' <summary>
    ''' A Decimal with no Specified flag, so it is always written and reads as 0 when unset.
    ''' </summary>
    Private paginaActualField As Decimal

    ''' <summary>
    ''' Kept as raw text; the setter applies no conversion or check, so callers compare the string
    ''' themselves.
    ''' </summary>
    Private existenMasRegistrosField As String

    Public Property PaginaActual() As Decimal
        Get
            Return Me.paginaActualField
        End Get
        Set
            Me.paginaActualField = value
        End Set
    End Property

    Public Property ExistenMasRegistros() As String
        Get
            Return Me.existenMasRegistrosField
        End Get
        Set
            Me.existenMasRegistrosField = value
        End Set
    End Property
End Class

''' <summary>
''' Wraps the reply as a choice between two elements in different namespaces, held in the single
''' Object-typed Item.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1.wsdl")>  _
Public Class IEST2V1SalType

    Private itemField As Object

    ''' <summary>
    ''' On read, an ErrorSalida element yields a MensajeError and an IEST2V1Sal element yields an
    ''' IEST2V1Sal, so callers test the result with TypeOf before casting. On write, the runtime
    ''' type of Item picks the element name; assigning an object of any other type makes
    ''' XmlSerializer throw InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd"),  _
     System.Xml.Serialization.XmlElementAttribute("IEST2V1Sal", GetType(IEST2V1Sal), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

''' <summary>
''' Request body from Tipos.xsd: the page key comes first and the filter second, in the declaration
''' order the serializer writes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _
    "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPe

    Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion

    ''' <summary>
    ''' A Nothing filter omits the Filtro element from the request.
    ''' </summary>
    Private filtroField As CuerpoConsultaTyPeFiltro

    Public Property ClavePaginacion() As CuerpoConsultaTyPeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property

    Public Property Filtro() As CuerpoConsultaTyPeFiltro
        Get
            Return Me.filtroField
        End Get
        Set
            Me.filtroField = value
        End Set
    End Property
End Class

''' <summary>
''' Inline type of the ClavePaginacion element; its only content is the requested page number.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/i"& _
    "nternet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPeClavePaginacion

    ''' <summary>
    ''' Pagina has no Specified flag, so it is always written; an object created without setting it
    ''' asks for page 0.
    ''' </summary>
    Private paginaField As Decimal

    Public Property Pagina() As Decimal
        Get
            Return Me.paginaField
        End Get
        Set
            Me.paginaField = value
        End Set
    End Property
End Class
