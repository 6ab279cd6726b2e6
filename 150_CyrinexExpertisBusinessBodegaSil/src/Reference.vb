' Declares the classes that XmlSerializer maps to and from the XML messages of one web service
' operation. An AsientoSA1TyPe record collects identification, date, movement, transformation,
' justificante, origin/destination, repercussion and product blocks, and the product block nests
' alcohol, beer, vinegar and container detail. A reply arrives as IESA1V1SalType, whose single
' Item holds either an IESA1V1Sal (header, a Cuerpo array of Asiento entries, and two attributes)
' or a MensajeError. The classes only store what is assigned; serialization behaviour lives in the
' attributes, above all the XxxSpecified flags, IsNullable and the choice on Item.
' IESA1V1CompletedEventArgs and its delegate hand an asynchronous call's reply to a handler.
Option Strict Off
Option Explicit On


''' <summary>
''' Four plain strings with no IsNullable, so a Nothing member is left out of the XML. An instance
''' with every member unset still writes an empty DatosOpeTransformacion element, while a Nothing
''' reference to the whole object leaves out the element entirely.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosOpeTransformacionType
    
    ''' <summary>
    ''' No setter in this file trims, validates or limits what it is given, so schema rules on
    ''' length or code lists are checked only by whatever receives the XML.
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosJustificanteType
    
    ''' <summary>
    ''' Both members are marked IsNullable, so unlike most strings here a Nothing value is not
    ''' dropped. It is written as an empty element carrying xsi:nil="true", and the element is
    ''' always present.
    ''' </summary>
    Private tipoJustificanteField As String
    
    Private numJustificanteField As String
    
    ''' <summary>
    ''' Leaving TipoJustificante as Nothing therefore sends an explicit nil element rather than no
    ''' element.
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
''' None of these strings is nillable, so an unset member is omitted rather than sent as nil. All
''' four properties store their value exactly as given.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosOrigenDestinoType
    
    ''' <summary>
    ''' The OD_ prefix of the backing fields and properties is carried into the element names,
    ''' because XmlSerializer uses each property name as its element name when no other name is set.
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

''' <summary>
''' Shaped like DatosOrigenDestinoType, but it has no SYNOLOR member and its element names carry the
''' REP_ prefix, so the two cannot share a class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosRepercusionType
    
    ''' <summary>
    ''' The element names are again taken straight from the REP_ property names below.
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

''' <summary>
''' Mixes strings, a decimal that is always written, and a decimal guarded by a Specified flag.
''' DatosAlcohol nests the alcohol-specific detail one level down.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholType
    
    Private epigrafeFiscalField As String
    
    Private codigoEpigrafeField As String
    
    Private codigoNCField As String
    
    Private claveField As String
    
    ''' <summary>
    ''' Cantidad has no Specified companion, so it is written on every serialization. A record built
    ''' without setting it sends 0 rather than leaving the element out.
    ''' </summary>
    Private cantidadField As Decimal
    
    Private unidadMedidaField As String
    
    Private descripcionProductoField As String
    
    Private refProductoField As String
    
    ''' <summary>
    ''' Densidad and densidadFieldSpecified work as a pair. The decimal alone cannot say "absent",
    ''' because its unset value is indistinguishable from a real 0.
    ''' </summary>
    Private densidadField As Decimal
    
    ''' <summary>
    ''' This flag alone decides whether Densidad reaches the XML. Assigning Densidad never changes
    ''' it.
    ''' </summary>
    Private densidadFieldSpecified As Boolean
    
    Private datosAlcoholField As DatosProductoFabricacionAlcoholTypeDatosAlcohol
    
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
    
    Public Property Clave() As String
        Get
            Return Me.claveField
        End Get
        Set
            Me.claveField = value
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
    ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer recognises the NameSpecified
    ''' pattern, writes Densidad only while this is True, and sets it True when Densidad is read.
    ''' Example: Densidad = 0.998 with DensidadSpecified False writes no Densidad element; setting
    ''' the flag True writes 0.998.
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
    ''' A Nothing value omits the whole DatosAlcohol element, including any beer, vinegar or
    ''' container detail it would hold.
    ''' </summary>
    Public Property DatosAlcohol() As DatosProductoFabricacionAlcoholTypeDatosAlcohol
        Get
            Return Me.datosAlcoholField
        End Get
        Set
            Me.datosAlcoholField = value
        End Set
    End Property
End Class

