' Defines the data classes that XmlSerializer maps to and from the XML of a request/reply exchange
' built around records of the Asiento types. Every class is a plain holder with one private
' backing field per public property and no logic of its own, so all behaviour comes from the
' serialization attributes: element names, namespaces, nullability, attributes versus child
' elements, and which optional values get written. A request carries AsientoSM1TyPe records. A
' reply is read through IESM1V1SalType, whose single Item holds either an IESM1V1Sal with
' AsientoRespuestaSM1TyPe records or a MensajeError with ErrorFuncionalTipo entries. The date,
' movement, voucher, origin/destination, repercussion and product classes are shared by request
' and reply records, so changing one of them changes both message directions.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

''' <summary>
''' The same attribute set is repeated on every class here. XmlType places the class in a schema
''' namespace, so renaming or moving it changes the qualified XML name. Serializable lets
''' binary-style serializers copy the backing fields. DebuggerStepThrough makes the debugger step
''' over the trivial accessors. ErrorFuncionalTipo is one error entry inside
''' MensajeErrorCuerpo.ContenidoErrores. None of its four strings is IsNullable, so a Nothing member
''' is left out of the XML, and an absent element reads back as Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
Public Class ErrorFuncionalTipo

    ''' <summary>
    ''' Backing fields store whatever is assigned, unchecked. Any length, pattern or code-list rule
    ''' of the schema is not enforced by this class.
    ''' </summary>
    Private codigoErrorField As String

    Private motivoErrorField As String

    Private posicionErrorField As String

    Private valorOriginalField As String

    ''' <summary>
    ''' No DataType is given, so CodigoError maps to a plain string element, unlike the three
    ''' token-typed members that follow.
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
    ''' DataType "token" binds the element to the schema's token type. The string itself is stored
    ''' here exactly as assigned.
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
''' MensajeError is the error reply. It appears as the ErrorSalida element when IESM1V1SalType.Item
''' holds it. Its header is CabeceraMensajeType, not the CabeceraMensajeTypeResponse used by
''' IESM1V1Sal, so code that reads headers from both reply kinds must handle two distinct types.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
Public Class MensajeError

    Private cabeceraField As CabeceraMensajeType

    Private cuerpoField As MensajeErrorCuerpo

    Public Property Cabecera() As CabeceraMensajeType
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property

    ''' <summary>
    ''' Cuerpo is omitted from the XML when Nothing, and it reads back as Nothing when absent. Check
    ''' it before walking ContenidoErrores.
    ''' </summary>
    Public Property Cuerpo() As MensajeErrorCuerpo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
End Class

''' <summary>
''' AnonymousType maps this class to an inline type inside the MensajeError schema rather than a
''' named one, so it cannot be used as an xsi:type elsewhere.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
Public Class MensajeErrorCuerpo

    Private contenidoErroresField() As ErrorFuncionalTipo

    ''' <summary>
    ''' The array is written as a ContenidoErrores wrapper holding one ErrorFuncional child per
    ''' entry; for example, two entries give a wrapper with two ErrorFuncional children. A Nothing
    ''' array drops the wrapper entirely, while an empty array still writes the wrapper with no
    ''' children.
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
''' AsientoRespuestaSM1TyPe is one reply record, read from each Asiento element under
''' IESM1V1Sal.Cuerpo. Its sections have the same types as AsientoSM1TyPe apart from
''' DatosIdentificativosAsiento. The shared section objects can therefore be assigned across
''' directly, but the identifying data needs copying member by member.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Sal.xsd")>  _
Public Class AsientoRespuestaSM1TyPe

    ''' <summary>
    ''' This identifying-data type is specific to the reply. It carries NumeroAsiento and
    ''' TipoAsiento, which the request's identifying-data type does not have.
    ''' </summary>
    Private datosIdentificativosAsientoField As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento

    Private datosFechaField As DatosFechaType

    Private datosMovimientoField As DatosMovimientoType

    Private datosJustificanteField As DatosJustificanteType

    Private datosOrigenDestinoField As DatosOrigenDestinoType

    Private datosRepercusionField As DatosRepercusionType

    Private datosProductoField As DatosProductoAlmDepType

    Private observacionesField As String

    ''' <summary>
    ''' The section properties are class references without IsNullable, so any section left as
    ''' Nothing is simply absent from the XML. XmlSerializer writes the elements in the order the
    ''' properties are declared here, so reordering them can change the element order.
    ''' </summary>
    Public Property DatosIdentificativosAsiento() As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento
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

    Public Property DatosProducto() As DatosProductoAlmDepType
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property

    ''' <summary>
    ''' IsNullable makes a Nothing value serialize as an empty element marked xsi:nil instead of
    ''' being omitted. Reading a nil element gives Nothing.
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

''' <summary>
''' This anonymous type holds the reply record's identifying data. NumeroAsiento and TipoAsiento are
''' dropped from the XML when Nothing. The two IsNullable members below always appear, either with
''' their text or as nil elements.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Sal.xsd")>  _
Public Class AsientoRespuestaSM1TyPeDatosIdentificativosAsiento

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

''' <summary>
''' DatosFechaType holds the dates of a record and is shared by request and reply records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class DatosFechaType

    ''' <summary>
    ''' FechaMovimiento has no Specified companion, so it is always written. If never assigned, it
    ''' goes out as Date.MinValue rather than being left out.
    ''' </summary>
    Private fechaMovimientoField As Date

    Private fechaRegistroContableField As Date

    ''' <summary>
    ''' This flag backs FechaRegistroContableSpecified and starts False, so the optional date is
    ''' suppressed until the flag is set.
    ''' </summary>
    Private fechaRegistroContableFieldSpecified As Boolean

    ''' <summary>
    ''' DataType "date" writes only the calendar date and drops the time of day. Values read back
    ''' therefore carry a midnight time.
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
    ''' XmlSerializer writes FechaRegistroContable only when this flag is True, and on reading it
    ''' sets the flag True exactly when the element was present. Example: assigning a date but
    ''' leaving the flag False sends no element. XmlIgnore keeps the flag itself out of the XML.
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

''' <summary>
''' DatosMovimientoType has three strings. TipoMovimiento and Regimen are IsNullable and become nil
''' elements when Nothing. DiferenciasDeMenos is not, so it is omitted when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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
''' Both members are IsNullable. Whenever this section is written, both elements appear, each either
''' with text or as nil.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class DatosJustificanteType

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

