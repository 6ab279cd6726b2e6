' Describes, for XmlSerializer, the query records sent under the ConsultaLR.xsd namespace and the
' result records read back under RespuestaConsultaLR.xsd, with invoice and issuer identifiers
' under SuministroInformacion.xsd. A caller fills an LRFiltro object with an invoice identifier
' and, for the Pagos and Cobros shapes, an optional paging key. A response record nests IDFactura,
' DatosFacturaEmitida, EstadoFactura and DatosDescuadreContraparte. Every property only reads or
' writes its backing field, with no checks or conversion. Two conventions recur: a Boolean
' XxxSpecified companion decides whether an optional element is written, and an Object-typed Item
' holds whichever of two alternative elements is present.
Imports Lornezo.Business.SII.Comun


Namespace InmueblesAdicionales.bizkaia

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LRFiltroPagosType

    ''' <summary>
    ''' The invoice identifier here is IDFacturaRecibidaNombreBCType, whose issuer carries
    ''' NombreRazon plus a NIF-or-IDOtro choice. LRFiltroCobrosType takes IDFacturaExpedidaBCType
    ''' instead, so an identifier built for one filter cannot be assigned to the other.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' A Double defaults to 0 and cannot be Nothing, so the value alone cannot tell whether a
    ''' paging key was given; the companion flag below carries that.
    ''' </summary>
    Private clavePaginacionField As Double

    ''' <summary>
    ''' XmlSerializer reads this flag by its name. When it is False the ClavePaginacion element is
    ''' left out of the output, and when reading it is set True if the element was present.
    ''' XmlIgnore on its property keeps the flag itself out of the XML.
    ''' </summary>
    Private clavePaginacionFieldSpecified As Boolean

    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As Double)
            ' Setting the key does not set the flag. For example, ClavePaginacion = 2 with
            ' ClavePaginacionSpecified left False serializes with no ClavePaginacion element, so
            ' code that pages must set both.
            Me.clavePaginacionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            ' After deserializing a message that lacked ClavePaginacion, this returns False and
            ' the key reads 0. Check this flag rather than comparing the key with zero.
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' The issuer is a nested anonymous type of this class. The same shape appears again as
    ''' ClavePaginacionBienTypeIDEmisorFactura and IDFacturaConsulta1TypeIDEmisorFactura, but these
    ''' are distinct classes, so an instance of one cannot be assigned to another's property.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' The issue date is kept as text and nothing here parses or checks it. The caller must supply
    ''' it already in the form the schema expects, and XmlSerializer writes the string as given.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

    ''' <summary>
    ''' Issuer name; leaving it Nothing leaves the element out of the output.
    ''' </summary>
    Private nombreRazonField As String

    ''' <summary>
    ''' Holds exactly one of two alternatives, chosen by runtime type through the XmlElement
    ''' attributes on Item: a String is written as NIF, and an IDOtroType is written as IDOtro.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set(ByVal value As String)
            Me.nombreRazonField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            ' After reading, test the type of the returned value. A String means the NIF element
            ' was present, an IDOtroType means IDOtro, and Nothing means neither was.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            ' Only String or IDOtroType values can be serialized. Because the property is Object,
            ' any other type compiles, but XmlSerializer then fails when it writes this object.
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LRFiltroInmueblesAdicionalesType

    ''' <summary>
    ''' Unlike the Pagos and Cobros shapes, this one carries only the invoice identifier and no
    ''' paging key.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class LRFiltroCobrosType

    ''' <summary>
    ''' This uses the same IDFacturaExpedidaBCType as LRFiltroInmueblesAdicionalesType; the two
    ''' classes differ only by the optional paging key below.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    ''' <summary>
    ''' Same paging pair as in LRFiltroPagosType: a Double that defaults to 0 and is written only
    ''' when ClavePaginacionSpecified is True.
    ''' </summary>
    Private clavePaginacionField As Double

    Private clavePaginacionFieldSpecified As Boolean

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As Double)
            ' Assigning a key here leaves ClavePaginacionSpecified unchanged, so the key is not
            ' sent until the flag is set too.
            Me.clavePaginacionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ClavePaginacionBienType

    ''' <summary>
    ''' A four-part key made of the issuer, the series-number, the issue date and
    ''' IdentificacionBien. The filter classes in this file type their ClavePaginacion as Double,
    ''' not as this class.
    ''' </summary>
    Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Kept as text, as in the other identifier classes; XmlSerializer writes whatever string is
    ''' set.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    ''' <summary>
    ''' The fourth key part, held as free text with no check; the other three parts repeat the
    ''' invoice identifier fields.
    ''' </summary>
    Private identificacionBienField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ClavePaginacionBienTypeIDEmisorFactura

    Private nombreRazonField As String

    ''' <summary>
    ''' Same NIF-or-IDOtro choice as IDFacturaRecibidaNombreBCTypeIDEmisorFactura.Item: a String is
    ''' written as NIF, an IDOtroType as IDOtro, and any other type fails at serialization.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set(ByVal value As String)
            Me.nombreRazonField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaConsulta1Type

    ''' <summary>
    ''' Has the same three fields as IDFacturaRecibidaNombreBCType but is declared as its own class,
    ''' so values must be copied field by field to move between the two.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaConsulta1TypeIDEmisorFactura

    Private nombreRazonField As String

    ''' <summary>
    ''' A choice slot as in the other issuer types; its runtime type picks NIF (String) or IDOtro
    ''' (IDOtroType).
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set(ByVal value As String)
            Me.nombreRazonField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class FacturaRespuestaExpedidaType
    Inherits FacturaRespuestaType

    ''' <summary>
    ''' Each array entry is written as a DetalleInmueble child inside one DatosInmueble wrapper
    ''' element, and leaving the array Nothing omits the wrapper.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType

    ''' <summary>
    ''' The amount is kept as text, so no rounding or decimal formatting happens here; the caller
    ''' supplies the string in the form the schema wants.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String

    ''' <summary>
    ''' This and the next four optional elements each pair with an XxxSpecified flag. An element is
    ''' written only when its flag is True, and reading sets the flag when the element appears, so a
    ''' value assigned without its flag is silently dropped from the output.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

    Private variosDestinatariosField As VariosDestinatariosType

    Private variosDestinatariosFieldSpecified As Boolean

    Private cuponField As CuponType

    Private cuponFieldSpecified As Boolean

    ''' <summary>
    ''' Its XML element name is FacturaSinIdentifDestinatarioAritculo6.1.d, set by the XmlElement
    ''' attribute on the property, because a name containing dots cannot be a VB identifier.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

    ''' <summary>
    ''' Has no Specified flag; this element is left out simply by leaving it Nothing.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' A wrapper whose Item holds either a DesgloseTipoOperacion or a DesgloseFactura element,
    ''' depending on the runtime type stored in it.
    ''' </summary>
    Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Has no Specified flag either, so Nothing leaves the Cobros element out.
    ''' </summary>
    Private cobrosField As FacturaARType

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
            Return Me.datosInmuebleField
        End Get
        Set(ByVal value As DatosInmuebleType())
            Me.datosInmuebleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
        Get
            Return Me.importeTransmisionInmueblesSujetoAIVAField
        End Get
        Set(ByVal value As String)
            Me.importeTransmisionInmueblesSujetoAIVAField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
        Get
            Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set(ByVal value As EmitidaPorTercerosType)
            Me.emitidaPorTercerosODestinatarioField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' Setting the flag True writes whatever EmitidaPorTercerosODestinatario currently
            ' holds, so assign the value before or together with the flag.
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set(ByVal value As EmitidaPorTercerosType)
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set(ByVal value As VariosDestinatariosType)
            Me.variosDestinatariosField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property Cupon() As CuponType
        Get
            Return Me.cuponField
        End Get
        Set(ByVal value As CuponType)
            Me.cuponField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cuponFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set(ByVal value As CompletaSinDestinatarioType)
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
            Me.tipoDesgloseField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Cobros() As FacturaARType
        Get
            Return Me.cobrosField
        End Get
        Set(ByVal value As FacturaARType)
            Me.cobrosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code")>
Public Class FacturaRespuestaExpedidaTypeTipoDesglose

    ''' <summary>
    ''' Exactly one of two elements lands here: a TipoConDesgloseType maps to DesgloseTipoOperacion
    ''' and a TipoSinDesgloseType maps to DesgloseFactura. Any other runtime type makes
    ''' serialization fail.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),
     System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>
    Public Property Item() As Object
        Get
            ' Code reading a reply must type-test this result to know which breakdown came back;
            ' Nothing means neither element was present.
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code")>
Public Class RegistroRespuestaConsultaEmitidasType

    ''' <summary>
    ''' The identifier uses IDFacturaExpedidaType, whose issuer has only a NIF, unlike the query
    ''' identifiers above that allow a name and an IDOtro.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType

    ''' <summary>
    ''' The invoice body of the returned record. Its optional parts depend on the Specified flags in
    ''' FacturaRespuestaExpedidaType, so a flag that is False after reading means the reply lacked
    ''' that element.
    ''' </summary>
    Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' The state block of the record as returned; EstadoFacturaType pairs EstadoCuadre with its own
    ''' Specified flag.
    ''' </summary>
    Private estadoFacturaField As EstadoFacturaType

    ''' <summary>
    ''' Has no flag, so after reading it is Nothing when the reply carried no
    ''' DatosDescuadreContraparte element.
    ''' </summary>
    Private datosDescuadreContraparteField As DatosDescuadreContraparteType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
        Get
            Return Me.datosFacturaEmitidaField
        End Get
        Set(ByVal value As FacturaRespuestaExpedidaType)
            Me.datosFacturaEmitidaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoFactura() As EstadoFacturaType
        Get
            Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFacturaType)
            Me.estadoFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
        Get
            Return Me.datosDescuadreContraparteField
        End Get
        Set(ByVal value As DatosDescuadreContraparteType)
            Me.datosDescuadreContraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class EstadoFacturaType

    ''' <summary>
    ''' EstadoCuadre is the only flagged optional value in this class. When EstadoCuadreSpecified is
    ''' False after reading, the field holds its default and must not be read as a real state.
    ''' </summary>
    Private estadoCuadreField As EstadoCuadreType

    Private estadoCuadreFieldSpecified As Boolean

    ''' <summary>
    ''' Both timestamps arrive as plain text and nothing here parses them, so the caller must
    ''' convert them before comparing or ordering them.
    ''' </summary>
    Private timestampEstadoCuadreField As String

    Private timestampUltimaModificacionField As String

    Private estadoRegistroField As EstadoRegistroSIIType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    '''<remarks/>
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set(ByVal value As EstadoCuadreType)
            Me.estadoCuadreField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' Setting this True writes whatever EstadoCuadre currently holds, so assign
            ' EstadoCuadre first.
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property TimestampEstadoCuadre() As String
        Get
            Return Me.timestampEstadoCuadreField
        End Get
        Set(ByVal value As String)
            Me.timestampEstadoCuadreField = value
        End Set
    End Property

    '''<remarks/>
    Public Property TimestampUltimaModificacion() As String
        Get
            Return Me.timestampUltimaModificacionField
        End Get
        Set(ByVal value As String)
            Me.timestampUltimaModificacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroSIIType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroSIIType)
            Me.estadoRegistroField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property CodigoErrorRegistro() As String
        Get
            ' DataType integer tells XmlSerializer the element is an xs:integer, while the .NET
            ' value stays a String; codes are kept as text, with no .NET numeric range applied.
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DatosDescuadreContraparteType

    ''' <summary>
    ''' All five sums are text rather than numbers, so they can be shown as received but need
    ''' parsing before any arithmetic.
    ''' </summary>
    Private sumBaseImponibleISPField As String

    Private sumBaseImponibleField As String

    Private sumCuotaField As String

    Private sumCuotaRecargoEquivalenciaField As String

    Private importeTotalField As String

    '''<remarks/>
    Public Property SumBaseImponibleISP() As String
        Get
            Return Me.sumBaseImponibleISPField
        End Get
        Set(ByVal value As String)
            Me.sumBaseImponibleISPField = value
        End Set
    End Property

    '''<remarks/>
    Public Property SumBaseImponible() As String
        Get
            Return Me.sumBaseImponibleField
        End Get
        Set(ByVal value As String)
            Me.sumBaseImponibleField = value
        End Set
    End Property

    '''<remarks/>
    Public Property SumCuota() As String
        Get
            Return Me.sumCuotaField
        End Get
        Set(ByVal value As String)
            Me.sumCuotaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property SumCuotaRecargoEquivalencia() As String
        Get
            Return Me.sumCuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.sumCuotaRecargoEquivalenciaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
        End Set
    End Property
End Class

End Namespace
