' Maps the XML of a query service and its replies onto plain classes that XmlSerializer can read
' and write. The classes hold no logic: each property only stores a value, and the attributes on
' it decide how that value appears in the XML. A reply is read into IESH2V1SalType, whose Item
' holds either an IESH2V1Sal with results or a MensajeError. A result goes from its header to
' Cuerpo.Asiento, where each AsientoCompletoSH2TyPe is built from shared section types such as
' DatosFechaType and DatosProductoTypeHidrocarburos, and then to Cuerpo.Paginacion. A request body
' is built from CuerpoConsultaTyPe, which holds a paging key and a filter made of optional parts.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ads"& _ 
    "i/lico/ws/v1/comun/Error.xsd")>  _
Partial Public Class ErrorFuncionalTipo
    
    ''' <summary>
    ''' Backs CodigoError, a plain string element with no IsNullable flag. If it is left as Nothing,
    ''' the element is left out of the written XML rather than written empty.
    ''' </summary>
    Private codigoErrorField As String
    
    ''' <summary>
    ''' Backs MotivoError. DataType:="token" maps it to the XML Schema token type instead of plain
    ''' string. The value is still held and returned as ordinary .NET text.
    ''' </summary>
    Private motivoErrorField As String
    
    ''' <summary>
    ''' PosicionError is also token-typed and kept as text, not as a number. Code that needs it as a
    ''' number must parse it.
    ''' </summary>
    Private posicionErrorField As String
    
    ''' <summary>
    ''' ValorOriginal is token-typed like the two fields above. Like every reference-typed field in
    ''' this class, it is Nothing until set or read, and a Nothing value is dropped from the output.
    ''' </summary>
    Private valorOriginalField As String
    
    '''<comentarios/>
    Public Property CodigoError() As String
        Get
            Return Me.codigoErrorField
        End Get
        Set
            Me.codigoErrorField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property MotivoError() As String
        Get
            Return Me.motivoErrorField
        End Get
        Set
            Me.motivoErrorField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property PosicionError() As String
        Get
            Return Me.posicionErrorField
        End Get
        Set
            Me.posicionErrorField = value
        End Set
    End Property
    
    '''<comentarios/>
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

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Error.xsd")>  _
Partial Public Class MensajeError
    
    ''' <summary>
    ''' Header of an error reply. It is of type CabeceraMensajeType, not the
    ''' CabeceraConsultaTypeResponse that IESH2V1Sal carries, so code reading a header must first
    ''' know which kind of reply it holds.
    ''' </summary>
    Private cabeceraField As CabeceraMensajeType
    
    ''' <summary>
    ''' Body of an error reply. The individual ErrorFuncionalTipo entries are reached through
    ''' Cuerpo.ContenidoErrores, so both Cuerpo and that array must be checked for Nothing before
    ''' use.
    ''' </summary>
    Private cuerpoField As MensajeErrorCuerpo
    
    ''' <summary>
    ''' Because of the XmlAttribute on the Id property, this value is written as an Id attribute on
    ''' the message element, not as a child element. A Nothing value leaves the attribute out.
    ''' </summary>
    Private idField As String
    
    ''' <summary>
    ''' Test is also written as an attribute. It is stored as free text, and this class does not
    ''' limit which values it may hold.
    ''' </summary>
    Private testField As String
    
    '''<comentarios/>
    Public Property Cabecera() As CabeceraMensajeType
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property Cuerpo() As MensajeErrorCuerpo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    '''<comentarios/>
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

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
    "s/es/aeat/adsi/lico/ws/v1/comun/Error.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class MensajeErrorCuerpo
    
    ''' <summary>
    ''' XmlArrayItem wraps the array in a ContenidoErrores element with one ErrorFuncional child per
    ''' entry, so three child elements read back as an array of length 3. With IsNullable:=false,
    ''' Nothing entries in the array are not written as nil elements.
    ''' </summary>
    Private contenidoErroresField() As ErrorFuncionalTipo
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
    Public Property ContenidoErrores() As ErrorFuncionalTipo()
        Get
            ' Returns the stored array reference itself, not a copy, so a change a caller makes to
            ' its elements is seen by this object.
            Return Me.contenidoErroresField
        End Get
        Set
            Me.contenidoErroresField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosProductoTypeHidrocarburos
    
    ''' <summary>
    ''' Plain string element. A Nothing value is dropped when writing, so a missing element and an
    ''' unset property cannot be told apart.
    ''' </summary>
    Private epigrafeFiscalField As String
    
    ''' <summary>
    ''' Stored next to EpigrafeFiscal with no link between them. This class never checks that the
    ''' two fields agree.
    ''' </summary>
    Private codigoEpigrafeField As String
    
    ''' <summary>
    ''' Kept as a string, so the code text, including any leading zeros, survives a read and a write
    ''' unchanged. A numeric type would not keep leading zeros.
    ''' </summary>
    Private codigoNCField As String
    
    ''' <summary>
    ''' A Decimal with no Specified companion, so the element is always written. An object whose
    ''' Cantidad was never set sends 0 rather than leaving the element out.
    ''' </summary>
    Private cantidadField As Decimal
    
    ''' <summary>
    ''' Unit for Cantidad, stored apart from it. Nothing here converts units, so code reading
    ''' Cantidad must also read this value to interpret the number.
    ''' </summary>
    Private unidadMedidaField As String
    
    Private descripcionProductoField As String
    
    ''' <summary>
    ''' Free-text reference string. Like the other string members, Nothing means the element is not
    ''' written.
    ''' </summary>
    Private refProductoField As String
    
    ''' <summary>
    ''' Written only when DensidadSpecified is True. Setting Densidad alone, for example to 0.835,
    ''' leaves the flag False, and the element is missing from the output.
    ''' </summary>
    Private densidadField As Decimal
    
    ''' <summary>
    ''' Follows XmlSerializer's convention of a member name plus Specified, and XmlIgnore keeps the
    ''' flag itself out of the XML. When reading, the flag is set True only if a Densidad element
    ''' was present, which is how a real density of 0 is told apart from an absent one.
    ''' </summary>
    Private densidadFieldSpecified As Boolean
    
    ''' <summary>
    ''' Nested section that holds only PoderCalorifico. If it is Nothing, the whole
    ''' DatosHidrocarburos element is left out.
    ''' </summary>
    Private datosHidrocarburosField As DatosProductoTypeHidrocarburosDatosHidrocarburos
    
    '''<comentarios/>
    Public Property EpigrafeFiscal() As String
        Get
            Return Me.epigrafeFiscalField
        End Get
        Set
            Me.epigrafeFiscalField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property CodigoEpigrafe() As String
        Get
            Return Me.codigoEpigrafeField
        End Get
        Set
            Me.codigoEpigrafeField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property CodigoNC() As String
        Get
            Return Me.codigoNCField
        End Get
        Set
            Me.codigoNCField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property Cantidad() As Decimal
        Get
            Return Me.cantidadField
        End Get
        Set
            Me.cantidadField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property UnidadMedida() As String
        Get
            Return Me.unidadMedidaField
        End Get
        Set
            Me.unidadMedidaField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DescripcionProducto() As String
        Get
            Return Me.descripcionProductoField
        End Get
        Set
            Me.descripcionProductoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property RefProducto() As String
        Get
            Return Me.refProductoField
        End Get
        Set
            Me.refProductoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property Densidad() As Decimal
        Get
            Return Me.densidadField
        End Get
        Set
            Me.densidadField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DensidadSpecified() As Boolean
        Get
            Return Me.densidadFieldSpecified
        End Get
        Set
            Me.densidadFieldSpecified = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosHidrocarburos() As DatosProductoTypeHidrocarburosDatosHidrocarburos
        Get
            Return Me.datosHidrocarburosField
        End Get
        Set
            Me.datosHidrocarburosField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
    "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosProductoTypeHidrocarburosDatosHidrocarburos
    
    ''' <summary>
    ''' A Decimal with no Specified flag. Once the parent element is written, this child is always
    ''' written too, with 0 if it was never set.
    ''' </summary>
    Private poderCalorificoField As Decimal
    
    '''<comentarios/>
    Public Property PoderCalorifico() As Decimal
        Get
            Return Me.poderCalorificoField
        End Get
        Set
            Me.poderCalorificoField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosRepercusionType
    
    ''' <summary>
    ''' XmlSerializer matches elements to properties by property name, so the REP_ names must stay
    ''' exactly as they are. Renaming a property changes the XML it reads and writes unless an
    ''' XmlElement name is added to keep the old one.
    ''' </summary>
    Private rEP_TipDocumentoIdentField As String
    
    ''' <summary>
    ''' Document number held as text, so its content is passed through exactly as received, with no
    ''' numeric conversion.
    ''' </summary>
    Private rEP_NUMDocumentoIdentField As String
    
    ''' <summary>
    ''' Free-text string element. Nothing leaves it out of the output.
    ''' </summary>
    Private rEP_RazonSocialField As String
    
    '''<comentarios/>
    Public Property REP_TipDocumentoIdent() As String
        Get
            Return Me.rEP_TipDocumentoIdentField
        End Get
        Set
            Me.rEP_TipDocumentoIdentField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property REP_NUMDocumentoIdent() As String
        Get
            Return Me.rEP_NUMDocumentoIdentField
        End Get
        Set
            Me.rEP_NUMDocumentoIdentField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property REP_RazonSocial() As String
        Get
            Return Me.rEP_RazonSocialField
        End Get
        Set
            Me.rEP_RazonSocialField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosOrigenDestinoType
    
    ''' <summary>
    ''' The OD_ properties, like the REP_ ones, are matched to element names by their exact
    ''' spelling, so they must not be renamed.
    ''' </summary>
    Private oD_TipDocumentoIdentField As String
    
    Private oD_NUMDocumentoIdentField As String
    
    Private oD_RazonSocialField As String
    
    ''' <summary>
    ''' A plain string element like the fields next to it. Its name is matched literally against the
    ''' XML element name.
    ''' </summary>
    Private oD_SYNOLOR_SeedField As String
    
    '''<comentarios/>
    Public Property OD_TipDocumentoIdent() As String
        Get
            Return Me.oD_TipDocumentoIdentField
        End Get
        Set
            Me.oD_TipDocumentoIdentField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property OD_NUMDocumentoIdent() As String
        Get
            Return Me.oD_NUMDocumentoIdentField
        End Get
        Set
            Me.oD_NUMDocumentoIdentField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property OD_RazonSocial() As String
        Get
            Return Me.oD_RazonSocialField
        End Get
        Set
            Me.oD_RazonSocialField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property OD_SYNOLOR_Seed() As String
        Get
            Return Me.oD_SYNOLOR_SeedField
        End Get
        Set
            Me.oD_SYNOLOR_SeedField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Tipos.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosJustificanteType
    
    ''' <summary>
    ''' Because of IsNullable:=true, a Nothing value is written as an element with xsi:nil="true"
    ''' instead of being dropped, and a nil element reads back as Nothing.
    ''' </summary>
    Private tipoJustificanteField As String
    
    ''' <summary>
    ''' Behaves the same as TipoJustificante. An empty DatosJustificanteType therefore still writes
    ''' both elements, each marked nil.
    ''' </summary>
    Private numJustificanteField As String
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TipoJustificante() As String
        Get
            Return Me.tipoJustificanteField
        End Get
        Set
            Me.tipoJustificanteField = value
        End Set
    End Property
    
    '''<comentarios/>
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

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Tipos.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosOpeTransformacionType
    
    ''' <summary>
    ''' The four members of this class have no IsNullable flag, unlike those of
    ''' DatosJustificanteType. Each one that is Nothing is simply absent from the output.
    ''' </summary>
    Private tipoOpTransformacionField As String
    
    Private numOpTransformacionField As String
    
    ''' <summary>
    ''' Description paired with UniProcFracCodigo. The two are stored separately, and nothing keeps
    ''' them consistent.
    ''' </summary>
    Private uniProcFracDescripcionField As String
    
    Private uniProcFracCodigoField As String
    
    '''<comentarios/>
    Public Property TipoOpTransformacion() As String
        Get
            Return Me.tipoOpTransformacionField
        End Get
        Set
            Me.tipoOpTransformacionField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property NumOpTransformacion() As String
        Get
            Return Me.numOpTransformacionField
        End Get
        Set
            Me.numOpTransformacionField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property UniProcFracDescripcion() As String
        Get
            Return Me.uniProcFracDescripcionField
        End Get
        Set
            Me.uniProcFracDescripcionField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property UniProcFracCodigo() As String
        Get
            Return Me.uniProcFracCodigoField
        End Get
        Set
            Me.uniProcFracCodigoField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Tipos.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosMovimientoType
    
    ''' <summary>
    ''' Nullable element: Nothing is written as xsi:nil rather than being left out.
    ''' </summary>
    Private tipoMovimientoField As String
    
    ''' <summary>
    ''' Has no IsNullable flag, unlike the two members around it. Nothing here means no element at
    ''' all, while TipoMovimiento and Regimen write a nil element instead.
    ''' </summary>
    Private diferenciasDeMenosField As String
    
    ''' <summary>
    ''' Nullable like TipoMovimiento, so an unset value still produces an element marked nil.
    ''' </summary>
    Private regimenField As String
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TipoMovimiento() As String
        Get
            Return Me.tipoMovimientoField
        End Get
        Set
            Me.tipoMovimientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DiferenciasDeMenos() As String
        Get
            Return Me.diferenciasDeMenosField
        End Get
        Set
            Me.diferenciasDeMenosField = value
        End Set
    End Property
    
    '''<comentarios/>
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

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Tipos.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosFechaType
    
    ''' <summary>
    ''' DataType:="date" writes only the calendar day and drops any time of day, so 15:30 on a given
    ''' day reads back as midnight of that day. With no Specified flag, the element is always
    ''' written, and an unset value goes out as 0001-01-01.
    ''' </summary>
    Private fechaMovimientoField As Date
    
    ''' <summary>
    ''' Uses the same date-only mapping as FechaMovimiento, but it is written only when
    ''' FechaRegistroContableSpecified is True.
    ''' </summary>
    Private fechaRegistroContableField As Date
    
    ''' <summary>
    ''' When reading, this becomes True only if the element was present. When writing, it must be
    ''' set True by hand, or a date assigned to FechaRegistroContable is silently left out.
    ''' </summary>
    Private fechaRegistroContableFieldSpecified As Boolean
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaMovimiento() As Date
        Get
            Return Me.fechaMovimientoField
        End Get
        Set
            Me.fechaMovimientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaRegistroContable() As Date
        Get
            Return Me.fechaRegistroContableField
        End Get
        Set
            Me.fechaRegistroContableField = value
        End Set
    End Property
    
    '''<comentarios/>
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

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/consultas/hid/IESH2V1Sal.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class AsientoCompletoSH2TyPe
    
    ''' <summary>
    ''' Identification block of one entry. An entry is a tree of section objects, each Nothing until
    ''' it is set or read, so every level must be checked before it is used.
    ''' </summary>
    Private datosIdentificativosAsientoField As AsientoCompletoSH2TyPeDatosIdentificativosAsiento
    
    ''' <summary>
    ''' Section of type DatosFechaType, whose movement date is always written and whose accounting
    ''' date is optional.
    ''' </summary>
    Private datosFechaField As DatosFechaType
    
    Private datosMovimientoField As DatosMovimientoType
    
    Private datosOpeTransformacionField As DatosOpeTransformacionType
    
    Private datosJustificanteField As DatosJustificanteType
    
    ''' <summary>
    ''' Holds the counterparty identification strings. If it is Nothing, the whole
    ''' DatosOrigenDestino element is omitted.
    ''' </summary>
    Private datosOrigenDestinoField As DatosOrigenDestinoType
    
    Private datosRepercusionField As DatosRepercusionType
    
    ''' <summary>
    ''' Product section of type DatosProductoTypeHidrocarburos. Its quantity is always written, and
    ''' its density only when flagged.
    ''' </summary>
    Private datosProductoField As DatosProductoTypeHidrocarburos
    
    ''' <summary>
    ''' The only direct string member of an entry. Because of IsNullable:=true, an unset value is
    ''' written as a nil Observaciones element rather than being left out.
    ''' </summary>
    Private observacionesField As String
    
    ''' <summary>
    ''' Submission details: a full date and time plus the CSV string.
    ''' </summary>
    Private datosPresentacionField As AsientoCompletoSH2TyPeDatosPresentacion
    
    '''<comentarios/>
    Public Property DatosIdentificativosAsiento() As AsientoCompletoSH2TyPeDatosIdentificativosAsiento
        Get
            Return Me.datosIdentificativosAsientoField
        End Get
        Set
            Me.datosIdentificativosAsientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosFecha() As DatosFechaType
        Get
            Return Me.datosFechaField
        End Get
        Set
            Me.datosFechaField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosMovimiento() As DatosMovimientoType
        Get
            Return Me.datosMovimientoField
        End Get
        Set
            Me.datosMovimientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
        Get
            Return Me.datosOpeTransformacionField
        End Get
        Set
            Me.datosOpeTransformacionField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosJustificante() As DatosJustificanteType
        Get
            Return Me.datosJustificanteField
        End Get
        Set
            Me.datosJustificanteField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosOrigenDestino() As DatosOrigenDestinoType
        Get
            Return Me.datosOrigenDestinoField
        End Get
        Set
            Me.datosOrigenDestinoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosRepercusion() As DatosRepercusionType
        Get
            Return Me.datosRepercusionField
        End Get
        Set
            Me.datosRepercusionField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosProducto() As DatosProductoTypeHidrocarburos
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Observaciones() As String
        Get
            Return Me.observacionesField
        End Get
        Set
            Me.observacionesField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosPresentacion() As AsientoCompletoSH2TyPeDatosPresentacion
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
    "s/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
Partial Public Class AsientoCompletoSH2TyPeDatosIdentificativosAsiento
    
    ''' <summary>
    ''' Entry number kept as a string, so its exact text, including any leading zeros, is preserved.
    ''' </summary>
    Private numeroAsientoField As String
    
    ''' <summary>
    ''' The short form XmlElement is the same attribute as XmlElementAttribute. With
    ''' IsNullable:=true, Nothing is written as a nil element.
    ''' </summary>
    Private numReferenciaInternoField As String
    
    ''' <summary>
    ''' Also nullable, so an entry with no previous entry still writes this element, marked nil.
    ''' </summary>
    Private numAsientoPrevioField As String
    
    Private tipoAsientoField As String
    
    ''' <summary>
    ''' Has no IsNullable flag, so when it is Nothing the element is omitted rather than written as
    ''' nil.
    ''' </summary>
    Private motivoAnulacionField As String
    
    '''<comentarios/>
    Public Property NumeroAsiento() As String
        Get
            Return Me.numeroAsientoField
        End Get
        Set
            Me.numeroAsientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElement(IsNullable:=true)>  _
    Public Property NumReferenciaInterno() As String
        Get
            Return Me.numReferenciaInternoField
        End Get
        Set
            Me.numReferenciaInternoField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElement(IsNullable:=true)>  _
    Public Property NumAsientoPrevio() As String
        Get
            Return Me.numAsientoPrevioField
        End Get
        Set
            Me.numAsientoPrevioField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property TipoAsiento() As String
        Get
            Return Me.tipoAsientoField
        End Get
        Set
            Me.tipoAsientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property MotivoAnulacion() As String
        Get
            Return Me.motivoAnulacionField
        End Get
        Set
            Me.motivoAnulacionField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
    "s/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