''' <summary>
''' AnonymousType marks this as a type defined inline under its parent element in the schema, with
''' no type name of its own. The class name is therefore built from the parent class name plus the
''' element name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
    "/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholTypeDatosAlcohol
    
    ''' <summary>
    ''' GradoAlcoholico follows the same Specified pattern as Densidad, with
    ''' gradoAlcoholicoFieldSpecified as its gate.
    ''' </summary>
    Private gradoAlcoholicoField As Decimal
    
    Private gradoAlcoholicoFieldSpecified As Boolean
    
    Private cantidadAbsolutaField As Decimal
    
    Private cantidadAbsolutaFieldSpecified As Boolean
    
    Private datosCervezaField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
    
    Private datosVinagreField As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
    
    Private datosEnvaseField As DatosEnvaseType
    
    Public Property GradoAlcoholico() As Decimal
        Get
            Return Me.gradoAlcoholicoField
        End Get
        Set
            Me.gradoAlcoholicoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Callers must set this True alongside GradoAlcoholico, or an assigned value is dropped
    ''' without any error.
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
    ''' CantidadAbsoluta is optional in the same way. It is not computed from GradoAlcoholico or any
    ''' other member, so the caller must supply it when it is wanted.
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
    
    ''' <summary>
    ''' Nothing in this class makes DatosCerveza and DatosVinagre exclusive. Each non-Nothing one is
    ''' written and each Nothing one is omitted.
    ''' </summary>
    Public Property DatosCerveza() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
        Get
            Return Me.datosCervezaField
        End Get
        Set
            Me.datosCervezaField = value
        End Set
    End Property
    
    Public Property DatosVinagre() As DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
        Get
            Return Me.datosVinagreField
        End Get
        Set
            Me.datosVinagreField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DatosEnvase uses the named, shareable DatosEnvaseType rather than another nested anonymous
    ''' class.
    ''' </summary>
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
''' Every member here is optional. An instance whose three Specified flags are all False serializes
''' as an empty DatosCerveza element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
       "/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosCerveza
    
    Private extractoPorcentajeField As Decimal
    
    Private extractoPorcentajeFieldSpecified As Boolean
    
    Private extractoKGField As Decimal
    
    Private extractoKGFieldSpecified As Boolean
    
    Private gradoPlatoMedioField As Decimal
    
    Private gradoPlatoMedioFieldSpecified As Boolean
    
    Public Property ExtractoPorcentaje() As Decimal
        Get
            Return Me.extractoPorcentajeField
        End Get
        Set
            Me.extractoPorcentajeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ExtractoPorcentajeSpecified() As Boolean
        Get
            Return Me.extractoPorcentajeFieldSpecified
        End Get
        Set
            Me.extractoPorcentajeFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' ExtractoKG is gated by ExtractoKGSpecified. Setting it to 12.5 without the flag sends
    ''' nothing, and reading a reply that holds it sets the flag True.
    ''' </summary>
    Public Property ExtractoKG() As Decimal
        Get
            Return Me.extractoKGField
        End Get
        Set
            Me.extractoKGField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ExtractoKGSpecified() As Boolean
        Get
            Return Me.extractoKGFieldSpecified
        End Get
        Set
            Me.extractoKGFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' GradoPlatoMedio follows the same pairing with GradoPlatoMedioSpecified.
    ''' </summary>
    Public Property GradoPlatoMedio() As Decimal
        Get
            Return Me.gradoPlatoMedioField
        End Get
        Set
            Me.gradoPlatoMedioField = value
        End Set
    End Property
    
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