''' <summary>
''' DatosOrigenDestinoType has four plain strings, none nullable, so each Nothing member is omitted.
''' No element name is set, so each XML element name is the property name verbatim, OD_ prefix
''' included; renaming a property renames its element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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
''' DatosRepercusionType has the same shape as the first three members of DatosOrigenDestinoType but
''' with REP_ names. It is a separate class, so values must be copied member by member between the
''' two.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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
''' DatosProductoAlmDepType is the product section of both request and reply records. Cantidad is
''' always written. The alcohol and tobacco subsections are independent optional references, and
''' nothing here prevents both from being set together.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoAlmDepType

    Private epigrafeFiscalField As String

    Private codigoEpigrafeField As String

    Private codigoNCField As String

    ''' <summary>
    ''' Cantidad is a Decimal with no Specified flag. An unassigned value is written as 0 rather
    ''' than being omitted.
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

    ''' <summary>
    ''' Decimals are written through XmlConvert using invariant formatting, so 12.5 is always
    ''' written as "12.5", whatever the thread culture.
    ''' </summary>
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
    ''' When DatosAlcohol is Nothing, the whole alcohol subsection is absent from the XML.
    ''' </summary>
    Public Property DatosAlcohol() As DatosProductoAlmDepTypeDatosAlcohol
        Get
            Return Me.datosAlcoholField
        End Get
        Set
            Me.datosAlcoholField = value
        End Set
    End Property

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
''' This anonymous type is the alcohol subsection of DatosProductoAlmDepType. It has two optional
''' Decimals, each gated by its own Specified flag, plus an optional DatosEnvase reference that is
''' omitted when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoAlmDepTypeDatosAlcohol

    Private gradoAlcoholicoField As Decimal

    Private gradoAlcoholicoFieldSpecified As Boolean

    Private cantidadAbsolutaField As Decimal

    Private cantidadAbsolutaFieldSpecified As Boolean

    Private datosEnvaseField As DatosEnvaseType

    ''' <summary>
    ''' GradoAlcoholico reaches the XML only when GradoAlcoholicoSpecified is True. Example: setting
    ''' 40 with the flag left False sends nothing. Setting the flag to True as well sends an element
    ''' containing 40.
    ''' </summary>
    Public Property GradoAlcoholico() As Decimal
        Get
            Return Me.gradoAlcoholicoField
        End Get
        Set
            Me.gradoAlcoholicoField = value
        End Set
    End Property

    ''' <summary>
    ''' The serializer reads and writes this flag by the name pattern FieldName + "Specified", so
    ''' renaming either this or GradoAlcoholico breaks the pairing. XmlIgnore keeps the flag itself
    ''' out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property GradoAlcoholicoSpecified() As Boolean
        Get
            Return Me.gradoAlcoholicoFieldSpecified
        End Get
        Set
            Me.gradoAlcoholicoFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' CantidadAbsoluta is gated by CantidadAbsolutaSpecified in the same way as GradoAlcoholico,
    ''' and the two flags are independent of each other.
    ''' </summary>
    Public Property CantidadAbsoluta() As Decimal
        Get
            Return Me.cantidadAbsolutaField
        End Get
        Set
            Me.cantidadAbsolutaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CantidadAbsolutaSpecified() As Boolean
        Get
            Return Me.cantidadAbsolutaFieldSpecified
        End Get
        Set
            Me.cantidadAbsolutaFieldSpecified = value
        End Set
    End Property

    Public Property DatosEnvase() As DatosEnvaseType
        Get
            Return Me.datosEnvaseField
        End Get
        Set
            Me.datosEnvaseField = value
        End Set
    End Property
End Class

''' <summary>
''' DatosEnvaseType is the container data. TipoEnvase is omitted when Nothing. CapacidadEnvase and
''' NumeroEnvases are optional Decimals written only when their Specified flags are True.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class DatosEnvaseType

    Private tipoEnvaseField As String

    Private capacidadEnvaseField As Decimal

    Private capacidadEnvaseFieldSpecified As Boolean

    Private numeroEnvasesField As Decimal

    Private numeroEnvasesFieldSpecified As Boolean

    Public Property TipoEnvase() As String
        Get
            Return Me.tipoEnvaseField
        End Get
        Set
            Me.tipoEnvaseField = value
        End Set
    End Property

    Public Property CapacidadEnvase() As Decimal
        Get
            Return Me.capacidadEnvaseField
        End Get
        Set
            Me.capacidadEnvaseField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CapacidadEnvaseSpecified() As Boolean
        Get
            Return Me.capacidadEnvaseFieldSpecified
        End Get
        Set
            Me.capacidadEnvaseFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' NumeroEnvases is declared Decimal, so a fractional count can be represented. Nothing here
    ''' restricts it to whole numbers.
    ''' </summary>
    Public Property NumeroEnvases() As Decimal
        Get
            Return Me.numeroEnvasesField
        End Get
        Set
            Me.numeroEnvasesField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NumeroEnvasesSpecified() As Boolean
        Get
            Return Me.numeroEnvasesFieldSpecified
        End Get
        Set
            Me.numeroEnvasesFieldSpecified = value
        End Set
    End Property