Partial Public Class AsientoCompletoSH2TyPeDatosPresentacion
    
    ''' <summary>
    ''' Has no DataType, so unlike the dates in DatosFechaType it maps to a full date and time and
    ''' keeps the time of day. With no Specified flag, it is always written.
    ''' </summary>
    Private fechaPresentacionField As Date
    
    ''' <summary>
    ''' Plain string element. Nothing omits it.
    ''' </summary>
    Private cSVField As String
    
    '''<comentarios/>
    Public Property FechaPresentacion() As Date
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set
            Me.cSVField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Cabeceras.xsd")>  _
Partial Public Class CabeceraConsultaTypeResponse
    
    ''' <summary>
    ''' Nullable element, so a reply header without an identifier still carries a nil
    ''' IdentificadorMensaje element.
    ''' </summary>
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
    ''' <summary>
    ''' A full date-and-time value with no Specified flag. It is always written, and if unset it
    ''' holds Date.MinValue.
    ''' </summary>
    Private fechaConsultaField As Date
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property IdentificadorMensaje() As String
        Get
            Return Me.identificadorMensajeField
        End Get
        Set
            Me.identificadorMensajeField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosEstablecimiento() As DatosEstablecimientoType
        Get
            Return Me.datosEstablecimientoField
        End Get
        Set
            Me.datosEstablecimientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property FechaConsulta() As Date
        Get
            Return Me.fechaConsultaField
        End Get
        Set
            Me.fechaConsultaField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
