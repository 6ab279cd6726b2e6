' Defines the data shapes that the .NET XmlSerializer maps to and from the invoice-reporting XML
' of the SuministroInformacion and RespuestaConsultaLR schema namespaces, and they hold no logic
' beyond storing values. Each class keeps one private backing field per element behind a plain
' property, so a value set before serialization is written as given, and a value read from XML is
' whatever the serializer assigned. FacturaRespuestaType is the shared base of the response
' records. Its subclasses add issued-side or received-side details, and smaller classes such as
' breakdowns, identifiers and date ranges hang off them as child elements. Optional members are
' paired with a Boolean ...Specified flag that the serializer both consults and fills, and each
' Object-typed Item holds one of two element choices picked by its runtime type.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasClienteType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasClienteType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasProveedorType)),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class RegistroSiiImputacion
    
    ''' <summary>
    ''' Holds the imputation period as a child element. The XmlInclude list on this class lets the
    ''' serializer accept and emit the four filter types named there as derived forms tagged with
    ''' xsi:type, and dropping an entry makes the serializer reject that type. The class is Partial,
    ''' so other files can add members to it. DebuggerStepThrough makes the debugger step over these
    ''' accessors.
    ''' </summary>
    Private periodoImputacionField As RegistroSiiImputacionPeriodoImputacion
    
    '''<remarks/>
    Public Property PeriodoImputacion() As RegistroSiiImputacionPeriodoImputacion
        Get
            ' Returns the stored reference itself, so changes made through the returned object
            ' show up in this record.
            Return Me.periodoImputacionField
        End Get
        Set
            ' Assigning Nothing leaves the PeriodoImputacion element out of the output, because
            ' the serializer skips null reference members that are not marked nullable.
            Me.periodoImputacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class RegistroSiiImputacionPeriodoImputacion
    
    ''' <summary>
    ''' AnonymousType means this class has no XML type name of its own. It is written only as its
    ''' parent's PeriodoImputacion element and never with an xsi:type attribute. The year is kept as
    ''' text, so no range or length check happens here, and the characters set are the characters
    ''' written.
    ''' </summary>
    Private ejercicioImputacionField As String
    
    ''' <summary>
    ''' This member has no ...Specified companion, unlike the optional members elsewhere in this
    ''' file, so no flag can suppress it. Whether it appears depends only on the value and its
    ''' type's own serialization rules.
    ''' </summary>
    Private periodoImputacionField As TipoPeriodoType
    
    '''<remarks/>
    Public Property EjercicioImputacion() As String
        Get
            Return Me.ejercicioImputacionField
        End Get
        Set
            ' A Nothing year drops the EjercicioImputacion element, while the period beside it is
            ' still written if set, because the two are serialized independently.
            Me.ejercicioImputacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PeriodoImputacion() As TipoPeriodoType
        Get
            Return Me.periodoImputacionField
        End Get
        Set
            Me.periodoImputacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class ClavePaginacionClienteTypeIDEmisorFactura
    
    ''' <summary>
    ''' Anonymous nested type used only as the IDEmisorFactura child of ClavePaginacionClienteType.
    ''' The name and NIF are plain strings with no format check, and the serializer omits whichever
    ''' of them is Nothing.
    ''' </summary>
    Private nombreRazonField As String
    
    Private nIFField As String
    
    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Describes a party by name, an optional representative NIF and a single identifier held in
    ''' Item. Each of the three is written or skipped on its own.
    ''' </summary>
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Nothing omits the representative element. No check ties this value to the party's own
    ''' identifier in Item.
    ''' </summary>
    Private nIFRepresentanteField As String
    
    ''' <summary>
    ''' Holds either a String or an IDOtroType. The two XmlElement attributes on Item map a String
    ''' to an NIF element and an IDOtroType to an IDOtro element, so the runtime type picks the
    ''' element name. Reading reverses this: an NIF element yields a String and an IDOtro element
    ''' yields an IDOtroType. Any other type stored here makes the serializer throw when writing.
    ''' </summary>
    Private itemField As Object
    
    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NIFRepresentante() As String
        Get
            Return Me.nIFRepresentanteField
        End Get
        Set
            Me.nIFRepresentanteField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            ' Callers must test the runtime type, for example with TypeOf ... Is String, to learn
            ' which identifier form was received.
            Return Me.itemField
        End Get
        Set
            ' Item is typed Object and Option Strict is Off, so any value compiles here. The
            ' mismatch surfaces only when the object is serialized.
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class ClavePaginacionClienteType
    
    ''' <summary>
    ''' Key built from issuer, invoice number, issue date and client. Each part is a separate child
    ''' element that the serializer writes or skips on its own, and nothing in this class requires
    ''' all four to be set together.
    ''' </summary>
    Private iDEmisorFacturaField As ClavePaginacionClienteTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' The date is kept as text, so its format is whatever the caller supplies. This class does no
    ''' parsing or validation.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    ''' <summary>
    ''' Nothing omits the Cliente element, and the remaining key parts are still written.
    ''' </summary>
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
    '''<remarks/>
    Public Property IDEmisorFactura() As ClavePaginacionClienteTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.clienteField
        End Get
        Set
            Me.clienteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Partial Public Class FacturaRespuestaExpedidaType
    Inherits FacturaRespuestaType
    
    ''' <summary>
    ''' Backing array for an XmlArray. The serializer writes a DatosInmueble wrapper with one
    ''' DetalleInmueble child per entry, and on reading builds a new array from those children. A
    ''' Nothing array omits the wrapper entirely, while an empty array writes an empty wrapper
    ''' element.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType
    
    ''' <summary>
    ''' The amount is held as text, so a value such as 1500.00 is written character for character. A
    ''' comma decimal separator or extra digits would also reach the XML unchanged.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String
    
    ''' <summary>
    ''' Paired with EmitidaPorTercerosODestinatarioSpecified. The serializer writes this element
    ''' only when that flag is True, and sets the flag to True when it reads the element. Assigning
    ''' a value alone is not enough, because the flag defaults to False and then the element is
    ''' dropped.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
    
    ''' <summary>
    ''' XmlIgnore on the companion property keeps the flag itself out of the XML. Its only role is
    ''' the serializer's Specified convention.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
    
    ''' <summary>
    ''' Same type and same Specified rule as EmitidaPorTercerosODestinatario. The two flags are
    ''' independent, so either element, both or neither can be written.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
    
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
    
    ''' <summary>
    ''' Written only when VariosDestinatariosSpecified is True. After reading, a False flag means
    ''' the element was absent rather than holding a default.
    ''' </summary>
    Private variosDestinatariosField As VariosDestinatariosType
    
    Private variosDestinatariosFieldSpecified As Boolean
    
    ''' <summary>
    ''' Follows the same Specified rule through CuponSpecified.
    ''' </summary>
    Private cuponField As CuponType
    
    Private cuponFieldSpecified As Boolean
    
    ''' <summary>
    ''' The XML element name contains dots, which a VB identifier cannot, so the XmlElement
    ''' attribute on the property supplies the real name. Renaming the property leaves the XML
    ''' unchanged, but editing that attribute string changes both what is written and what is
    ''' recognised on reading. The element is emitted only when its Specified flag is True.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
    
    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
    
    ''' <summary>
    ''' Counterparty of the issued invoice, using the same party shape as the received-invoice
    ''' subclass. Nothing omits the element.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Has no Specified flag, so a Nothing reference omits TipoDesglose. Otherwise the Item inside
    ''' decides which breakdown child is written.
    ''' </summary>
    Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
    
    Private cobrosField As FacturaARType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
            ' Returns the stored array itself, not a copy, so edits to its elements are visible
            ' through this record.
            Return Me.datosInmuebleField
        End Get
        Set
            Me.datosInmuebleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
        Get
            Return Me.importeTransmisionInmueblesSujetoAIVAField
        End Get
        Set
            Me.importeTransmisionInmueblesSujetoAIVAField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
        Get
            Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set
            Me.emitidaPorTercerosODestinatarioField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set
            ' Setting this True writes the element with whatever value the paired member holds at
            ' that moment, even one never explicitly assigned.
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set
            Me.variosDestinatariosField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set
            Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Cupon() As CuponType
        Get
            Return Me.cuponField
        End Get
        Set
            Me.cuponField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set
            Me.cuponFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            ' The getter is tied to the dotted element name through the property's attribute, so
            ' deserialized data arrives here only if the incoming name matches that string
            ' exactly.
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set
            Me.tipoDesgloseField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Cobros() As FacturaARType
        Get
            Return Me.cobrosField
        End Get
        Set
            Me.cobrosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose
    
    ''' <summary>
    ''' Choice of breakdown. A TipoSinDesgloseType is written as DesgloseFactura and a
    ''' TipoConDesgloseType as DesgloseTipoOperacion, so each instance carries at most one of the
    ''' two. Any other type makes serialization fail.
    ''' </summary>
    Private itemField As Object
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
     System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
    Public Property Item() As Object
        Get
            ' On reading, the element name found in the XML decides which of the two types this
            ' returns. Callers must check the type before casting.
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType))>  _
Partial Public Class FacturaRespuestaType
    
    ''' <summary>
    ''' Base record for query responses. XmlInclude for the four listed subclasses lets a member or
    ''' array typed as this base carry any of them tagged with xsi:type, and lets the serializer
    ''' rebuild the matching subclass on reading. Removing an entry stops that subclass from being
    ''' handled through a base-typed reference.
    ''' </summary>
    Private tipoFacturaField As ClaveTipoFacturaType
    
    ''' <summary>
    ''' Optional member governed by TipoRectificativaSpecified. TipoFactura beside it has no such
    ''' flag, so only the corrective type can be switched off this way.
    ''' </summary>
    Private tipoRectificativaField As ClaveTipoRectificativaType
    
    Private tipoRectificativaFieldSpecified As Boolean
    
    ''' <summary>
    ''' Each entry becomes an IDFacturaAgrupada element inside a FacturasAgrupadas wrapper.
    ''' IDFacturaARType carries only number and issue date, so grouped invoices are identified by
    ''' those two strings.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType
    
    ''' <summary>
    ''' Uses the same IDFacturaARType as FacturasAgrupadas but names its items IDFacturaRectificada.
    ''' Changing that class affects both lists.
    ''' </summary>
    Private facturasRectificadasField() As IDFacturaARType
    
    ''' <summary>
    ''' Nothing omits the element. When set, it carries the rectified base, quota and surcharge as
    ''' three independent text amounts.
    ''' </summary>
    Private importeRectificacionField As DesgloseRectificacionType
    
    Private fechaOperacionField As String
    
    ''' <summary>
    ''' The main key has no Specified flag, but Adicional1 and Adicional2 do. The main key is
    ''' written whenever it has a value, while each additional key appears only when its own flag is
    ''' True.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
    
    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
    
    ''' <summary>
    ''' Independent of the Adicional2 flag, so Adicional2 can be sent without Adicional1. Nothing
    ''' here enforces an order of use.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
    
    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
    
    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
    
    Private numRegistroAcuerdoFacturacionField As String
    
    ''' <summary>
    ''' The total is kept as text. No arithmetic links it to the breakdown amounts held in
    ''' subclasses, so the code that fills them must keep them consistent.
    ''' </summary>
    Private importeTotalField As String
    
    ''' <summary>
    ''' Like the other text members here, a Nothing value omits the element rather than writing
    ''' zero.
    ''' </summary>
    Private baseImponibleACosteField As String
    
    Private descripcionOperacionField As String
    
    Private refExternaField As String
    
    ''' <summary>
    ''' The element name contains dots and is supplied by the XmlElement attribute on the property.
    ''' The element is emitted only when FacturaSimplificadaArticulos72_73Specified is True.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
    
    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
    
    ''' <summary>
    ''' Nothing omits the EntidadSucedida element. No flag is involved because this is a reference
    ''' member.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    ''' <summary>
    ''' Governed by RegPrevioGGEEoREDEMEoCompetenciaSpecified. The flag must be set along with the
    ''' value for it to be written.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
    
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
    
    ''' <summary>
    ''' Governed by MacrodatoSpecified, following the same set-both rule as the other flagged
    ''' members.
    ''' </summary>
    Private macrodatoField As MacrodatoType
    
    Private macrodatoFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property TipoFactura() As ClaveTipoFacturaType
        Get
            Return Me.tipoFacturaField
        End Get
        Set
            Me.tipoFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TipoRectificativa() As ClaveTipoRectificativaType
        Get
            Return Me.tipoRectificativaField
        End Get
        Set
            Me.tipoRectificativaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TipoRectificativaSpecified() As Boolean
        Get
            Return Me.tipoRectificativaFieldSpecified
        End Get
        Set
            ' Must be set True along with TipoRectificativa for a corrective type to be sent.
            ' After reading, False means the element was absent.
            Me.tipoRectificativaFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
    Public Property FacturasAgrupadas() As IDFacturaARType()
        Get
            ' Returns the stored array reference, so replacing the array requires the setter,
            ' while editing entries works in place.
            Return Me.facturasAgrupadasField
        End Get
        Set
            Me.facturasAgrupadasField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
    Public Property FacturasRectificadas() As IDFacturaARType()
        Get
            Return Me.facturasRectificadasField
        End Get
        Set
            Me.facturasRectificadasField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ImporteRectificacion() As DesgloseRectificacionType
        Get
            Return Me.importeRectificacionField
        End Get
        Set
            Me.importeRectificacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaOperacion() As String
        Get
            Return Me.fechaOperacionField
        End Get
        Set
            Me.fechaOperacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaField
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set
            Me.numRegistroAcuerdoFacturacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set
            Me.importeTotalField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property BaseImponibleACoste() As String
        Get
            Return Me.baseImponibleACosteField
        End Get
        Set
            Me.baseImponibleACosteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DescripcionOperacion() As String
        Get
            Return Me.descripcionOperacionField
        End Get
        Set
            Me.descripcionOperacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
            Me.refExternaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
    Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
        Get
            Return Me.facturaSimplificadaArticulos72_73Field
        End Get
        Set
            Me.facturaSimplificadaArticulos72_73Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
        Get
            Return Me.facturaSimplificadaArticulos72_73FieldSpecified
        End Get
        Set
            Me.facturaSimplificadaArticulos72_73FieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set
            Me.entidadSucedidaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaField
        End Get
        Set
            Me.regPrevioGGEEoREDEMEoCompetenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set
            Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Macrodato() As MacrodatoType
        Get
            Return Me.macrodatoField
        End Get
        Set
            Me.macrodatoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property MacrodatoSpecified() As Boolean
        Get
            Return Me.macrodatoFieldSpecified
        End Get
        Set
            Me.macrodatoFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaARType
    
    ''' <summary>
    ''' Identifies an invoice by number and issue date only. FacturaRespuestaType uses it for both
    ''' its grouped and rectified lists.
    ''' </summary>
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' The issue date is text with no format enforced here. Two entries with the same number but
    ''' differently formatted dates are distinct values to this class.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class DesgloseRectificacionType
    
    ''' <summary>
    ''' Three text amounts with no computation between them. Nothing derives the surcharge from the
    ''' base or quota, and each amount left as Nothing is simply omitted.
    ''' </summary>
    Private baseRectificadaField As String
    
    Private cuotaRectificadaField As String
    
    Private cuotaRecargoRectificadoField As String
    
    '''<remarks/>
    Public Property BaseRectificada() As String
        Get
            Return Me.baseRectificadaField
        End Get
        Set
            Me.baseRectificadaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaRectificada() As String
        Get
            Return Me.cuotaRectificadaField
        End Get
        Set
            Me.cuotaRectificadaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaRecargoRectificado() As String
        Get
            Return Me.cuotaRecargoRectificadoField
        End Get
        Set
            Me.cuotaRecargoRectificadoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Partial Public Class FacturaRespuestaInformadaClienteType
    Inherits FacturaRespuestaType
    
    ''' <summary>
    ''' Inherits every base member, so an instance serializes the base elements plus these three.
    ''' Held through a FacturaRespuestaType reference, it is written with an xsi:type naming this
    ''' class.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType
    
    ''' <summary>
    ''' The accounting registration date is separate from the base FechaOperacion, and nothing
    ''' compares the two.
    ''' </summary>
    Private fechaRegContableField As String
    
    ''' <summary>
    ''' Nothing omits the Pagos element. The received-invoice subclass holds its own field of the
    ''' same name and type.
    ''' </summary>
    Private pagosField As FacturaARType
    
    '''<remarks/>
    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
            Return Me.desgloseFacturaField
        End Get
        Set
            Me.desgloseFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaRegContable() As String
        Get
            Return Me.fechaRegContableField
        End Get
        Set
            Me.fechaRegContableField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Pagos() As FacturaARType
        Get
            Return Me.pagosField
        End Get
        Set
            Me.pagosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class DesgloseFacturaRecibidasType
    
    ''' <summary>
    ''' Both arrays name their items DetalleIVA, but each sits inside its own wrapper,
    ''' InversionSujetoPasivo or DesgloseIVA. On reading, the wrapper decides whether an item
    ''' becomes a DetalleIVARecibida2Type or a DetalleIVARecibidaType.
    ''' </summary>
    Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
    
    ''' <summary>
    ''' Either array can be Nothing on its own, in which case only the other wrapper appears.
    ''' </summary>
    Private desgloseIVAField() As DetalleIVARecibidaType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
    Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
        Get
            Return Me.inversionSujetoPasivoField
        End Get
        Set
            Me.inversionSujetoPasivoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
    Public Property DesgloseIVA() As DetalleIVARecibidaType()
        Get
            Return Me.desgloseIVAField
        End Get
        Set
            Me.desgloseIVAField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class DetalleIVARecibida2Type
    
    ''' <summary>
    ''' Has the same first five members as DetalleIVARecibidaType but lacks the two REAGYP members.
    ''' Being a separate class, its entries cannot be placed in the DesgloseIVA array without
    ''' building a new object.
    ''' </summary>
    Private tipoImpositivoField As String
    
    ''' <summary>
    ''' Rate, base and quota are independent strings. For example, a base of 100.00 at a rate of 21
    ''' is never checked against a quota of 21.00 anywhere in this class.
    ''' </summary>
    Private baseImponibleField As String
    
    Private cuotaSoportadaField As String
    
    ''' <summary>
    ''' Surcharge rate and surcharge quota are optional by being Nothing, since they have no
    ''' Specified flags.
    ''' </summary>
    Private tipoRecargoEquivalenciaField As String
    
    Private cuotaRecargoEquivalenciaField As String
    
    '''<remarks/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set
            Me.tipoImpositivoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set
            Me.baseImponibleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaSoportada() As String
        Get
            Return Me.cuotaSoportadaField
        End Get
        Set
            Me.cuotaSoportadaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class DetalleIVARecibidaType
    
    ''' <summary>
    ''' Line of the DesgloseIVA array. It holds the same rate, base, quota and surcharge strings as
    ''' DetalleIVARecibida2Type plus the REAGYP percentage and amount.
    ''' </summary>
    Private tipoImpositivoField As String
    
    Private baseImponibleField As String
    
    Private cuotaSoportadaField As String
    
    Private tipoRecargoEquivalenciaField As String
    
    Private cuotaRecargoEquivalenciaField As String
    
    ''' <summary>
    ''' The percentage and the compensation amount are stored separately. Nothing applies one to the
    ''' base to produce the other.
    ''' </summary>
    Private porcentCompensacionREAGYPField As String
    
    Private importeCompensacionREAGYPField As String
    
    '''<remarks/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set
            Me.tipoImpositivoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set
            Me.baseImponibleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaSoportada() As String
        Get
            Return Me.cuotaSoportadaField
        End Get
        Set
            Me.cuotaSoportadaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PorcentCompensacionREAGYP() As String
        Get
            Return Me.porcentCompensacionREAGYPField
        End Get
        Set
            Me.porcentCompensacionREAGYPField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ImporteCompensacionREAGYP() As String
        Get
            Return Me.importeCompensacionREAGYPField
        End Get
        Set
            Me.importeCompensacionREAGYPField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Partial Public Class FacturaRespuestaRecibidaType
    Inherits FacturaRespuestaType
    
    ''' <summary>
    ''' Has the same DesgloseFactura, FechaRegContable and Pagos members as the informed-client
    ''' subclass, plus Contraparte and CuotaDeducible. These come from its own fields, so the two
    ''' subclasses share data only through the base.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private fechaRegContableField As String
    
    ''' <summary>
    ''' The deductible quota is kept as text and is not derived from the CuotaSoportada values in
    ''' the breakdown lines.
    ''' </summary>
    Private cuotaDeducibleField As String
    
    Private pagosField As FacturaARType
    
    '''<remarks/>
    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
            Return Me.desgloseFacturaField
        End Get
        Set
            Me.desgloseFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaRegContable() As String
        Get
            Return Me.fechaRegContableField
        End Get
        Set
            Me.fechaRegContableField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CuotaDeducible() As String
        Get
            Return Me.cuotaDeducibleField
        End Get
        Set
            Me.cuotaDeducibleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Pagos() As FacturaARType
        Get
            Return Me.pagosField
        End Get
        Set
            Me.pagosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Partial Public Class RangoFechaType
    
    ''' <summary>
    ''' A date range held as two text bounds. Nothing checks that Desde comes before Hasta or that
    ''' either is a valid date, and a Nothing bound omits only that element.
    ''' </summary>
    Private desdeField As String
    
    Private hastaField As String
    
    '''<remarks/>
    Public Property Desde() As String
        Get
            Return Me.desdeField
        End Get
        Set
            Me.desdeField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Hasta() As String
        Get
            Return Me.hastaField
        End Get
        Set
            ' Setting Hasta alone produces a range with only an upper bound element, because each
            ' bound is serialized separately.
            Me.hastaField = value
        End Set
    End Property
End Class