End Class

''' <summary>
''' DatosTabacoType is the tobacco subsection. It has four optional Decimals, each with its own
''' Specified flag, so any subset can be sent, plus DescripcionUnidadVenta, which is omitted when
''' Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class DatosTabacoType

    Private pesoBrutoField As Decimal

    Private pesoBrutoFieldSpecified As Boolean

    Private valorGlobalTabacoField As Decimal

    Private valorGlobalTabacoFieldSpecified As Boolean

    Private precioVentaPublicoField As Decimal

    Private precioVentaPublicoFieldSpecified As Boolean

    Private contenidoUnidadVentaField As Decimal

    Private contenidoUnidadVentaFieldSpecified As Boolean

    Private descripcionUnidadVentaField As String

    ''' <summary>
    ''' Example: setting PesoBruto and PesoBrutoSpecified but only ValorGlobalTabaco without its
    ''' flag writes the weight element alone.
    ''' </summary>
    Public Property PesoBruto() As Decimal
        Get
            Return Me.pesoBrutoField
        End Get
        Set
            Me.pesoBrutoField = value
        End Set
    End Property

    ''' <summary>
    ''' When a reply is read, this flag is the only way to tell a missing PesoBruto from a received
    ''' 0.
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
    ''' ContenidoUnidadVenta follows the same pattern and is written only together with
    ''' ContenidoUnidadVentaSpecified.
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
    ''' DescripcionUnidadVenta is a reference type, so it needs no flag; Nothing alone keeps it out
    ''' of the XML.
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
''' DatosPresentacionType appears inside CabeceraMensajeTypeResponse. FechaPresentacion has no
''' DataType, so unlike the DatosFechaType dates it is a dateTime that keeps the time of day. It has
''' no Specified flag, so it is always written.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
Public Class DatosPresentacionType

    Private fechaPresentacionField As Date

    Private cSVField As String

    Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud

    Public Property FechaPresentacion() As Date
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property

    ''' <summary>
    ''' CSV is a plain string, omitted from the XML when Nothing.
    ''' </summary>
    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set
            Me.cSVField = value
        End Set
    End Property

    ''' <summary>
    ''' DatosPresentadorSolicitud is an anonymous nested type. When Nothing, the element is omitted.
    ''' </summary>
    Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
        Get
            Return Me.datosPresentadorSolicitudField
        End Get
        Set
            Me.datosPresentadorSolicitudField = value
        End Set
    End Property
