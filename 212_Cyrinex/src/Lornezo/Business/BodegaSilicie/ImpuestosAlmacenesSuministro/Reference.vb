' Declares the classes that XmlSerializer reads and writes for one reply message, along with the
' error, header and data types that the reply nests. IESM1V1SalType is the outer holder. Its Item
' holds either an IESM1V1Sal success body or a MensajeError: reading picks the class by element
' name, and writing picks the element name by runtime type. IESM1V1Sal pairs a response header
' with an array of AsientoRespuestaSM1TyPe entries, and each entry nests date, movement, document,
' party and product objects down to alcohol, container and tobacco details. The classes only store
' values behind plain properties with no checks, so every rule comes from the serialization
' attributes.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.BodegaSilicie.ImpuestosAlmacenesSuministro
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class ErrorFuncionalTipo
        
        ''' <summary>
        ''' Serialized as a plain xs:string element with no DataType. When it is Nothing, the
        ''' serializer leaves out the CodigoError element instead of writing an empty one.
        ''' </summary>
        Private codigoErrorField As String
        
        ''' <summary>
        ''' The DataType on the property maps this to xs:token, but the value is still an ordinary
        ''' .NET String, and the setter stores whatever text it is given.
        ''' </summary>
        Private motivoErrorField As String
        
        ''' <summary>
        ''' Typed xs:token like MotivoError. The position is kept as text, not as a number, so no
        ''' numeric parsing or range check happens in this class.
        ''' </summary>
        Private posicionErrorField As String
        
        ''' <summary>
        ''' Also xs:token. As with the other three fields, a Nothing value makes the serializer
        ''' leave this element out of the ErrorFuncional item.
        ''' </summary>
        Private valorOriginalField As String
        
        '''<remarks/>
        Public Property CodigoError() As String
            Get
                ' Returns the stored text without copying or trimming. A document that lacked the
                ' element gives Nothing here, not an empty string.
                Return Me.codigoErrorField
            End Get
            Set
                ' Stores any value, including Nothing or text of any length, because no length or
                ' format check runs before serialization.
                Me.codigoErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MotivoError() As String
            Get
                Return Me.motivoErrorField
            End Get
            Set
                ' Stores the reason text exactly as assigned. Nothing here is trimmed or
                ' collapsed.
                Me.motivoErrorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property PosicionError() As String
            Get
                Return Me.posicionErrorField
            End Get
            Set
                Me.posicionErrorField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeError
        
        ''' <summary>
        ''' Header of the error message, written as the Cabecera child element. A Nothing value
        ''' leaves the element out.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Wrapper whose only content is the list of functional errors. Reading an error reply
        ''' means going through Cuerpo.ContenidoErrores, where each entry is an ErrorFuncionalTipo.
        ''' </summary>
        Private cuerpoField As MensajeErrorCuerpo
        
        ''' <summary>
        ''' XmlAttribute on Id binds this to an attribute rather than a child element, so it appears
        ''' on the message's start tag. Nothing omits the attribute.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' A second attribute on the same start tag. It is kept as free text, so the value from the
        ''' document passes through without being converted to Boolean.
        ''' </summary>
        Private testField As String
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraMensajeType
            Get
                ' Returns Nothing for an error message whose document carried no Cabecera element.
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cuerpo() As MensajeErrorCuerpo
            Get
                ' Check for Nothing before reading ContenidoErrores, because a message without a
                ' Cuerpo element deserializes with this field unset.
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                ' Returns the attribute text as read. An absent attribute gives Nothing.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/inte"& _ 
        "rnet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo
        
        ''' <summary>
        ''' XmlArrayItem on the property wraps all entries in one ContenidoErrores element and names
        ''' each item ErrorFuncional. For example, two ErrorFuncionalTipo objects serialize as a
        ''' ContenidoErrores element with two ErrorFuncional children. Because IsNullable is False,
        ''' Nothing entries in the array are skipped rather than written as nil elements.
        ''' </summary>
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
        Public Property ContenidoErrores() As ErrorFuncionalTipo()
            Get
                ' Returns the stored array instance, not a copy, so changing its elements through
                ' the result also changes this object.
                Return Me.contenidoErroresField
            End Get
            Set
                ' Replaces the array reference. Nothing drops the ContenidoErrores wrapper from
                ' the output, while an empty array writes the wrapper with no ErrorFuncional
                ' children.
                Me.contenidoErroresField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Sal.xsd")>  _
    Public Class AsientoRespuestaSM1TyPe
        
        ''' <summary>
        ''' Identification block of one entry. Its class is marked AnonymousType, so it has no named
        ''' XML type of its own and appears only inside this element.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento
        
        ''' <summary>
        ''' Date block. See DatosFechaType for how the optional accounting date is switched on by
        ''' its Specified flag.
        ''' </summary>
        Private datosFechaField As DatosFechaType
        
        ''' <summary>
        ''' None of the nested object fields from here to datosProductoField is marked nullable.
        ''' Each is omitted from the output when Nothing, and a missing element on reading leaves
        ''' the matching field Nothing.
        ''' </summary>
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        ''' <summary>
        ''' Product block. It carries the quantity plus optional alcohol and tobacco sub-blocks,
        ''' described in DatosProductoAlmDepType.
        ''' </summary>
        Private datosProductoField As DatosProductoAlmDepType
        
        ''' <summary>
        ''' Unlike the object fields above, this is marked IsNullable true. A Nothing value is
        ''' written as an Observaciones element carrying xsi:nil="true" instead of being left out,
        ''' and such an element reads back as Nothing.
        ''' </summary>
        Private observacionesField As String
        
        '''<remarks/>
        Public Property DatosIdentificativosAsiento() As AsientoRespuestaSM1TyPeDatosIdentificativosAsiento
            Get
                ' Returns Nothing when the entry arrived without DatosIdentificativosAsiento, so
                ' guard against that before reading NumeroAsiento.
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set
                Me.datosFechaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set
                Me.datosMovimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set
                Me.datosJustificanteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set
                Me.datosOrigenDestinoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set
                Me.datosRepercusionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosProducto() As DatosProductoAlmDepType
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Observaciones() As String
            Get
                ' A Nothing result may come from either a nil element or a missing one. The class
                ' does not record which.
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/inte"& _ 
        "rnet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Sal.xsd")>  _
    Public Class AsientoRespuestaSM1TyPeDatosIdentificativosAsiento
        
        ''' <summary>
        ''' The entry number is held as text, so leading zeros or non-digit characters in the
        ''' document are kept exactly.
        ''' </summary>
        Private numeroAsientoField As String
        
        Private tipoAsientoField As String
        
        ''' <summary>
        ''' A nullable element: Nothing is written as xsi:nil, so the element is always present in
        ''' the output. The same holds for NumAsientoPrevio below, but not for NumeroAsiento or
        ''' TipoAsiento, which are omitted when Nothing.
        ''' </summary>
        Private numReferenciaInternoField As String
        
        Private numAsientoPrevioField As String
        
        '''<remarks/>
        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set
                Me.numeroAsientoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set
                Me.tipoAsientoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set
                Me.numReferenciaInternoField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosFechaType
        
        ''' <summary>
        ''' DataType date means only the calendar day is written, as yyyy-MM-dd, and any time part
        ''' is dropped. As a value type with no Specified flag, it is always written, so an unset
        ''' value goes out as 0001-01-01.
        ''' </summary>
        Private fechaMovimientoField As Date
        
        ''' <summary>
        ''' An optional date, written only while fechaRegistroContableFieldSpecified is True.
        ''' </summary>
        Private fechaRegistroContableField As Date
        
        ''' <summary>
        ''' The serializer recognises this flag by the Specified suffix. For example, setting
        ''' FechaRegistroContable to a date but leaving this flag False writes no
        ''' FechaRegistroContable element. When reading, the serializer sets the flag True only if
        ''' the element was present, so check it before trusting the date.
        ''' </summary>
        Private fechaRegistroContableFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaMovimiento() As Date
            Get
                ' An entry whose element was missing deserializes to the Date default, so that
                ' value is the only sign of absence for this always-written field.
                Return Me.fechaMovimientoField
            End Get
            Set
                Me.fechaMovimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set
                ' Assigning a date here leaves FechaRegistroContableSpecified unchanged. Set both
                ' for the date to be sent.
                Me.fechaRegistroContableField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. The serializer uses it only
                ' through the naming convention.
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set
                Me.fechaRegistroContableFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosMovimientoType
        
        ''' <summary>
        ''' Nullable, so Nothing is written as an xsi:nil element. Regimen below behaves the same
        ''' way.
        ''' </summary>
        Private tipoMovimientoField As String
        
        ''' <summary>
        ''' Not nullable, unlike its neighbours. Nothing omits DiferenciasDeMenos entirely, while
        ''' TipoMovimiento and Regimen still appear as nil elements.
        ''' </summary>
        Private diferenciasDeMenosField As String
        
        Private regimenField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiferenciasDeMenos() As String
            Get
                Return Me.diferenciasDeMenosField
            End Get
            Set
                Me.diferenciasDeMenosField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosJustificanteType
        
        ''' <summary>
        ''' Both fields in this class are nullable strings, so a Nothing value is still sent as an
        ''' element marked xsi:nil rather than being omitted.
        ''' </summary>
        Private tipoJustificanteField As String
        
        Private numJustificanteField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set
                Me.tipoJustificanteField = value
            End Set
        End Property
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosOrigenDestinoType
        
        ''' <summary>
        ''' The four fields of this class are plain strings with no nil support. Any left as Nothing
        ''' is omitted from the output.
        ''' </summary>
        Private oD_TipDocumentoIdentField As String
        
        Private oD_NUMDocumentoIdentField As String
        
        Private oD_RazonSocialField As String
        
        ''' <summary>
        ''' Written under the element name OD_SYNOLOR_Seed, spelled exactly as the property, because
        ''' no XmlElement name overrides it.
        ''' </summary>
        Private oD_SYNOLOR_SeedField As String
        
        '''<remarks/>
        Public Property OD_TipDocumentoIdent() As String
            Get
                Return Me.oD_TipDocumentoIdentField
            End Get
            Set
                Me.oD_TipDocumentoIdentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OD_NUMDocumentoIdent() As String
            Get
                Return Me.oD_NUMDocumentoIdentField
            End Get
            Set
                Me.oD_NUMDocumentoIdentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OD_RazonSocial() As String
            Get
                Return Me.oD_RazonSocialField
            End Get
            Set
                Me.oD_RazonSocialField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OD_SYNOLOR_Seed() As String
            Get
                Return Me.oD_SYNOLOR_SeedField
            End Get
            Set
                Me.oD_SYNOLOR_SeedField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosRepercusionType
        
        ''' <summary>
        ''' The same identity fields as DatosOrigenDestinoType under the REP_ prefix, without a
        ''' fourth field. Nothing values are left out.
        ''' </summary>
        Private rEP_TipDocumentoIdentField As String
        
        Private rEP_NUMDocumentoIdentField As String
        
        Private rEP_RazonSocialField As String
        
        '''<remarks/>
        Public Property REP_TipDocumentoIdent() As String
            Get
                Return Me.rEP_TipDocumentoIdentField
            End Get
            Set
                Me.rEP_TipDocumentoIdentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REP_NUMDocumentoIdent() As String
            Get
                Return Me.rEP_NUMDocumentoIdentField
            End Get
            Set
                Me.rEP_NUMDocumentoIdentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property REP_RazonSocial() As String
            Get
                Return Me.rEP_RazonSocialField
            End Get
            Set
                Me.rEP_RazonSocialField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoAlmDepType
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        ''' <summary>
        ''' A Decimal with no Specified flag, so Cantidad is always written. A product built without
        ''' setting it sends 0, not an absent quantity.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private unidadMedidaField As String
        
        Private descripcionProductoField As String
        
        Private refProductoField As String
        
        ''' <summary>
        ''' The alcohol and tobacco blocks are independent fields. Nothing in the class stops both
        ''' from being set, and each is written whenever it is not Nothing.
        ''' </summary>
        Private datosAlcoholField As DatosProductoAlmDepTypeDatosAlcohol
        
        Private datosTabacoField As DatosTabacoType
        
        '''<remarks/>
        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set
                Me.epigrafeFiscalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set
                Me.codigoEpigrafeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set
                Me.codigoNCField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                ' Accepts any Decimal, including negative values. The written text keeps the
                ' value's scale, so 5.00 goes out as 5.00, not 5.
                Me.cantidadField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionProducto() As String
            Get
                Return Me.descripcionProductoField
            End Get
            Set
                Me.descripcionProductoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set
                Me.refProductoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosAlcohol() As DatosProductoAlmDepTypeDatosAlcohol
            Get
                ' Returns Nothing for a product that carried no alcohol details.
                Return Me.datosAlcoholField
            End Get
            Set
                Me.datosAlcoholField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosTabaco() As DatosTabacoType
            Get
                Return Me.datosTabacoField
            End Get
            Set
                Me.datosTabacoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/inte"& _ 
        "rnet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoAlmDepTypeDatosAlcohol
        
        ''' <summary>
        ''' Written only while gradoAlcoholicoFieldSpecified is True. A Decimal cannot be Nothing,
        ''' so the flag is how absence is expressed.
        ''' </summary>
        Private gradoAlcoholicoField As Decimal
        
        ''' <summary>
        ''' For example, GradoAlcoholico = 40.0 with this flag False sends no GradoAlcoholico
        ''' element. On reading, a missing element leaves the value at 0 and the flag False, so 0
        ''' alone does not distinguish absent from zero.
        ''' </summary>
        Private gradoAlcoholicoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paired with cantidadAbsolutaFieldSpecified in the same way as the degree field and its
        ''' flag above.
        ''' </summary>
        Private cantidadAbsolutaField As Decimal
        
        Private cantidadAbsolutaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Container details. This is a reference type, so it needs no flag, and Nothing simply
        ''' omits the element.
        ''' </summary>
        Private datosEnvaseField As DatosEnvaseType
        
        '''<remarks/>
        Public Property GradoAlcoholico() As Decimal
            Get
                Return Me.gradoAlcoholicoField
            End Get
            Set
                ' Does not set GradoAlcoholicoSpecified. Assign the flag as well, or the value is
                ' never written.
                Me.gradoAlcoholicoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GradoAlcoholicoSpecified() As Boolean
            Get
                Return Me.gradoAlcoholicoFieldSpecified
            End Get
            Set
                Me.gradoAlcoholicoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CantidadAbsoluta() As Decimal
            Get
                Return Me.cantidadAbsolutaField
            End Get
            Set
                Me.cantidadAbsolutaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadAbsolutaSpecified() As Boolean
            Get
                Return Me.cantidadAbsolutaFieldSpecified
            End Get
            Set
                Me.cantidadAbsolutaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosEnvase() As DatosEnvaseType
            Get
                Return Me.datosEnvaseField
            End Get
            Set
                Me.datosEnvaseField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosEnvaseType
        
        Private tipoEnvaseField As String
        
        ''' <summary>
        ''' Optional like the alcohol values. It is written only while capacidadEnvaseFieldSpecified
        ''' is True.
        ''' </summary>
        Private capacidadEnvaseField As Decimal
        
        Private capacidadEnvaseFieldSpecified As Boolean
        
        ''' <summary>
        ''' Declared as xs:integer but kept as a String, so counts of any size are carried as text
        ''' and no .NET integer range applies. Callers must parse the text themselves.
        ''' </summary>
        Private numeroEnvasesField As String
        
        '''<remarks/>
        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set
                Me.tipoEnvaseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CapacidadEnvase() As Decimal
            Get
                Return Me.capacidadEnvaseField
            End Get
            Set
                ' Setting the capacity leaves CapacidadEnvaseSpecified as it was, so both must be
                ' assigned for the capacity to be sent.
                Me.capacidadEnvaseField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CapacidadEnvaseSpecified() As Boolean
            Get
                Return Me.capacidadEnvaseFieldSpecified
            End Get
            Set
                Me.capacidadEnvaseFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property NumeroEnvases() As String
            Get
                Return Me.numeroEnvasesField
            End Get
            Set
                Me.numeroEnvasesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosTabacoType
        
        ''' <summary>
        ''' Each of the four Decimal values in this class has its own Specified flag, and none is
        ''' written unless its flag is True.
        ''' </summary>
        Private pesoBrutoField As Decimal
        
        Private pesoBrutoFieldSpecified As Boolean
        
        Private valorGlobalTabacoField As Decimal
        
        Private valorGlobalTabacoFieldSpecified As Boolean
        
        Private precioVentaPublicoField As Decimal
        
        Private precioVentaPublicoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The last Decimal and flag pair. It follows the same rule as the weight, value and price
        ''' above.
        ''' </summary>
        Private contenidoUnidadVentaField As Decimal
        
        Private contenidoUnidadVentaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The only non-numeric field in this class. As a reference type it needs no flag, and
        ''' Nothing omits it.
        ''' </summary>
        Private descripcionUnidadVentaField As String
        
        '''<remarks/>
        Public Property PesoBruto() As Decimal
            Get
                Return Me.pesoBrutoField
            End Get
            Set
                Me.pesoBrutoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PesoBrutoSpecified() As Boolean
            Get
                Return Me.pesoBrutoFieldSpecified
            End Get
            Set
                ' Setting PesoBruto does not set this flag. Both must be assigned for the weight
                ' to be sent.
                Me.pesoBrutoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValorGlobalTabaco() As Decimal
            Get
                Return Me.valorGlobalTabacoField
            End Get
            Set
                Me.valorGlobalTabacoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorGlobalTabacoSpecified() As Boolean
            Get
                Return Me.valorGlobalTabacoFieldSpecified
            End Get
            Set
                Me.valorGlobalTabacoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrecioVentaPublico() As Decimal
            Get
                Return Me.precioVentaPublicoField
            End Get
            Set
                Me.precioVentaPublicoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrecioVentaPublicoSpecified() As Boolean
            Get
                Return Me.precioVentaPublicoFieldSpecified
            End Get
            Set
                Me.precioVentaPublicoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContenidoUnidadVenta() As Decimal
            Get
                Return Me.contenidoUnidadVentaField
            End Get
            Set
                Me.contenidoUnidadVentaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContenidoUnidadVentaSpecified() As Boolean
            Get
                Return Me.contenidoUnidadVentaFieldSpecified
            End Get
            Set
                Me.contenidoUnidadVentaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionUnidadVenta() As String
            Get
                Return Me.descripcionUnidadVentaField
            End Get
            Set
                Me.descripcionUnidadVentaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosPresentacionType
        
        ''' <summary>
        ''' A plain Date without a date DataType, so it maps to xs:dateTime and keeps the time of
        ''' day. With no Specified flag, it is always written.
        ''' </summary>
        Private fechaPresentacionField As Date
        
        ''' <summary>
        ''' Written as the CSV element under the property's own name. Nothing leaves it out.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Presenter block, anonymous in the schema, holding NIFPr and RazonSocialPr.
        ''' </summary>
        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud
        
        '''<remarks/>
        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
            Get
                Return Me.datosPresentadorSolicitudField
            End Get
            Set
                Me.datosPresentadorSolicitudField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/inte"& _ 
        "rnet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosPresentacionTypeDatosPresentadorSolicitud
        
        ''' <summary>
        ''' Both presenter fields are plain strings without nil support. They are held exactly as
        ''' received, and each is omitted when Nothing.
        ''' </summary>
        Private nIFPrField As String
        
        Private razonSocialPrField As String
        
        '''<remarks/>
        Public Property NIFPr() As String
            Get
                Return Me.nIFPrField
            End Get
            Set
                Me.nIFPrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RazonSocialPr() As String
            Get
                Return Me.razonSocialPrField
            End Get
            Set
                Me.razonSocialPrField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeTypeResponse
        
        ''' <summary>
        ''' Nullable: a Nothing identifier is still written, as an element with xsi:nil. The two
        ''' nested blocks below are instead omitted when Nothing.
        ''' </summary>
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        Private datosPresentacionField As DatosPresentacionType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificadorMensaje() As String
            Get
                ' Nothing here may come from a nil element or from a missing one.
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Sal.xsd")>  _
    Public Class IESM1V1Sal
        
        ''' <summary>
        ''' Response header of the success body.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeTypeResponse
        
        ''' <summary>
        ''' XmlArrayItem on the property wraps the entries in a Cuerpo element with one Asiento
        ''' child per array item. For example, an array of three entries serializes as Cuerpo
        ''' holding three Asiento elements. Nothing items are skipped because IsNullable is False.
        ''' </summary>
        Private cuerpoField() As AsientoRespuestaSM1TyPe
        
        Private idField As String
        
        Private testField As String
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraMensajeTypeResponse
            Get
                ' Returns Nothing when the reply lacked a Cabecera element.
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
        Public Property Cuerpo() As AsientoRespuestaSM1TyPe()
            Get
                ' Returns the stored array itself, not a copy. A reply without a Cuerpo element
                ' leaves this Nothing, so check it before looping.
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                ' Attribute text as read. An absent attribute gives Nothing.
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                ' Kept as raw attribute text, with no conversion applied.
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
        "as/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1.wsdl")>  _
    Public Class IESM1V1SalType
        
        ''' <summary>
        ''' Typed Object because it holds one of two element kinds. The two XmlElement attributes on
        ''' Item bind the element name IESM1V1Sal to the IESM1V1Sal class and ErrorSalida to
        ''' MensajeError, each in its own namespace.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IESM1V1Sal", GetType(IESM1V1Sal), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alm/IESM1V1Sal.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
        Public Property Item() As Object
            Get
                ' After reading, test the result with TypeOf ... Is IESM1V1Sal or TypeOf ... Is
                ' MensajeError to learn whether the reply holds entries or errors. Nothing means
                ' neither element was found.
                Return Me.itemField
            End Get
            Set
                ' The serializer picks the element name from the runtime type of the value: an
                ' IESM1V1Sal is written as IESM1V1Sal and a MensajeError as ErrorSalida. A value
                ' of any other type makes serialization fail with InvalidOperationException.
                Me.itemField = value
            End Set
        End Property
    End Class
End Namespace
