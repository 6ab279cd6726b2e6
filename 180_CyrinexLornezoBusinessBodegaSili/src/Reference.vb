' These classes are plain data holders that XmlSerializer maps to and from the XML of a web
' service query. On the request side, CuerpoConsultaTyPe carries a page number and a filter made
' of optional groups. On the response side, IESA2V1SalType wraps either an IESA2V1Sal result or a
' MensajeError. The result holds a header, plus a body with repeated entries
' (AsientoCompletoSA2TyPe) and page data, and each entry nests the smaller Datos classes. No class
' holds logic or shared state; what reaches the XML depends only on which properties are set,
' which Specified flags are True and which nullable strings are Nothing. Option Strict Off allows
' implicit narrowing conversions and late binding anywhere in this file.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Holds three optional decimal values, each paired with a Boolean Specified flag. AnonymousType
''' means the schema defines this shape inline inside its parent element rather than as a named
''' type. Serializable lets the fields, flags included, be copied by runtime serializers as well as
''' XmlSerializer. DebuggerStepThrough makes the debugger step over these trivial accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
    
    ''' <summary>
    ''' A Decimal defaults to 0, so the value alone cannot tell a real zero from a value that was
    ''' never given; the paired Specified field carries that difference.
    ''' </summary>
    Private extractoPorcentajeField As Decimal
    
    ''' <summary>
    ''' XmlSerializer writes ExtractoPorcentaje only while this flag is True. When it reads XML that
    ''' contains the element, it sets the flag to True.
    ''' </summary>
    Private extractoPorcentajeFieldSpecified As Boolean
    
    Private extractoKGField As Decimal
    
    Private extractoKGFieldSpecified As Boolean
    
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
            ' XmlIgnore keeps the flag itself out of the XML. The serializer links it to
            ' ExtractoPorcentaje only through the name pattern of the value name plus Specified,
            ' so renaming either property alone breaks the link and the value is then always
            ' written.
            Return Me.extractoPorcentajeFieldSpecified
        End Get
        Set
            ' Setting this to False drops the element from the output even when ExtractoPorcentaje
            ' holds a non-zero value, such as 4.5.
            Me.extractoPorcentajeFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ExtractoKG() As Decimal
        Get
            Return Me.extractoKGField
        End Get
        Set
            ' Assigning ExtractoKG = 12.5 without also setting ExtractoKGSpecified = True writes
            ' no ExtractoKG element, and the 12.5 is silently lost on serialization.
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
            ' After deserialization this is False when the incoming XML had no ExtractoKG element,
            ' and ExtractoKG then still reads as 0.
            Me.extractoKGFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property GradoPlatoMedio() As Decimal
        Get
            Return Me.gradoPlatoMedioField
        End Get
        Set
            ' Same rule as the other two values: this element is written only while
            ' GradoPlatoMedioSpecified is True.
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
            ' Callers reading a parsed response should test this flag before trusting
            ' GradoPlatoMedio, because an absent element and a sent zero both leave the value at
            ' 0.
            Me.gradoPlatoMedioFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
    
    ''' <summary>
    ''' GradoAcetico has no Specified flag, so it is always written. An object that never had it set
    ''' sends 0 rather than leaving the element out.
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosRepercusionType
    
    ''' <summary>
    ''' All three strings are plain elements without IsNullable. A Nothing value leaves its element
    ''' out of the XML, while an empty string writes an empty element, so the two are not
    ''' interchangeable.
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosOrigenDestinoType
    
    ''' <summary>
    ''' Four optional string elements follow the same rule as the class above: Nothing omits the
    ''' element and an empty string sends it empty. OD_SYNOLOR_Seed is taken as it stands, since the
    ''' code gives it no meaning beyond being a string.
    ''' </summary>
    Private oD_TipDocumentoIdentField As String
    
    Private oD_NUMDocumentoIdentField As String
    
    Private oD_RazonSocialField As String
    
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosJustificanteType
    
    ''' <summary>
    ''' Both properties here carry IsNullable, which changes how Nothing is written compared with
    ''' the plain string classes above.
    ''' </summary>
    Private tipoJustificanteField As String
    
    Private numJustificanteField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TipoJustificante() As String
        Get
            ' With IsNullable, a Nothing value is not omitted; the serializer writes the
            ' TipoJustificante element marked with xsi:nil set to true. Reading such an element
            ' back yields Nothing.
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
            ' NumJustificante behaves the same way. To send no justificante data at all, the
            ' parent's DatosJustificante reference itself must be Nothing.
            Return Me.numJustificanteField
        End Get
        Set
            Me.numJustificanteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosOpeTransformacionType
    
    ''' <summary>
    ''' Four plain string elements, each left out when Nothing and none of them nillable.
    ''' </summary>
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosMovimientoType
    
    ''' <summary>
    ''' Mixes the two string rules: TipoMovimiento and Regimen are nillable, while
    ''' DiferenciasDeMenos is a plain element.
    ''' </summary>
    Private tipoMovimientoField As String
    
    Private diferenciasDeMenosField As String
    
    Private regimenField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property TipoMovimiento() As String
        Get
            ' A Nothing value here is sent as a nil-marked TipoMovimiento element, so the element
            ' is always present in the output.
            Return Me.tipoMovimientoField
        End Get
        Set
            Me.tipoMovimientoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DiferenciasDeMenos() As String
        Get
            ' Unlike its two neighbours, a Nothing value here removes the DiferenciasDeMenos
            ' element from the XML entirely.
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
            ' Regimen is nillable like TipoMovimiento, so it too is always present, either with
            ' text or marked nil.
            Return Me.regimenField
        End Get
        Set
            Me.regimenField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosFechaType
    
    ''' <summary>
    ''' FechaMovimiento has no Specified flag and Date is a value type, so it is always written. An
    ''' unset value is Date.MinValue and goes out as 0001-01-01.
    ''' </summary>
    Private fechaMovimientoField As Date
    
    ''' <summary>
    ''' FechaRegistroContable is optional and is written only while FechaRegistroContableSpecified
    ''' is True.
    ''' </summary>
    Private fechaRegistroContableField As Date
    
    Private fechaRegistroContableFieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaMovimiento() As Date
        Get
            ' DataType date makes the serializer write only the calendar date. Any time part is
            ' dropped on write and comes back as midnight on read.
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
            ' The same date-only format applies here, and the flag below decides whether the
            ' element appears at all.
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
            ' After reading, this is True only when the XML held a FechaRegistroContable element.
            ' Otherwise FechaRegistroContable stays at Date.MinValue.
            Return Me.fechaRegistroContableFieldSpecified
        End Get
        Set
            Me.fechaRegistroContableFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class AsientoCompletoSA2TyPe
    
    ''' <summary>
    ''' One complete entry, assembled from the smaller Datos classes as child elements. Each child
    ''' is a reference that is omitted from the XML when Nothing, so a caller building or reading an
    ''' entry must treat every group as possibly absent.
    ''' </summary>
    Private datosIdentificativosAsientoField As AsientoCompletoSA2TyPeDatosIdentificativosAsiento
    
    Private datosFechaField As DatosFechaType
    
    Private datosMovimientoField As DatosMovimientoType
    
    Private datosOpeTransformacionField As DatosOpeTransformacionType
    
    Private datosJustificanteField As DatosJustificanteType
    
    Private datosOrigenDestinoField As DatosOrigenDestinoType
    
    Private datosRepercusionField As DatosRepercusionType
    
    ''' <summary>
    ''' The type of this field is declared elsewhere; it is referenced here only as the
    ''' DatosProducto element.
    ''' </summary>
    Private datosProductoField As DatosProductoFabricacionAlcoholType
    
    Private observacionesField As String
    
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
            ' Observaciones is nillable: Nothing is written as a nil-marked element rather than
            ' being left out.
            Return Me.observacionesField
        End Get
        Set
            Me.observacionesField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosPresentacion() As AsientoCompletoSA2TyPeDatosPresentacion
        Get
            ' When the XML has no DatosPresentacion element, this property reads as Nothing after
            ' deserialization.
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class AsientoCompletoSA2TyPeDatosIdentificativosAsiento
    
    ''' <summary>
    ''' Five identifying strings for one entry. NumReferenciaInterno and NumAsientoPrevio are
    ''' nillable, so they always appear, either with text or marked nil; the other three are left
    ''' out when Nothing.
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
            ' Reading a nil-marked NumReferenciaInterno element gives Nothing, the same as an
            ' entry that had no value.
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
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class AsientoCompletoSA2TyPeDatosPresentacion
    
    ''' <summary>
    ''' FechaPresentacion has no DataType, so it is written as a full xs:dateTime with its time
    ''' part. This differs from the date-only fields in DatosFechaType.
    ''' </summary>
    Private fechaPresentacionField As Date
    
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
            ' CSV is a plain string element, left out when Nothing.
            Return Me.cSVField
        End Get
        Set
            Me.cSVField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraConsultaTypeResponse
    
    ''' <summary>
    ''' Header of the response: a nillable message identifier, a nested establishment group, and a
    ''' consultation date. The date has no Specified flag, so it is always written.
    ''' </summary>
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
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
            ' FechaConsulta is serialized as xs:dateTime with its time part, because no DataType
            ' narrows it to a date.
            Return Me.fechaConsultaField
        End Get
        Set
            Me.fechaConsultaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class IESA2V1Sal
    
    ''' <summary>
    ''' Result root: Cabecera and Cuerpo are child elements, while Id and Test are XML attributes on
    ''' the root element itself.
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
            ' XmlAttribute puts Id on the IESA2V1Sal element as an attribute. A Nothing value
            ' writes no attribute at all.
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
            ' Test is also an attribute, held as a plain string with no conversion to any other
            ' type.
            Return Me.testField
        End Get
        Set
            Me.testField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class IESA2V1SalCuerpo
    
    ''' <summary>
    ''' Holds the entries of one page of results.
    ''' </summary>
    Private asientoField() As AsientoCompletoSA2TyPe
    
    Private paginacionField As IESA2V1SalCuerpoPaginacion
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("Asiento")>  _
    Public Property Asiento() As AsientoCompletoSA2TyPe()
        Get
            Return Me.asientoField
        End Get
        Set
            Me.asientoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Paginacion() As IESA2V1SalCuerpoPaginacion
        Get
            Return Me.paginacionField
        End Get
        Set
            Me.paginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")>  _
Public Class IESA2V1SalCuerpoPaginacion
    
    ''' <summary>
    ''' PaginaActual is a Decimal and is always written. An unset object sends 0.
    ''' </summary>
    Private paginaActualField As Decimal
    
    ''' <summary>
    ''' ExistenMasRegistros is kept as raw text rather than a Boolean, so any test of it compares
    ''' strings exactly as received.
    ''' </summary>
    Private existenMasRegistrosField As String
    
    '''<remarks/>
    Public Property PaginaActual() As Decimal
        Get
            Return Me.paginaActualField
        End Get
        Set
            Me.paginaActualField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ExistenMasRegistros() As String
        Get
            Return Me.existenMasRegistrosField
        End Get
        Set
            Me.existenMasRegistrosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/consultas/alc/IESA2V1.wsdl")>  _
Public Class IESA2V1SalType
    
    ''' <summary>
    ''' Item holds exactly one of two payloads, and the element name in the XML decides which class
    ''' is created.
    ''' </summary>
    Private itemField As Object
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("IESA2V1Sal", GetType(IESA2V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/" &  _
        "ws/v1/consultas/alc/IESA2V1Sal.xsd"),  _
     System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/" &  _
        "ws/v1/comun/Error.xsd")>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            ' On serialization, the runtime type of the value picks the element name. A value of
            ' any type other than the two listed makes XmlSerializer throw an
            ' InvalidOperationException.
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPe
    
    ''' <summary>
    ''' Request body: a page key and a filter, each a child element left out when Nothing.
    ''' </summary>
    Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion
    
    Private filtroField As CuerpoConsultaTyPeFiltro
    
    '''<remarks/>
    Public Property ClavePaginacion() As CuerpoConsultaTyPeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Filtro() As CuerpoConsultaTyPeFiltro
        Get
            Return Me.filtroField
        End Get
        Set
            Me.filtroField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPeClavePaginacion
    
    ''' <summary>
    ''' Pagina has no Specified flag and is always sent. A ClavePaginacion object that was never
    ''' given a page sends 0.
    ''' </summary>
    Private paginaField As Decimal
    
    '''<remarks/>
    Public Property Pagina() As Decimal
        Get
            Return Me.paginaField
        End Get
        Set
            Me.paginaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPeFiltro
    
    ''' <summary>
    ''' The filter is made of five optional groups. Only the groups set to an object are sent, and
    ''' groups left at Nothing produce no element.
    ''' </summary>
    Private datosProductoConsultaField As CuerpoConsultaTyPeFiltroDatosProductoConsulta
    
    Private datosMovimientoField As CuerpoConsultaTyPeFiltroDatosMovimiento
    
    Private datosJustificanteField As CuerpoConsultaTyPeFiltroDatosJustificante
    
    Private datosIdentificativosAsientoField As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
    
    Private filtroFechaField As CuerpoConsultaTyPeFiltroFiltroFecha
    
    '''<remarks/>
    Public Property DatosProductoConsulta() As CuerpoConsultaTyPeFiltroDatosProductoConsulta
        Get
            ' Setting any group to an object sends it even if all its inner strings are Nothing.
            ' Such a group then produces an element with no content, or only nil-marked children.
            Return Me.datosProductoConsultaField
        End Get
        Set
            Me.datosProductoConsultaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosMovimiento() As CuerpoConsultaTyPeFiltroDatosMovimiento
        Get
            Return Me.datosMovimientoField
        End Get
        Set
            Me.datosMovimientoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosJustificante() As CuerpoConsultaTyPeFiltroDatosJustificante
        Get
            Return Me.datosJustificanteField
        End Get
        Set
            Me.datosJustificanteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosIdentificativosAsiento() As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
        Get
            Return Me.datosIdentificativosAsientoField
        End Get
        Set
            Me.datosIdentificativosAsientoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FiltroFecha() As CuerpoConsultaTyPeFiltroFiltroFecha
        Get
            Return Me.filtroFechaField
        End Get
        Set
            Me.filtroFechaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPeFiltroDatosProductoConsulta
    
    ''' <summary>
    ''' Five plain string criteria for the product group. Each is left out when Nothing and sent as
    ''' an empty element when set to an empty string.
    ''' </summary>
    Private epigrafeFiscalField As String
    
    Private codigoEpigrafeField As String
    
    Private codigoNCField As String
    
    Private claveField As String
    
    Private refProductoField As String
    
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
    Public Property RefProducto() As String
        Get
            Return Me.refProductoField
        End Get
        Set
            Me.refProductoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPeFiltroDatosMovimiento
    
    ''' <summary>
    ''' TipoMovimiento is nillable, so a DatosMovimiento group with no value still sends the
    ''' element, marked nil.
    ''' </summary>
    Private tipoMovimientoField As String
    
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
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/" &  _
    "adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPeFiltroDatosJustificante
    
    ''' <summary>
    ''' NumJustificante is nillable. A Nothing value is still sent as a nil-marked element, and only
    ''' setting the filter's DatosJustificante to Nothing removes the group from the request.
    ''' </summary>
    Private numJustificanteField As String
    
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