End Class

''' <summary>
''' This anonymous type is the NIFPr / RazonSocialPr pair nested in DatosPresentacionType. Neither
''' member is nullable, so each is dropped when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
Public Class DatosPresentacionTypeDatosPresentadorSolicitud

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

''' <summary>
''' CabeceraMensajeTypeResponse is the header of the success reply IESM1V1Sal. IdentificadorMensaje
''' is IsNullable and becomes a nil element when Nothing. The two section references are simply
''' omitted when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraMensajeTypeResponse

    Private identificadorMensajeField As String

    Private datosEstablecimientoField As DatosEstablecimientoType

    Private datosPresentacionField As DatosPresentacionType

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

''' <summary>
''' IESM1V1Sal is the success reply root. It holds the header, the array of reply records, and two
''' XML attributes, Id and Test. It reaches callers as IESM1V1SalType.Item when the reply element is
''' named IESM1V1Sal.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Sal.xsd")>  _
Public Class IESM1V1Sal

    Private cabeceraField As CabeceraMensajeTypeResponse

    Private cuerpoField() As AsientoRespuestaSM1TyPe

    Private idField As String

    Private testField As String

    Public Property Cabecera() As CabeceraMensajeTypeResponse
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property

    ''' <summary>
    ''' The records are wrapped in a Cuerpo element with one Asiento child each; for example, three
    ''' records give three Asiento children. A reply with no Cuerpo element leaves this Nothing, so
    ''' check it before looping.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
    Public Property Cuerpo() As AsientoRespuestaSM1TyPe()
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlAttribute makes Id an attribute on the IESM1V1Sal element rather than a child element. A
    ''' Nothing value omits the attribute.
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
    ''' Test is an attribute typed as String, not Boolean, so its received value must be compared as
    ''' text.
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
''' IESM1V1SalType is the reply wrapper. Its single Item is a choice between the error reply and the
''' success reply, each in its own schema namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1.wsdl")>  _
Public Class IESM1V1SalType

    ''' <summary>
    ''' itemField is typed Object because it holds one of two unrelated classes. Only the two types
    ''' listed on Item can be serialized.
    ''' </summary>
    Private itemField As Object

    ''' <summary>
    ''' On reading, an ErrorSalida element yields a MensajeError and an IESM1V1Sal element yields an
    ''' IESM1V1Sal, so callers branch with TypeOf ... Is. On writing, the element name is chosen
    ''' from the runtime type; any other type makes serialization fail with
    ''' InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"),  _
     System.Xml.Serialization.XmlElementAttribute("IESM1V1Sal", GetType(IESM1V1Sal), [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Sal.xsd")>  _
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
''' AsientoSM1TyPe is one request record. Its layout matches AsientoRespuestaSM1TyPe except for its
''' identifying-data type and its namespace. The shared section classes mean the same objects can
''' populate either kind of record.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Ent.xsd")>  _
Public Class AsientoSM1TyPe

    ''' <summary>
    ''' The request identifying data carries only the two nullable reference numbers. There are no
    ''' NumeroAsiento or TipoAsiento members to fill.
    ''' </summary>
    Private datosIdentificativosAsientoField As AsientoSM1TyPeDatosIdentificativosAsiento

    Private datosFechaField As DatosFechaType

    Private datosMovimientoField As DatosMovimientoType

    Private datosJustificanteField As DatosJustificanteType

    Private datosOrigenDestinoField As DatosOrigenDestinoType

    Private datosRepercusionField As DatosRepercusionType

    Private datosProductoField As DatosProductoAlmDepType

    Private observacionesField As String

    Public Property DatosIdentificativosAsiento() As AsientoSM1TyPeDatosIdentificativosAsiento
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

    Public Property DatosProducto() As DatosProductoAlmDepType
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property

    ''' <summary>
    ''' Observaciones is IsNullable here as well, so a Nothing value is sent as a nil element rather
    ''' than omitted.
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

''' <summary>
''' AsientoSM1TyPeDatosIdentificativosAsiento is the anonymous identifying-data type of a request
''' record. Both members are IsNullable, so whenever this section is present, both elements always
''' appear.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Ent.xsd")>  _
Public Class AsientoSM1TyPeDatosIdentificativosAsiento

    Private numReferenciaInternoField As String

    Private numAsientoPrevioField As String

    ''' <summary>
    ''' Example: NumReferenciaInterno set to "R1" with NumAsientoPrevio left Nothing writes an
    ''' element containing R1, followed by a nil NumAsientoPrevio element.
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
