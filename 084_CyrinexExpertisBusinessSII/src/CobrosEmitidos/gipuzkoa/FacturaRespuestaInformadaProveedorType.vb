' Extends FacturaRespuestaType with the issuer-side detail of a reported invoice: real-estate
' lines, a transfer amount, several optional markers, the breakdown in TipoDesglose and the
' collections in Cobros. Each optional marker is a value field paired with a Boolean flag.
' XmlSerializer writes the value only while its flag is True and sets the flag when it reads the
' element, so the two must always be set together. TipoDesglose wraps a choice between two
' breakdown shapes, and the runtime type placed in its Item decides which one is used.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class FacturaRespuestaInformadaProveedorType
    Inherits FacturaRespuestaType
    
    ''' <summary>
    ''' A null array drops the whole DatosInmueble element. Otherwise each entry becomes a
    ''' DetalleInmueble child.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType
    
    Private importeTransmisionInmueblesSujetoAIVAField As String
    
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
    
    ''' <summary>
    ''' Setting EmitidaPorTercerosODestinatario without this flag loses the value on write. After
    ''' reading, False means the element was absent and the value field holds only its default.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
    
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
    
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
    
    Private variosDestinatariosField As VariosDestinatariosType
    
    Private variosDestinatariosFieldSpecified As Boolean
    
    Private cuponField As CuponType
    
    Private cuponFieldSpecified As Boolean
    
    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
    
    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
    
    ''' <summary>
    ''' This field has no flag. A null TipoDesglose is simply not written.
    ''' </summary>
    Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
    
    Private cobrosField As FacturaARType
    
    ''' <summary>
    ''' Serialized as a DatosInmueble wrapper holding one DetalleInmueble element per entry. For
    ''' example, two entries give one wrapper with two children.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>  _
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
            Return Me.datosInmuebleField
        End Get
        Set
            Me.datosInmuebleField = value
        End Set
    End Property
    
    Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
        Get
            Return Me.importeTransmisionInmueblesSujetoAIVAField
        End Get
        Set
            Me.importeTransmisionInmueblesSujetoAIVAField = value
        End Set
    End Property
    
    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
        Get
            Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set
            Me.emitidaPorTercerosODestinatarioField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The flag itself never appears in the XML. It only decides whether
    ''' EmitidaPorTercerosODestinatario is emitted.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property
    
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The gas-market billing marker uses the same pairing, so its value and this flag must be set
    ''' together.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
    End Property
    
    Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set
            Me.variosDestinatariosField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for VariosDestinatarios. Without it, a value set on the field is dropped on write.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set
            Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property
    
    Public Property Cupon() As CuponType
        Get
            Return Me.cuponField
        End Get
        Set
            Me.cuponField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for Cupon, which follows the same rule: the value is written only while this is True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set
            Me.cuponFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' VB identifiers cannot contain dots, so the real element name is given here. The property
    ''' name itself never appears in the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Flag for the article 6.1.d marker. Its default of False keeps the element out of newly
    ''' created objects.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Holds the breakdown choice. FacturaRespuestaInformadaProveedorTypeTipoDesglose decides the
    ''' element name from the type of its Item.
    ''' </summary>
    Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set
            Me.tipoDesgloseField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Collections are kept as a FacturaARType and written under the element name Cobros. A null
    ''' value omits the element.
    ''' </summary>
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