''' <summary>
''' A single decimal with no Specified flag. Whenever DatosVinagre is non-Nothing, GradoAcetico is
''' written, as 0 if never assigned.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
       "/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosProductoFabricacionAlcoholTypeDatosAlcoholDatosVinagre
    
    Private gradoAceticoField As Decimal
    
    Public Property GradoAcetico() As Decimal
        Get
            Return Me.gradoAceticoField
        End Get
        Set
            Me.gradoAceticoField = value
        End Set
    End Property
End Class

''' <summary>
''' TipoEnvase is an ordinary string, omitted when Nothing. Both numeric members are gated by
''' Specified flags.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/comun/Tipos.xsd")>  _
Public Class DatosEnvaseType
    
    Private tipoEnvaseField As String
    
    Private capacidadEnvaseField As Decimal
    
    Private capacidadEnvaseFieldSpecified As Boolean
    
    ''' <summary>
    ''' NumeroEnvases is declared Decimal like the other quantities, so a fractional value such as
    ''' 2.5 is stored and written unchanged.
    ''' </summary>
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
    
    Public Property NumeroEnvases() As Decimal
        Get
            Return Me.numeroEnvasesField
        End Get
        Set
            Me.numeroEnvasesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' As with the other flags, this must be set True by hand for NumeroEnvases to appear in the
    ''' XML.
    ''' </summary>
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
''' This class carries a namespace different from the Datos types above. Its child elements are
''' qualified with that namespace, so moving members between these classes changes the XML they
''' produce.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class DatosPresentacionType
    
    ''' <summary>
    ''' A Date with no Specified partner is always written. When a reply leaves the element out, the
    ''' property keeps the default Date value after reading, and nothing marks it as missing.
    ''' </summary>
    Private fechaPresentacionField As Date
    
    Private cSVField As String
    
    ''' <summary>
    ''' The nested presenter block is an anonymous type under this element and is omitted when
    ''' Nothing.
    ''' </summary>
    Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud
    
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

''' <summary>
''' Two plain strings, each omitted from the XML when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
       "/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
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
''' Header part of the reply. Only IdentificadorMensaje is nillable, so a reply may carry it as an
''' explicit nil element, which reads back as Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraMensajeTypeResponse
    
    Private identificadorMensajeField As String
    
    ''' <summary>
    ''' DatosEstablecimientoType is referenced here as a nested element and is omitted when Nothing.
    ''' </summary>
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
''' The reply body for the successful case: header, entries and two XML attributes. Its namespace
''' differs from both the header and the Item wrapper that holds it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/altas/alc/IESA1V1Sal.xsd")>  _
Public Class IESA1V1Sal
    
    Private cabeceraField As CabeceraMensajeTypeResponse
    
    ''' <summary>
    ''' Stored as a plain array. The serializer builds it on reading, and setting the property
    ''' replaces the whole array.
    ''' </summary>
    Private cuerpoField() As AsientoRespuestaSA1TyPe
    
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
    ''' Cuerpo is written as one wrapper element with an Asiento child for each array entry; two
    ''' entries give Cuerpo containing two Asiento elements. A Nothing array leaves out the wrapper,
    ''' and an absent wrapper reads back as Nothing, so readers should test for Nothing before
    ''' iterating.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
    Public Property Cuerpo() As AsientoRespuestaSA1TyPe()
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlAttribute writes Id as an attribute of this element rather than as a child. A Nothing
    ''' value omits the attribute.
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
    ''' Test is also an attribute. It is a String, so the code applies no meaning or format to its
    ''' value.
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
''' Wrapper whose single Item holds exactly one of two element types, chosen by the element name in
''' the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/altas/alc/IESA1V1.wsdl")>  _
Public Class IESA1V1SalType
    
    ''' <summary>
    ''' Typed as Object because it can hold either a MensajeError or an IESA1V1Sal.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' On reading, an ErrorSalida element yields a MensajeError and an IESA1V1Sal element yields an
    ''' IESA1V1Sal, each in its own namespace. Callers must test Item with TypeOf before casting. On
    ''' writing, the runtime type picks the element name, and any other type makes serialization
    ''' throw InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _
        "dsi/lico/ws/v1/comun/Error.xsd"),  _
     System.Xml.Serialization.XmlElementAttribute("IESA1V1Sal", GetType(IESA1V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _
        "s/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Sal.xsd")>  _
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
''' One entry record built from the shared blocks. Each reference member that is Nothing is left
''' out, so a record carries only the blocks that were assigned.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _
       "si/lico/ws/v1/altas/alc/IESA1V1Ent.xsd")>  _
Public Class AsientoSA1TyPe
    
    Private datosIdentificativosAsientoField As AsientoSA1TyPeDatosIdentificativosAsiento
    
    ''' <summary>
    ''' DatosFechaType and DatosMovimientoType are used here as nested elements and serialize like
    ''' the other reference members.
    ''' </summary>
    Private datosFechaField As DatosFechaType
    
    Private datosMovimientoField As DatosMovimientoType
    
    Private datosOpeTransformacionField As DatosOpeTransformacionType
    
    Private datosJustificanteField As DatosJustificanteType
    
    Private datosOrigenDestinoField As DatosOrigenDestinoType
    
    Private datosRepercusionField As DatosRepercusionType
    
    ''' <summary>
    ''' Product detail uses the alcohol-manufacturing product type, so beer, vinegar and container
    ''' data all reach the record through this member.
    ''' </summary>
    Private datosProductoField As DatosProductoFabricacionAlcoholType
    
    Private observacionesField As String
    
    Public Property DatosIdentificativosAsiento() As AsientoSA1TyPeDatosIdentificativosAsiento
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
    
    Public Property DatosProducto() As DatosProductoFabricacionAlcoholType
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Observaciones is nillable, so leaving it Nothing still sends an explicit nil element.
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
''' Both identifiers are nillable strings, so each is always written, as xsi:nil when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
       "/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Ent.xsd")>  _
Public Class AsientoSA1TyPeDatosIdentificativosAsiento
    
    Private numReferenciaInternoField As String
    
    Private numAsientoPrevioField As String
    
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
''' Completion data for an asynchronous call. It stores the raw results array and hands out the
''' typed reply only after checking for error or cancellation.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IESA1V1CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the values handed over at completion; only the first element is read.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code inside this assembly can create it. Exception, cancellation and user
    ''' state go to the base class, which Result relies on.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As IESA1V1SalType
        Get
            ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
            ' cancelled, or a TargetInvocationException wrapping Error if it failed. Handlers
            ' should check e.Error and e.Cancelled before reading Result.
            Me.RaiseExceptionIfNecessary
            ' Casts the first results element to the reply wrapper. The caller still has to
            ' inspect Item to tell a MensajeError from an IESA1V1Sal.
            Return CType(Me.results(0),IESA1V1SalType)
        End Get
    End Property
End Class

''' <summary>
''' Handler signature for the completion event. sender is the object that raised it, and e carries
''' the reply or the failure.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
Public Delegate Sub IESA1V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESA1V1CompletedEventArgs)
