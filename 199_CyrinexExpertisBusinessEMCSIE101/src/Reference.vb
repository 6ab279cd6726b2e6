Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class EmpaquetadoIntTipo
    
    ''' <summary>
    ''' Backing field for TipoEnvase; when it is Nothing the serializer omits the TipoEnvase element
    ''' instead of writing an empty one.
    ''' </summary>
    Private tipoEnvaseField As String
    
    ''' <summary>
    ''' Starts at 0D and can never be Nothing, so whether it reaches the XML depends only on
    ''' numeroEnvasesFieldSpecified.
    ''' </summary>
    Private numeroEnvasesField As Decimal
    
    ''' <summary>
    ''' Defaults to False, so a newly built instance emits no NumeroEnvases element until a caller
    ''' sets NumeroEnvasesSpecified to True.
    ''' </summary>
    Private numeroEnvasesFieldSpecified As Boolean
    
    ''' <summary>
    ''' Serialized as an ordinary xs:string element, with the string passed through exactly as
    ''' stored.
    ''' </summary>
    Public Property TipoEnvase() As String
        Get
            Return Me.tipoEnvaseField
        End Get
        Set
            Me.tipoEnvaseField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The setter leaves NumeroEnvasesSpecified alone; for example, assigning 12D by itself still
    ''' produces no element, so callers must set both properties.
    ''' </summary>
    Public Property NumeroEnvases() As Decimal
        Get
            Return Me.numeroEnvasesField
        End Get
        Set
            Me.numeroEnvasesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML. The serializer links it to NumeroEnvases only by
    ''' the name plus Specified, so renaming either property breaks the link, and the Decimal would
    ''' then be written every time.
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

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class EmpaquetadoExtTipo
    
    ''' <summary>
    ''' Plays the same role as in EmpaquetadoIntTipo: Nothing means no TipoEnvase element is
    ''' written.
    ''' </summary>
    Private tipoEnvaseField As String
    
    ''' <summary>
    ''' Written only while numeroEnvasesFieldSpecified is True; otherwise its 0D default never
    ''' appears in the output.
    ''' </summary>
    Private numeroEnvasesField As Decimal
    
    ''' <summary>
    ''' The serializer sets this to True when NumeroEnvases appears in the input, so after reading
    ''' it separates a zero that was present from an element that was absent.
    ''' </summary>
    Private numeroEnvasesFieldSpecified As Boolean
    
    ''' <summary>
    ''' The one member EmpaquetadoExtTipo has beyond EmpaquetadoIntTipo; leaving it Nothing drops
    ''' PrecintoComercial from the output.
    ''' </summary>
    Private precintoComercialField As String
    
    Public Property TipoEnvase() As String
        Get
            Return Me.tipoEnvaseField
        End Get
        Set
            Me.tipoEnvaseField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning here does not change the Specified flag, so code that builds this object must also
    ''' set NumeroEnvasesSpecified.
    ''' </summary>
    Public Property NumeroEnvases() As Decimal
        Get
            Return Me.numeroEnvasesField
        End Get
        Set
            Me.numeroEnvasesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden from the XML by XmlIgnore and tied to NumeroEnvases only through its name.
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
    
    ''' <summary>
    ''' DataType token declares the schema type as xs:token, but XmlSerializer still handles it as a
    ''' String and writes the stored text unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property PrecintoComercial() As String
        Get
            Return Me.precintoComercialField
        End Get
        Set
            Me.precintoComercialField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PartidaTipo
    
    ''' <summary>
    ''' Backing field for NumeroPartida, written as an xs:token element whenever it is not Nothing.
    ''' </summary>
    Private numeroPartidaField As String
    
    Private epigrafeField As String
    
    Private codigoNcField As String
    
    ''' <summary>
    ''' Cantidad has no Specified companion, so it is written on every serialization; an unset value
    ''' goes out as 0.
    ''' </summary>
    Private cantidadField As Decimal
    
    Private unidadField As UnidadTipo
    
    ''' <summary>
    ''' Like cantidadField, PesoBruto is always emitted, so leaving it unset sends 0 rather than
    ''' omitting the element.
    ''' </summary>
    Private pesoBrutoField As Decimal
    
    ''' <summary>
    ''' Optional: written only while valorTabacoFieldSpecified is True.
    ''' </summary>
    Private valorTabacoField As Decimal
    
    Private valorTabacoFieldSpecified As Boolean
    
    ''' <summary>
    ''' GradoAlcoholico, GradoPlato and Densidad below use the same value-plus-flag pairing as
    ''' valorTabacoField, and each flag works on its own. For example, GradoAlcoholicoSpecified True
    ''' with the other two False writes only GradoAlcoholico.
    ''' </summary>
    Private gradoAlcoholicoField As Decimal
    
    Private gradoAlcoholicoFieldSpecified As Boolean
    
    Private gradoPlatoField As Decimal
    
    Private gradoPlatoFieldSpecified As Boolean
    
    Private densidadField As Decimal
    
    Private densidadFieldSpecified As Boolean
    
    ''' <summary>
    ''' Serialized as the MarcasFiscales element, with no Specified flag controlling whether it is
    ''' written.
    ''' </summary>
    Private marcasFiscalesField As FlagTipo
    
    Private descripcionComercialField As String
    
    Private marcadoresField As String
    
    ''' <summary>
    ''' A Nothing array and an empty array both produce no EmpaquetadoExterno elements, because the
    ''' items are written without a wrapper element.
    ''' </summary>
    Private empaquetadoExternoField() As EmpaquetadoExtTipo
    
    ''' <summary>
    ''' Uses the same flat-array layout as empaquetadoExternoField, for the EmpaquetadoInterno
    ''' elements.
    ''' </summary>
    Private empaquetadoInternoField() As EmpaquetadoIntTipo
    
    Private productoVitivinicolaField As ProductoVitivinicolaTipo
    
    ''' <summary>
    ''' Token-typed like CodigoNc, DescripcionComercial and Marcadores; the serializer writes the
    ''' string as stored.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NumeroPartida() As String
        Get
            Return Me.numeroPartidaField
        End Get
        Set
            Me.numeroPartidaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Epigrafe is a plain xs:string element, not a token.
    ''' </summary>
    Public Property Epigrafe() As String
        Get
            Return Me.epigrafeField
        End Get
        Set
            Me.epigrafeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property CodigoNc() As String
        Get
            Return Me.codigoNcField
        End Get
        Set
            Me.codigoNcField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No check is made here, so negative or fractional quantities are stored as given and
    ''' serialized as they are.
    ''' </summary>
    Public Property Cantidad() As Decimal
        Get
            Return Me.cantidadField
        End Get
        Set
            Me.cantidadField = value
        End Set
    End Property
    
    Public Property Unidad() As UnidadTipo
        Get
            Return Me.unidadField
        End Get
        Set
            Me.unidadField = value
        End Set
    End Property
    
    Public Property PesoBruto() As Decimal
        Get
            Return Me.pesoBrutoField
        End Get
        Set
            Me.pesoBrutoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Setting ValorTabaco alone has no visible effect on the XML until ValorTabacoSpecified is
    ''' also set to True.
    ''' </summary>
    Public Property ValorTabaco() As Decimal
        Get
            Return Me.valorTabacoField
        End Get
        Set
            Me.valorTabacoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Found by the serializer through the naming convention; after deserialization, True means the
    ''' ValorTabaco element was present in the input.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ValorTabacoSpecified() As Boolean
        Get
            Return Me.valorTabacoFieldSpecified
        End Get
        Set
            Me.valorTabacoFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Ignored on output unless GradoAlcoholicoSpecified is True.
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
    ''' Set to True by the serializer when GradoAlcoholico is read, and left False when the element
    ''' is missing.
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
    ''' Ignored on output unless GradoPlatoSpecified is True.
    ''' </summary>
    Public Property GradoPlato() As Decimal
        Get
            Return Me.gradoPlatoField
        End Get
        Set
            Me.gradoPlatoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property GradoPlatoSpecified() As Boolean
        Get
            Return Me.gradoPlatoFieldSpecified
        End Get
        Set
            Me.gradoPlatoFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Ignored on output unless DensidadSpecified is True; a stored 0D with the flag set is written
    ''' as 0.
    ''' </summary>
    Public Property Densidad() As Decimal
        Get
            Return Me.densidadField
        End Get
        Set
            Me.densidadField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DensidadSpecified() As Boolean
        Get
            Return Me.densidadFieldSpecified
        End Get
        Set
            Me.densidadFieldSpecified = value
        End Set
    End Property
    
    Public Property MarcasFiscales() As FlagTipo
        Get
            Return Me.marcasFiscalesField
        End Get
        Set
            Me.marcasFiscalesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property DescripcionComercial() As String
        Get
            Return Me.descripcionComercialField
        End Get
        Set
            Me.descripcionComercialField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Marcadores() As String
        Get
            Return Me.marcadoresField
        End Get
        Set
            Me.marcadoresField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlElement on an array property writes each item as its own EmpaquetadoExterno element
    ''' directly inside the parent, with no list element around them. For example, a two-item array
    ''' yields two consecutive EmpaquetadoExterno elements, and reading them back builds a new
    ''' two-item array.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("EmpaquetadoExterno")>  _
    Public Property EmpaquetadoExterno() As EmpaquetadoExtTipo()
        Get
            ' Returns the stored array itself, so changes made to its items through this getter
            ' change this instance.
            Return Me.empaquetadoExternoField
        End Get
        Set
            Me.empaquetadoExternoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same flat layout as EmpaquetadoExterno: one EmpaquetadoInterno element per array
    ''' item.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("EmpaquetadoInterno")>  _
    Public Property EmpaquetadoInterno() As EmpaquetadoIntTipo()
        Get
            Return Me.empaquetadoInternoField
        End Get
        Set
            Me.empaquetadoInternoField = value
        End Set
    End Property
    
    Public Property ProductoVitivinicola() As ProductoVitivinicolaTipo
        Get
            Return Me.productoVitivinicolaField
        End Get
        Set
            Me.productoVitivinicolaField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class AutoridadAgroalimentariaTipo
    
    ''' <summary>
    ''' All three members are plain strings with no Specified flags; any left as Nothing is simply
    ''' omitted from the AutoridadAgroalimentaria element.
    ''' </summary>
    Private codigoAutoridadExpedicionField As String
    
    Private codigoAutoridadDestinoField As String
    
    Private cesionInformacionField As String
    
    Public Property CodigoAutoridadExpedicion() As String
        Get
            Return Me.codigoAutoridadExpedicionField
        End Get
        Set
            Me.codigoAutoridadExpedicionField = value
        End Set
    End Property
    
    Public Property CodigoAutoridadDestino() As String
        Get
            Return Me.codigoAutoridadDestinoField
        End Get
        Set
            Me.codigoAutoridadDestinoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' CesionInformacion is stored as free text; no allowed values are enforced here.
    ''' </summary>
    Public Property CesionInformacion() As String
        Get
            Return Me.cesionInformacionField
        End Get
        Set
            Me.cesionInformacionField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DocumentosCertificadosTipo
    
    Private tipoDocumentoField As String
    
    Private numeroDocumentoField As String
    
    ''' <summary>
    ''' Date has no Nothing state and this field has no Specified flag, so FechaEmision is always
    ''' serialized; if it is never assigned, the date part of DateTime.MinValue is written.
    ''' </summary>
    Private fechaEmisionField As Date
    
    Private organismoEmisorField As String
    
    Public Property TipoDocumento() As String
        Get
            Return Me.tipoDocumentoField
        End Get
        Set
            Me.tipoDocumentoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NumeroDocumento() As String
        Get
            Return Me.numeroDocumentoField
        End Get
        Set
            Me.numeroDocumentoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataType date writes only the calendar part, so a value that also carries a time of 14:30
    ''' loses that time on a round trip.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaEmision() As Date
        Get
            Return Me.fechaEmisionField
        End Get
        Set
            Me.fechaEmisionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as xs:token and omitted when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property OrganismoEmisor() As String
        Get
            Return Me.organismoEmisorField
        End Get
        Set
            Me.organismoEmisorField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DetallesTransporteTipo
    
    ''' <summary>
    ''' Each DetallesTransporteTipo becomes one DetallesTransporte element in EadTipo's flat array;
    ''' all its members are strings, so any unset one is omitted.
    ''' </summary>
    Private medioTransporteField As String
    
    Private paisMedioField As String
    
    Private identificacionMedioField As String
    
    Private unidadTransporteField As String
    
    Private precintoMedioField As String
    
    Public Property MedioTransporte() As String
        Get
            Return Me.medioTransporteField
        End Get
        Set
            Me.medioTransporteField = value
        End Set
    End Property
    
    Public Property PaisMedio() As String
        Get
            Return Me.paisMedioField
        End Get
        Set
            Me.paisMedioField = value
        End Set
    End Property
    
    ''' <summary>
    ''' IdentificacionMedio and PrecintoMedio are token-typed; MedioTransporte, PaisMedio and
    ''' UnidadTransporte are plain strings.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property IdentificacionMedio() As String
        Get
            Return Me.identificacionMedioField
        End Get
        Set
            Me.identificacionMedioField = value
        End Set
    End Property
    
    Public Property UnidadTransporte() As String
        Get
            Return Me.unidadTransporteField
        End Get
        Set
            Me.unidadTransporteField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property PrecintoMedio() As String
        Get
            Return Me.precintoMedioField
        End Get
        Set
            Me.precintoMedioField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class OrganizadorTransporteTipo
    
    ''' <summary>
    ''' All six string members are optional in this code, and each is omitted when Nothing; Pais is
    ''' the only plain xs:string, and the rest are xs:token.
    ''' </summary>
    Private paisField As String
    
    Private nifIvaField As String
    
    Private nombreField As String
    
    Private calleNumeroField As String
    
    Private ciudadField As String
    
    Private codigoPostalField As String
    
    Public Property Pais() As String
        Get
            Return Me.paisField
        End Get
        Set
            Me.paisField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NifIva() As String
        Get
            Return Me.nifIvaField
        End Get
        Set
            Me.nifIvaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Nombre() As String
        Get
            Return Me.nombreField
        End Get
        Set
            Me.nombreField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property CalleNumero() As String
        Get
            Return Me.calleNumeroField
        End Get
        Set
            Me.calleNumeroField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Ciudad() As String
        Get
            Return Me.ciudadField
        End Get
        Set
            Me.ciudadField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property CodigoPostal() As String
        Get
            Return Me.codigoPostalField
        End Get
        Set
            Me.codigoPostalField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosTransporteTipo
    
    Private modoTransporteField As String
    
    ''' <summary>
    ''' DuracionTransporte is kept as text rather than a TimeSpan, so no duration format is checked
    ''' here.
    ''' </summary>
    Private duracionTransporteField As String
    
    ''' <summary>
    ''' A plain String element named OrganizadorTransporte. It is separate from the structured
    ''' OrganizadorTransporteTipo that EadTipo holds under the same element name at a different
    ''' level.
    ''' </summary>
    Private organizadorTransporteField As String
    
    Private informacionComplementariaField As String
    
    Public Property ModoTransporte() As String
        Get
            Return Me.modoTransporteField
        End Get
        Set
            Me.modoTransporteField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property DuracionTransporte() As String
        Get
            Return Me.duracionTransporteField
        End Get
        Set
            Me.duracionTransporteField = value
        End Set
    End Property
    
    Public Property OrganizadorTransporte() As String
        Get
            Return Me.organizadorTransporteField
        End Get
        Set
            Me.organizadorTransporteField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property InformacionComplementaria() As String
        Get
            Return Me.informacionComplementariaField
        End Get
        Set
            Me.informacionComplementariaField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosOrganismoExentoTipo
    
    ''' <summary>
    ''' Both members are strings. An instance with both left Nothing still serializes as an empty
    ''' DatosOrganismoExento element when EadTipo holds it.
    ''' </summary>
    Private tipoOrganismoField As String
    
    Private paisOrganismoField As String
    
    Public Property TipoOrganismo() As String
        Get
            Return Me.tipoOrganismoField
        End Get
        Set
            Me.tipoOrganismoField = value
        End Set
    End Property
    
    Public Property PaisOrganismo() As String
        Get
            Return Me.paisOrganismoField
        End Get
        Set
            Me.paisOrganismoField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosExportacionTipo
    
    ''' <summary>
    ''' AduanaExportacion is token-typed, while PaisDestino is a plain string.
    ''' </summary>
    Private aduanaExportacionField As String
    
    Private paisDestinoField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property AduanaExportacion() As String
        Get
            Return Me.aduanaExportacionField
        End Get
        Set
            Me.aduanaExportacionField = value
        End Set
    End Property
    
    Public Property PaisDestino() As String
        Get
            Return Me.paisDestinoField
        End Get
        Set
            Me.paisDestinoField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosDestinatarioTipo
    
    ''' <summary>
    ''' TipoDestino is plain xs:string and the other four members are token-typed; none has a
    ''' default value or a check.
    ''' </summary>
    Private tipoDestinoField As String
    
    Private destinatarioNifField As String
    
    Private destinatarioNombreField As String
    
    Private destinatarioSynolorField As String
    
    Private lugarEntregaField As String
    
    Public Property TipoDestino() As String
        Get
            Return Me.tipoDestinoField
        End Get
        Set
            Me.tipoDestinoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property DestinatarioNif() As String
        Get
            Return Me.destinatarioNifField
        End Get
        Set
            Me.destinatarioNifField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property DestinatarioNombre() As String
        Get
            Return Me.destinatarioNombreField
        End Get
        Set
            Me.destinatarioNombreField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property DestinatarioSynolor() As String
        Get
            Return Me.destinatarioSynolorField
        End Get
        Set
            Me.destinatarioSynolorField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property LugarEntrega() As String
        Get
            Return Me.lugarEntregaField
        End Get
        Set
            Me.lugarEntregaField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosExpedicionTipo
    
    ''' <summary>
    ''' Stores the TipoOrigen element's value; no Specified flag controls it.
    ''' </summary>
    Private tipoOrigenField As TipoOrigenTipo
    
    Private numeroReferenciaField As String
    
    Private regimenFiscalField As String
    
    Private numeroFacturaField As String
    
    ''' <summary>
    ''' Optional date: written only when fechaFacturaFieldSpecified is True, and then only its date
    ''' part.
    ''' </summary>
    Private fechaFacturaField As Date
    
    Private fechaFacturaFieldSpecified As Boolean
    
    ''' <summary>
    ''' Always emitted because it has no Specified flag, so an unset value goes out as the date part
    ''' of DateTime.MinValue.
    ''' </summary>
    Private fechaExpedicionField As Date
    
    ''' <summary>
    ''' Only the time of day in this Date matters, because its date part is not written.
    ''' </summary>
    Private horaExpedicionField As Date
    
    ''' <summary>
    ''' Optional like fechaFacturaField, and controlled by presentacionDiferidaFieldSpecified.
    ''' </summary>
    Private presentacionDiferidaField As DiferidoTipo
    
    Private presentacionDiferidaFieldSpecified As Boolean
    
    Private autoridadFiscalField As String
    
    Private garantiaCirculacionField As String
    
    Public Property TipoOrigen() As TipoOrigenTipo
        Get
            Return Me.tipoOrigenField
        End Get
        Set
            Me.tipoOrigenField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NumeroReferencia() As String
        Get
            Return Me.numeroReferenciaField
        End Get
        Set
            Me.numeroReferenciaField = value
        End Set
    End Property
    
    Public Property RegimenFiscal() As String
        Get
            Return Me.regimenFiscalField
        End Get
        Set
            Me.regimenFiscalField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NumeroFactura() As String
        Get
            Return Me.numeroFacturaField
        End Get
        Set
            Me.numeroFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as a full Date but written with DataType date, so any time component is dropped.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaFactura() As Date
        Get
            Return Me.fechaFacturaField
        End Get
        Set
            Me.fechaFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Must be True for FechaFactura to be written; the serializer sets it when FechaFactura is
    ''' read.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FechaFacturaSpecified() As Boolean
        Get
            Return Me.fechaFacturaFieldSpecified
        End Get
        Set
            Me.fechaFacturaFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaExpedicion() As Date
        Get
            Return Me.fechaExpedicionField
        End Get
        Set
            Me.fechaExpedicionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataType time writes just the time of day, so two values on different days with the same
    ''' clock time produce identical XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
    Public Property HoraExpedicion() As Date
        Get
            Return Me.horaExpedicionField
        End Get
        Set
            Me.horaExpedicionField = value
        End Set
    End Property
    
    Public Property PresentacionDiferida() As DiferidoTipo
        Get
            Return Me.presentacionDiferidaField
        End Get
        Set
            Me.presentacionDiferidaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Tied by name to PresentacionDiferida; while it is False, that element is left out whatever
    ''' value is stored.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PresentacionDiferidaSpecified() As Boolean
        Get
            Return Me.presentacionDiferidaFieldSpecified
        End Get
        Set
            Me.presentacionDiferidaFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property AutoridadFiscal() As String
        Get
            Return Me.autoridadFiscalField
        End Get
        Set
            Me.autoridadFiscalField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Token-typed like AutoridadFiscal, and omitted when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property GarantiaCirculacion() As String
        Get
            Return Me.garantiaCirculacionField
        End Get
        Set
            Me.garantiaCirculacionField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosExpedidorTipo
    
    Private expedidorNifField As String
    
    Private expedidorNombreField As String
    
    Private expedidorSynolorField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ExpedidorNif() As String
        Get
            Return Me.expedidorNifField
        End Get
        Set
            Me.expedidorNifField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ExpedidorNombre() As String
        Get
            Return Me.expedidorNombreField
        End Get
        Set
            Me.expedidorNombreField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ExpedidorSynolor() As String
        Get
            Return Me.expedidorSynolorField
        End Get
        Set
            Me.expedidorSynolorField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class DatosAceptacionTipo
    
    ''' <summary>
    ''' Arc, ArcSecuencia and Csv are all token-typed strings, each omitted when Nothing.
    ''' </summary>
    Private arcField As String
    
    Private arcSecuenciaField As String
    
    Private csvField As String
    
    ''' <summary>
    ''' FechaValidacion and HoraValidacion split one moment across two Date fields: on output the
    ''' first keeps only its date and the second only its time, so a caller who needs one instant
    ''' must combine them.
    ''' </summary>
    Private fechaValidacionField As Date
    
    Private horaValidacionField As Date
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Arc() As String
        Get
            Return Me.arcField
        End Get
        Set
            Me.arcField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ArcSecuencia() As String
        Get
            Return Me.arcSecuenciaField
        End Get
        Set
            Me.arcSecuenciaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Csv() As String
        Get
            Return Me.csvField
        End Get
        Set
            Me.csvField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaValidacion() As Date
        Get
            Return Me.fechaValidacionField
        End Get
        Set
            Me.fechaValidacionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
    Public Property HoraValidacion() As Date
        Get
            Return Me.horaValidacionField
        End Get
        Set
            Me.horaValidacionField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class EadTipo
    
    ''' <summary>
    ''' Each single-object block in EadTipo is omitted when Nothing, and the serializer fills it in
    ''' as it meets the matching element in the input.
    ''' </summary>
    Private datosAceptacionField As DatosAceptacionTipo
    
    Private datosExpedidorField As DatosExpedidorTipo
    
    Private datosExpedicionField As DatosExpedicionTipo
    
    ''' <summary>
    ''' Holds the NumeroDua strings that the DatosImportacion wrapper element contains.
    ''' </summary>
    Private datosImportacionField() As String
    
    Private datosDestinatarioField As DatosDestinatarioTipo
    
    Private datosExportacionField As DatosExportacionTipo
    
    Private datosOrganismoExentoField As DatosOrganismoExentoTipo
    
    Private datosTransporteField As DatosTransporteTipo
    
    Private organizadorTransporteField As OrganizadorTransporteTipo
    
    ''' <summary>
    ''' Unlike datosImportacionField, this array and the next two are written flat, one element per
    ''' item with no wrapper.
    ''' </summary>
    Private detallesTransporteField() As DetallesTransporteTipo
    
    Private documentosCertificadosField() As DocumentosCertificadosTipo
    
    Private autoridadAgroalimentariaField As AutoridadAgroalimentariaTipo
    
    Private partidaField() As PartidaTipo
    
    Public Property DatosAceptacion() As DatosAceptacionTipo
        Get
            Return Me.datosAceptacionField
        End Get
        Set
            Me.datosAceptacionField = value
        End Set
    End Property
    
    Public Property DatosExpedidor() As DatosExpedidorTipo
        Get
            Return Me.datosExpedidorField
        End Get
        Set
            Me.datosExpedidorField = value
        End Set
    End Property
    
    Public Property DatosExpedicion() As DatosExpedicionTipo
        Get
            Return Me.datosExpedicionField
        End Get
        Set
            Me.datosExpedicionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArrayItem gives this array a wrapper: for example, {"X", "Y"} is written as one
    ''' DatosImportacion element with two NumeroDua children. IsNullable False means a Nothing entry
    ''' is skipped rather than written as a nil element, and a Nothing array omits the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("NumeroDua", DataType:="token", IsNullable:=False)>  _
    Public Property DatosImportacion() As String()
        Get
            Return Me.datosImportacionField
        End Get
        Set
            Me.datosImportacionField = value
        End Set
    End Property
    
    Public Property DatosDestinatario() As DatosDestinatarioTipo
        Get
            Return Me.datosDestinatarioField
        End Get
        Set
            Me.datosDestinatarioField = value
        End Set
    End Property
    
    Public Property DatosExportacion() As DatosExportacionTipo
        Get
            Return Me.datosExportacionField
        End Get
        Set
            Me.datosExportacionField = value
        End Set
    End Property
    
    Public Property DatosOrganismoExento() As DatosOrganismoExentoTipo
        Get
            Return Me.datosOrganismoExentoField
        End Get
        Set
            Me.datosOrganismoExentoField = value
        End Set
    End Property
    
    Public Property DatosTransporte() As DatosTransporteTipo
        Get
            Return Me.datosTransporteField
        End Get
        Set
            Me.datosTransporteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shares its element name with the String member of DatosTransporteTipo but has a structured
    ''' type; the two are independent, and changing one does not affect the other.
    ''' </summary>
    Public Property OrganizadorTransporte() As OrganizadorTransporteTipo
        Get
            Return Me.organizadorTransporteField
        End Get
        Set
            Me.organizadorTransporteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Writes one DetallesTransporte element per array item directly under the parent; for example,
    ''' three items give three sibling elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DetallesTransporte")>  _
    Public Property DetallesTransporte() As DetallesTransporteTipo()
        Get
            Return Me.detallesTransporteField
        End Get
        Set
            Me.detallesTransporteField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same flat layout: each DocumentosCertificadosTipo becomes one
    ''' DocumentosCertificados element, and a Nothing or empty array writes none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DocumentosCertificados")>  _
    Public Property DocumentosCertificados() As DocumentosCertificadosTipo()
        Get
            Return Me.documentosCertificadosField
        End Get
        Set
            Me.documentosCertificadosField = value
        End Set
    End Property
    
    Public Property AutoridadAgroalimentaria() As AutoridadAgroalimentariaTipo
        Get
            Return Me.autoridadAgroalimentariaField
        End Get
        Set
            Me.autoridadAgroalimentariaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each PartidaTipo becomes one Partida element; an empty or Nothing array writes none, and no
    ''' minimum count is checked here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("Partida")>  _
    Public Property Partida() As PartidaTipo()
        Get
            Return Me.partidaField
        End Get
        Set
            Me.partidaField = value
        End Set
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101RcV1Sal.xsd"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class CuerpoTipo
    
    ''' <summary>
    ''' The only member of CuerpoTipo; when it is Nothing, CuerpoTipo serializes with no Ead child.
    ''' </summary>
    Private eadField As EadTipo
    
    ''' <summary>
    ''' Returns the stored reference, so edits made through it change the EadTipo that this
    ''' CuerpoTipo holds.
    ''' </summary>
    Public Property Ead() As EadTipo
        Get
            Return Me.eadField
        End Get
        Set
            Me.eadField = value
        End Set
    End Property
End Class
