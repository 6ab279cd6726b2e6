' Extends FacturaRespuestaType with the supplier-side details of an invoice response: property
' data, a property-transfer amount, several optional classification values, the breakdown kind and
' the collections. Most classification values have a companion Specified flag that XmlSerializer
' consults on write and sets on read, so a caller must set the value and its flag together.
' Inherited elements are written before these, and this type is recognized on read through the
' XmlInclude list of the base class.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class FacturaRespuestaInformadaProveedorType
    Inherits FacturaRespuestaType
    
    ''' <summary>
    ''' Each entry becomes a DetalleInmueble element inside a DatosInmueble wrapper. Nothing omits
    ''' the wrapper, and because IsNullable is False, Nothing entries are left out.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType
    
    ''' <summary>
    ''' This text amount is written as set, and nothing here derives it from DatosInmueble.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String
    
    ''' <summary>
    ''' Holds the value only; whether it is written depends on the flag below.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
    
    ''' <summary>
    ''' Gates EmitidaPorTercerosODestinatario. If the value is set but this flag is False, no
    ''' element is written; after reading XML that contains the element, the flag is True.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
    
    ''' <summary>
    ''' Uses the same EmitidaPorTercerosType as the previous field, but it is a separate element
    ''' with its own flag, so setting one does not affect the other.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
    
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
    
    Private variosDestinatariosField As VariosDestinatariosType
    
    ''' <summary>
    ''' VariosDestinatarios, Cupon and FacturaSinIdentifDestinatarioAritculo61d follow the same
    ''' rule, each with its own flag. All three values can be assigned, yet only the flagged ones
    ''' appear in the output.
    ''' </summary>
    Private variosDestinatariosFieldSpecified As Boolean
    
    Private cuponField As CuponType
    
    Private cuponFieldSpecified As Boolean
    
    ''' <summary>
    ''' The XML element name contains dots, which a property name cannot hold, so the XmlElement
    ''' attribute on the property supplies it. Renaming the property does not change the XML, but
    ''' editing that attribute string does.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
    
    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
    
    ''' <summary>
    ''' Unlike its neighbours it has no Specified flag, so no flag decides whether it is written.
    ''' </summary>
    Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
    
    ''' <summary>
    ''' Uses the same FacturaARType as Pagos in the client subclass, but under the element name
    ''' Cobros.
    ''' </summary>
    Private cobrosField As FacturaARType
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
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
    Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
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
End Namespace
