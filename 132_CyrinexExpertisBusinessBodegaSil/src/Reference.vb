' Defines the classes XmlSerializer reads and writes for two XML messages: MensajeError, whose
' body lists ErrorFuncionalTipo items, and the query reply IESA2V1Sal, whose body carries an array
' of AsientoCompletoSA2TyPe entries. Each class is only private backing fields behind get/set
' properties, so all behaviour comes from the serialization attributes on the classes and
' properties. Data nests from the roots down: an entry holds date, movement, transformation,
' voucher, origin/destination, repercussion, product and presentation parts, and the product nests
' alcohol, beer, vinegar and container details. Optional Decimal and Date members pair with a
' *Specified Boolean that must be True for the element to be written, and that the reader sets
' when the element arrives. Option Strict Off lets this file compile with implicit narrowing
' conversions and late binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' One functional error as XML, in the namespace named by XmlType. XmlSerializer writes each
''' non-Nothing string property as a child element and leaves out any that is Nothing, since none
''' here is marked IsNullable. Serializable also allows runtime serialization of instances,
''' DebuggerStepThrough makes the debugger step over the plain accessors, and
''' DesignerCategory("code") keeps the designer from opening the class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Error.xsd")>  _
Public Class ErrorFuncionalTipo
    
    ''' <summary>
    ''' Backing field for CodigoError; with no DataType on its property it maps to an ordinary
    ''' xs:string element.
    ''' </summary>
    Private codigoErrorField As String
    
    ''' <summary>
    ''' Backing field for MotivoError, which its property's attribute declares as xs:token in the
    ''' XML schema while the CLR value stays an ordinary String.
    ''' </summary>
    Private motivoErrorField As String
    
    Private posicionErrorField As String
    
    ''' <summary>
    ''' ValorOriginal is held as text whatever kind of value it quotes, so no numeric or date
    ''' conversion is applied to it on read or write.
    ''' </summary>
    Private valorOriginalField As String
    
    '''<remarks/>
    Public Property CodigoError() As String
        Get
            Return Me.codigoErrorField
        End Get
        Set
            ' The setters store whatever they are given with no checks, so an empty or Nothing
            ' code passes straight to the serializer, which omits the element only for Nothing.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Error.xsd")>  _
Public Class MensajeError
    
    ''' <summary>
    ''' Header of the error message; written as the Cabecera child when not Nothing and left out
    ''' otherwise, and left Nothing after a read if the element is absent.
    ''' </summary>
    Private cabeceraField As CabeceraMensajeType
    
    ''' <summary>
    ''' Body carrying the list of functional errors; a Nothing body omits the whole Cuerpo element,
    ''' so readers must check it before reaching ContenidoErrores.
    ''' </summary>
    Private cuerpoField As MensajeErrorCuerpo
    
    ''' <summary>
    ''' Id and Test become XML attributes on the message element rather than child elements because
    ''' of XmlAttribute on their properties; a Nothing value omits the attribute.
    ''' </summary>
    Private idField As String
    
    Private testField As String
    
    '''<remarks/>
    Public Property Cabecera() As CabeceraMensajeType
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Cuerpo() As MensajeErrorCuerpo
        Get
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
            ' Test is plain text, so whatever string is set is written unchanged as the attribute
            ' value.
            Me.testField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