Partial Public Class IESH2V1Sal
    
    ''' <summary>
    ''' Result header of type CabeceraConsultaTypeResponse. It holds a message identifier,
    ''' establishment data and the query time.
    ''' </summary>
    Private cabeceraField As CabeceraConsultaTypeResponse
    
    ''' <summary>
    ''' Result body. Entries and paging information are both reached through it, so it must be
    ''' checked for Nothing before its members are used.
    ''' </summary>
    Private cuerpoField As IESH2V1SalCuerpo
    
    ''' <summary>
    ''' Written as an Id attribute on the result element, the same way as on MensajeError.
    ''' </summary>
    Private idField As String
    
    ''' <summary>
    ''' Written as a Test attribute. It is free text, the same as on MensajeError.
    ''' </summary>
    Private testField As String
    
    '''<comentarios/>
    Public Property Cabecera() As CabeceraConsultaTypeResponse
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property Cuerpo() As IESH2V1SalCuerpo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    '''<comentarios/>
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

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
    "s/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
Partial Public Class IESH2V1SalCuerpo
    
    ''' <summary>
    ''' XmlElement("Asiento") on an array gives no wrapper element. Each entry is a separate Asiento
    ''' element placed directly inside Cuerpo, so five such elements read back as an array of length
    ''' 5. This differs from ContenidoErrores, which has a wrapper.
    ''' </summary>
    Private asientoField() As AsientoCompletoSH2TyPe
    
    ''' <summary>
    ''' Paging block sent with the entries, holding the current page and a more-records indicator.
    ''' </summary>
    Private paginacionField As IESH2V1SalCuerpoPaginacion
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute("Asiento")>  _
    Public Property Asiento() As AsientoCompletoSH2TyPe()
        Get
            Return Me.asientoField
        End Get
        Set
            Me.asientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property Paginacion() As IESH2V1SalCuerpoPaginacion
        Get
            Return Me.paginacionField
        End Get
        Set
            Me.paginacionField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
    "s/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
Partial Public Class IESH2V1SalCuerpoPaginacion
    
    ''' <summary>
    ''' A Decimal with no Specified flag, so it is always written, as 0 if it was never set.
    ''' </summary>
    Private paginaActualField As Decimal
    
    ''' <summary>
    ''' Kept as a string, not a Boolean, so code deciding whether to ask for another page must
    ''' compare the text it holds.
    ''' </summary>
    Private existenMasRegistrosField As String
    
    '''<comentarios/>
    Public Property PaginaActual() As Decimal
        Get
            Return Me.paginaActualField
        End Get
        Set
            Me.paginaActualField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property ExistenMasRegistros() As String
        Get
            Return Me.existenMasRegistrosField
        End Get
        Set
            Me.existenMasRegistrosField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/consultas/hid/IESH2V1.wsdl")>  _
Partial Public Class IESH2V1SalType
    
    ''' <summary>
    ''' The two XmlElement attributes on Item form a choice keyed on type. A MensajeError is written
    ''' as ErrorSalida and an IESH2V1Sal as IESH2V1Sal. When reading, the element name decides which
    ''' of the two types is created.
    ''' </summary>
    Private itemField As Object
    
    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_fil"& _
        "es/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd"),  _
     System.Xml.Serialization.XmlElementAttribute("IESH2V1Sal", GetType(IESH2V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/"& _
        "common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xs"& _
        "d")>  _
    Public Property Item() As Object
        Get
            ' Code reading this value should test it with TypeOf ... Is before casting. Under
            ' Option Strict Off, an implicit cast to the wrong type compiles and then fails at run
            ' time with InvalidCastException.
            Return Me.itemField
        End Get
        Set
            ' Accepts any object. A value that is neither MensajeError nor IESH2V1Sal is only
            ' rejected when XmlSerializer tries to write it, and it then throws
            ' InvalidOperationException.
            Me.itemField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/l"& _
    "ico/ws/v1/comun/Tipos.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class CuerpoConsultaTyPe
    
    ''' <summary>
    ''' Paging key of the request. If it is Nothing, the ClavePaginacion element is not sent.
    ''' </summary>
    Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion
    
    ''' <summary>
    ''' Request filter made of optional parts. Each part that is Nothing adds no element, so only
    ''' the parts that are set appear in the request.
    ''' </summary>
    Private filtroField As CuerpoConsultaTyPeFiltro
    
    '''<comentarios/>
    Public Property ClavePaginacion() As CuerpoConsultaTyPeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property Filtro() As CuerpoConsultaTyPeFiltro
        Get
            Return Me.filtroField
        End Get
        Set
            Me.filtroField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
    "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class CuerpoConsultaTyPeClavePaginacion
    
    ''' <summary>
    ''' A Decimal with no Specified flag. Once ClavePaginacion exists, Pagina is always written, and
    ''' a new object sends 0 unless the page is set.
    ''' </summary>
    Private paginaField As Decimal
    
    '''<comentarios/>
    Public Property Pagina() As Decimal
        Get
            Return Me.paginaField
        End Get
        Set
            Me.paginaField = value
        End Set
    End Property