Public Class MensajeErrorCuerpo
    
    ''' <summary>
    ''' XmlArrayItem makes the serializer wrap the items in a ContenidoErrores element with one
    ''' ErrorFuncional child per item. A Nothing array omits the wrapper, while an empty array
    ''' writes an empty ContenidoErrores; IsNullable:=false means a Nothing entry inside the array
    ''' gets no xsi:nil placeholder.
    ''' </summary>
    Private contenidoErroresField() As ErrorFuncionalTipo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
    Public Property ContenidoErrores() As ErrorFuncionalTipo()
        Get
            Return Me.contenidoErroresField
        End Get
        Set
            ' Replacing the array swaps the whole list; there is no add method, so callers build
            ' the full array before assigning it.
            Me.contenidoErroresField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosEnvaseType
    
    ''' <summary>
    ''' TipoEnvase is a reference type, so Nothing alone decides whether its element appears and no
    ''' Specified flag is needed.
    ''' </summary>
    Private tipoEnvaseField As String
    
    ''' <summary>
    ''' A Decimal can never be Nothing, so whether CapacidadEnvase goes into the XML is decided by
    ''' the paired flag below, not by its value.
    ''' </summary>
    Private capacidadEnvaseField As Decimal
    
    ''' <summary>
    ''' Follows XmlSerializer's member-Specified convention: on write CapacidadEnvase is emitted
    ''' only while this is True, and on read it becomes True when the element is present. Example:
    ''' CapacidadEnvase = 0.75 with this still False yields no CapacidadEnvase element at all.
    ''' </summary>
    Private capacidadEnvaseFieldSpecified As Boolean
    
    ''' <summary>
    ''' Held as String although its property is typed xs:integer, so the number's text is kept as
    ''' received, without the range limits of Integer or Long.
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
            ' Assigning a capacity does not touch the Specified flag; both must be set for the
            ' value to be sent.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholType
    
    Private epigrafeFiscalField As String
    
    Private codigoEpigrafeField As String
    
    Private codigoNCField As String
    
    Private claveField As String
    
    ''' <summary>
    ''' Cantidad has no Specified partner, so it is always serialized; a quantity never assigned
    ''' goes out as 0.
    ''' </summary>
    Private cantidadField As Decimal
    
    Private unidadMedidaField As String
    
    Private descripcionProductoField As String
    
    Private refProductoField As String
    
    ''' <summary>
    ''' Densidad, unlike Cantidad, is optional: it is written only while densidadFieldSpecified is
    ''' True.
    ''' </summary>
    Private densidadField As Decimal
    
    Private densidadFieldSpecified As Boolean
    
    ''' <summary>
    ''' Nested alcohol data; Nothing leaves out DatosAlcohol together with the beer, vinegar and
    ''' container details beneath it.
    ''' </summary>
    Private datosAlcoholField As DatosProductoFabricacionAlcoholTypeDatosAlcohol
    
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
    Public Property Clave() As String
        Get
            Return Me.claveField
        End Get
        Set
            Me.claveField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Cantidad() As Decimal
        Get
            Return Me.cantidadField
        End Get
        Set
            ' Decimal values are written through XmlConvert, which uses the invariant culture, so
            ' the decimal separator in the XML is always a point whatever the thread culture.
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
    Public Property Densidad() As Decimal
        Get
            Return Me.densidadField
        End Get
        Set
            Me.densidadField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DensidadSpecified() As Boolean
        Get
            Return Me.densidadFieldSpecified
        End Get
        Set
            ' Set this True together with Densidad; a deserialized density that was absent leaves
            ' this False and Densidad at 0.
            Me.densidadFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosAlcohol() As DatosProductoFabricacionAlcoholTypeDatosAlcohol
        Get
            Return Me.datosAlcoholField
        End Get
        Set
            Me.datosAlcoholField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholTypeDatosAlcohol
    
    ''' <summary>
    ''' GradoAlcoholico and CantidadAbsoluta each have their own Specified flag, so either can be
    ''' sent without the other.
    ''' </summary>
    Private gradoAlcoholicoField As Decimal
    
    Private gradoAlcoholicoFieldSpecified As Boolean
    
    Private cantidadAbsolutaField As Decimal
    
    Private cantidadAbsolutaFieldSpecified As Boolean
    
    ''' <summary>
    ''' The beer and vinegar details are separate optional children; nothing in this class stops
    ''' both being set, and each non-Nothing one is written.
    ''' </summary>
    Private datosCervezaField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
    
    Private datosVinagreField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
    
    ''' <summary>
    ''' Container details reuse DatosEnvaseType, with the same CapacidadEnvaseSpecified rule as
    ''' elsewhere.
    ''' </summary>
    Private datosEnvaseField As DatosEnvaseType
    
    '''<remarks/>
    Public Property GradoAlcoholico() As Decimal
        Get
            Return Me.gradoAlcoholicoField
        End Get
        Set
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
            ' Assigning CantidadAbsoluta without setting CantidadAbsolutaSpecified leaves the
            ' amount out of the XML.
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
    Public Property DatosCerveza() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
        Get
            Return Me.datosCervezaField
        End Get
        Set
            Me.datosCervezaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosVinagre() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
        Get
            Return Me.datosVinagreField
        End Get
        Set
            Me.datosVinagreField = value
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
    
    ''' <summary>
    ''' Three optional Decimals, each gated by its own flag. Example: ExtractoPorcentaje = 5.2 with
    ''' its flag True and ExtractoKG = 120 with its flag False produces only the ExtractoPorcentaje
    ''' element, plus GradoPlatoMedio if its flag is True.
    ''' </summary>
    Private extractoPorcentajeField As Decimal
    
    Private extractoPorcentajeFieldSpecified As Boolean
    
    Private extractoKGField As Decimal
    
    Private extractoKGFieldSpecified As Boolean
    
    ''' <summary>
    ''' GradoPlatoMedio is written last among the beer values, following the declaration order of
    ''' the properties.
    ''' </summary>
    Private gradoPlatoMedioField As Decimal
    
    Private gradoPlatoMedioFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property ExtractoPorcentaje() As Decimal
        Get
            Return Me.extractoPorcentajeField
        End Get
        Set
            Me.extractoPorcentajeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ExtractoPorcentajeSpecified() As Boolean
        Get
            Return Me.extractoPorcentajeFieldSpecified
        End Get
        Set
            Me.extractoPorcentajeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ExtractoKG() As Decimal
        Get
            Return Me.extractoKGField
        End Get
        Set
            Me.extractoKGField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ExtractoKGSpecified() As Boolean
        Get
            Return Me.extractoKGFieldSpecified
        End Get
        Set
            ' After deserialization this flag tells whether ExtractoKG was really present, since
            ' an absent value and a sent 0 both leave ExtractoKG at 0.
            Me.extractoKGFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property GradoPlatoMedio() As Decimal
        Get
            Return Me.gradoPlatoMedioField
        End Get
        Set
            Me.gradoPlatoMedioField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property GradoPlatoMedioSpecified() As Boolean
        Get
            Return Me.gradoPlatoMedioFieldSpecified
        End Get
        Set
            Me.gradoPlatoMedioFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
    
    ''' <summary>
    ''' The only vinegar value, with no Specified partner: GradoAcetico is always written, as 0 if
    ''' never assigned, whenever a DatosVinagre object exists.
    ''' </summary>
    Private gradoAceticoField As Decimal
    
    '''<remarks/>
    Public Property GradoAcetico() As Decimal
        Get
            Return Me.gradoAceticoField
        End Get
        Set
            Me.gradoAceticoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosRepercusionType
    
    ''' <summary>
    ''' Three text members of DatosRepercusionType, each left out of the XML while Nothing; a
    ''' Nothing DatosRepercusion on the entry drops all three at once.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosOrigenDestinoType
    
    ''' <summary>
    ''' Four text members, each omitted while Nothing and left Nothing after a read when its element
    ''' is absent.
    ''' </summary>
    Private oD_TipDocumentoIdentField As String
    
    Private oD_NUMDocumentoIdentField As String
    
    Private oD_RazonSocialField As String
    
    ''' <summary>
    ''' OD_SYNOLOR_Seed is carried as plain text and written after the other three members.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosJustificanteType
    
    ''' <summary>
    ''' IsNullable:=true on both properties makes the serializer write Nothing as an element marked
    ''' xsi:nil="true" instead of leaving it out, so both elements always appear when a
    ''' DatosJustificanteType is written.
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
            ' An element arriving with xsi:nil="true" reads back as Nothing, so Nothing here can
            ' mean either absent or explicitly nil.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosOpeTransformacionType
    
    Private tipoOpTransformacionField As String
    
    Private numOpTransformacionField As String
    
    Private uniProcFracDescripcionField As String
    
    Private uniProcFracCodigoField As String
    
    '''<remarks/>
    Public Property TipoOpTransformacion() As String
        Get
            Return Me.tipoOpTransformacionField
        End Get
        Set
            Me.tipoOpTransformacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumOpTransformacion() As String
        Get
            Return Me.numOpTransformacionField
        End Get
        Set
            Me.numOpTransformacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UniProcFracDescripcion() As String
        Get
            Return Me.uniProcFracDescripcionField
        End Get
        Set
            Me.uniProcFracDescripcionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property UniProcFracCodigo() As String
        Get
            Return Me.uniProcFracCodigoField
        End Get
        Set
            Me.uniProcFracCodigoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosMovimientoType
    
    ''' <summary>
    ''' TipoMovimiento and Regimen are nillable and always appear, while DiferenciasDeMenos, with no
    ''' IsNullable, simply disappears when Nothing.
    ''' </summary>
    Private tipoMovimientoField As String
    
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
            ' Setting DiferenciasDeMenos to Nothing removes its element, unlike the two
            ' neighbouring properties.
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosFechaType
    
    ''' <summary>
    ''' FechaMovimiento is a Date with no Specified flag, so it is always written; DataType "date"
    ''' writes only the calendar day and drops any time of day, and an unassigned value goes out as
    ''' the day of Date.MinValue.
    ''' </summary>
    Private fechaMovimientoField As Date
    
    ''' <summary>
    ''' FechaRegistroContable uses the same day-only format but is optional through the flag below.
    ''' </summary>
    Private fechaRegistroContableField As Date
    
    Private fechaRegistroContableFieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaMovimiento() As Date
        Get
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
            Me.fechaRegistroContableField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FechaRegistroContableSpecified() As Boolean
        Get
            Return Me.fechaRegistroContableFieldSpecified
        End Get
        Set
            ' Both the date and this flag need setting for the accounting date to be sent; reading
            ' an entry without it leaves this False.
            Me.fechaRegistroContableFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class AsientoCompletoSA2TyPe
    
    ''' <summary>
    ''' Each part of an entry is a reference that may be Nothing: a Nothing part is omitted on write
    ''' and stays Nothing when absent on read, so code walking an entry must check each part before
    ''' use.
    ''' </summary>
    Private datosIdentificativosAsientoField As AsientoCompletoSA2TyPeDatosIdentificativosAsiento
    
    Private datosFechaField As DatosFechaType
    
    Private datosMovimientoField As DatosMovimientoType
    
    Private datosOpeTransformacionField As DatosOpeTransformacionType
    
    Private datosJustificanteField As DatosJustificanteType
    
    Private datosOrigenDestinoField As DatosOrigenDestinoType
    
    Private datosRepercusionField As DatosRepercusionType
    
    ''' <summary>
    ''' The product part carries the alcohol, beer, vinegar and container nesting, each level
    ''' optional in the same way.
    ''' </summary>
    Private datosProductoField As DatosProductoFabricacionAlcoholType
    
    ''' <summary>
    ''' Observaciones is nillable, so a Nothing remark is written as an xsi:nil element rather than
    ''' omitted.
    ''' </summary>
    Private observacionesField As String
    
    ''' <summary>
    ''' Presentation data is written last among the entry's children, following the declaration
    ''' order.
    ''' </summary>
    Private datosPresentacionField As AsientoCompletoSA2TyPeDatosPresentacion
    
    '''<remarks/>
    Public Property DatosIdentificativosAsiento() As AsientoCompletoSA2TyPeDatosIdentificativosAsiento
        Get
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
    Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
        Get
            Return Me.datosOpeTransformacionField
        End Get
        Set
            Me.datosOpeTransformacionField = value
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
    Public Property DatosProducto() As DatosProductoFabricacionAlcoholType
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
            Return Me.observacionesField
        End Get
        Set
            Me.observacionesField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosPresentacion() As AsientoCompletoSA2TyPeDatosPresentacion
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class AsientoCompletoSA2TyPeDatosIdentificativosAsiento
    
    ''' <summary>
    ''' NumeroAsiento, TipoAsiento and MotivoAnulacion are omitted when Nothing, whereas
    ''' NumReferenciaInterno and NumAsientoPrevio are nillable and always appear.
    ''' </summary>
    Private numeroAsientoField As String
    
    Private numReferenciaInternoField As String
    
    Private numAsientoPrevioField As String
    
    Private tipoAsientoField As String
    
    Private motivoAnulacionField As String
    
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
            ' NumAsientoPrevio read from an xsi:nil element comes back as Nothing, the same as an
            ' unset value.
            Me.numAsientoPrevioField = value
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
    Public Property MotivoAnulacion() As String
        Get
            Return Me.motivoAnulacionField
        End Get
        Set
            Me.motivoAnulacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class AsientoCompletoSA2TyPeDatosPresentacion
    
    ''' <summary>
    ''' FechaPresentacion has no DataType, so unlike the DatosFechaType dates it is written as
    ''' xs:dateTime including the time of day; with no Specified flag it is always emitted.
    ''' </summary>
    Private fechaPresentacionField As Date
    
    ''' <summary>
    ''' CSV is plain text and omitted while Nothing.
    ''' </summary>
    Private cSVField As String
    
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
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraConsultaTypeResponse
    
    ''' <summary>
    ''' IdentificadorMensaje is nillable, so the reply header always carries it, as xsi:nil when
    ''' Nothing.
    ''' </summary>
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
    ''' <summary>
    ''' FechaConsulta is a full dateTime with no Specified flag, so it is always written.
    ''' </summary>
    Private fechaConsultaField As Date
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property IdentificadorMensaje() As String
        Get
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
    Public Property FechaConsulta() As Date
        Get
            Return Me.fechaConsultaField
        End Get
        Set
            Me.fechaConsultaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
    "at/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class IESA2V1Sal
    
    ''' <summary>
    ''' Root of the query reply: a header and a body as child elements, and Id and Test as XML
    ''' attributes through XmlAttribute on their properties.
    ''' </summary>
    Private cabeceraField As CabeceraConsultaTypeResponse
    
    Private cuerpoField As IESA2V1SalCuerpo
    
    Private idField As String
    
    Private testField As String
    
    '''<remarks/>
    Public Property Cabecera() As CabeceraConsultaTypeResponse
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Cuerpo() As IESA2V1SalCuerpo
        Get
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
            Return Me.idField
        End Get
        Set
            ' Id and Test behave as on MensajeError: Nothing omits the attribute and any other
            ' string is written unchanged.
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IESA2V1SalCuerpo
    
    ''' <summary>
    ''' XmlElement("Asiento") on an array flattens it: each entry becomes a sibling Asiento element
    ''' directly under the body with no wrapper element, and reading gathers all such siblings into
    ''' this array. On write, an empty array and Nothing both produce no Asiento elements.
    ''' </summary>
    Private asientoField() As AsientoCompletoSA2TyPe
    
    ''' <summary>
    ''' Paginacion is written after all the Asiento elements because it is declared after them;
    ''' Nothing leaves it out.
    ''' </summary>
    Private paginacionField As IESA2V1SalCuerpoPaginacion
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Asiento")>  _
    Public Property Asiento() As AsientoCompletoSA2TyPe()
        Get
            Return Me.asientoField
        End Get
        Set
            ' Assigning the array replaces every entry at once; to add one entry, a caller builds
            ' a longer array and assigns it here.
            Me.asientoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Paginacion() As IESA2V1SalCuerpoPaginacion
        Get
            Return Me.paginacionField
        End Get
        Set
            ' The pagination object is stored as given, and the reader fills it only when a
            ' Paginacion element follows the entries.
            Me.paginacionField = value
        End Set
    End Property
End Class