End Class

'''<comentarios/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
    "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class CuerpoConsultaTyPeFiltro
    
    ''' <summary>
    ''' Product criteria of the filter. Like the other four parts below, it is left out of the
    ''' request when it is Nothing.
    ''' </summary>
    Private datosProductoConsultaField As CuerpoConsultaTyPeFiltroDatosProductoConsulta
    
    ''' <summary>
    ''' Movement criteria. This is a separate type from the DatosMovimientoType used in entries, so
    ''' values do not carry over between the two without copying each member.
    ''' </summary>
    Private datosMovimientoField As CuerpoConsultaTyPeFiltroDatosMovimiento
    
    ''' <summary>
    ''' Supporting-document criteria, separate from the DatosJustificanteType used in entries.
    ''' </summary>
    Private datosJustificanteField As CuerpoConsultaTyPeFiltroDatosJustificante
    
    ''' <summary>
    ''' Identification criteria, separate from the identification block type used in entries.
    ''' </summary>
    Private datosIdentificativosAsientoField As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
    
    ''' <summary>
    ''' Date-range part of the filter. If it is Nothing, the query is sent with no date criterion.
    ''' </summary>
    Private filtroFechaField As CuerpoConsultaTyPeFiltroFiltroFecha
    
    '''<comentarios/>
    Public Property DatosProductoConsulta() As CuerpoConsultaTyPeFiltroDatosProductoConsulta
        Get
            Return Me.datosProductoConsultaField
        End Get
        Set
            Me.datosProductoConsultaField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosMovimiento() As CuerpoConsultaTyPeFiltroDatosMovimiento
        Get
            Return Me.datosMovimientoField
        End Get
        Set
            Me.datosMovimientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosJustificante() As CuerpoConsultaTyPeFiltroDatosJustificante
        Get
            Return Me.datosJustificanteField
        End Get
        Set
            Me.datosJustificanteField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property DatosIdentificativosAsiento() As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
        Get
            Return Me.datosIdentificativosAsientoField
        End Get
        Set
            Me.datosIdentificativosAsientoField = value
        End Set
    End Property
    
    '''<comentarios/>
    Public Property FiltroFecha() As CuerpoConsultaTyPeFiltroFiltroFecha
        Get
            Return Me.filtroFechaField
        End Get
        Set
            Me.filtroFechaField = value
        End Set
    End Property
End Class
