' Extends the common invoice response with the members specific to issued invoices in a ledger
' query result. These include property data, the real-estate transfer amount, third-party and
' multiple-recipient markers, coupon and no-recipient markers, the counterparty, the breakdown
' choice and the collections block. Members inherited from FacturaRespuestaType are serialized
' before these, and the base class's XmlInclude list lets a base-typed member hold this class.
' Several optional members pair a value field with a Boolean Specified flag that XmlSerializer
' consults.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Partial Public Class FacturaRespuestaExpedidaType
    Inherits FacturaRespuestaType

    Private datosInmuebleField() As DatosInmuebleType

    Private importeTransmisionInmueblesSujetoAIVAField As String

    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
    ''' <summary>
    ''' XmlSerializer treats a public Boolean named after a member plus "Specified" as that member's
    ''' presence flag. While the flag is False the member is not written even if it has a value, and
    ''' on reading the flag is set to True when the element appears. XmlIgnore keeps the flag itself
    ''' out of the XML.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, so a caller who sets EmitidaPorTercerosODestinatario must also set this
    ''' flag to True, or the value is silently dropped on output.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Same pairing as above, here for the gas-market billing marker; both markers use
    ''' EmitidaPorTercerosType.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

    Private variosDestinatariosField As VariosDestinatariosType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Must be set together with VariosDestinatarios for that element to be written.
    ''' </summary>
    Private variosDestinatariosFieldSpecified As Boolean

    Private cuponField As CuponType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cuponFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Presence flag for Cupon; while it is False, a coupon that has been set is still not
    ''' serialized.
    ''' </summary>
    Private cuponFieldSpecified As Boolean

    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Presence flag for the article 6.1.d element. The serializer pairs it with the property
    ''' through the .NET property name, not through the dotted XML name.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

    ''' <summary>
    ''' Counterparty of the issued invoice. It has no Specified flag, so it is written whenever it
    ''' is not Nothing.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Wrapper that holds either a per-invoice breakdown or a per-operation-type breakdown; see
    ''' FacturaRespuestaExpedidaTypeTipoDesglose.
    ''' </summary>
    Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

    Private cobrosField As FacturaARType

    ''' <summary>
    ''' Each array entry becomes a DetalleInmueble child inside a DatosInmueble wrapper; null
    ''' entries are not written as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
            Return Me.datosInmuebleField
        End Get
        Set(ByVal value As DatosInmuebleType())
            Me.datosInmuebleField = value
        End Set
    End Property

    Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
        Get
            Return Me.importeTransmisionInmueblesSujetoAIVAField
        End Get
        Set(ByVal value As String)
            Me.importeTransmisionInmueblesSujetoAIVAField = value
        End Set
    End Property

    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
        Get
            Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set(ByVal value As EmitidaPorTercerosType)
            Me.emitidaPorTercerosODestinatarioField = value
        End Set
    End Property

    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set(ByVal value As EmitidaPorTercerosType)
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
    End Property

    Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set(ByVal value As VariosDestinatariosType)
            Me.variosDestinatariosField = value
        End Set
    End Property

    Public Property Cupon() As CuponType
        Get
            Return Me.cuponField
        End Get
        Set(ByVal value As CuponType)
            Me.cuponField = value
        End Set
    End Property

    ''' <summary>
    ''' Renames the element to a name containing dots, which a .NET identifier cannot hold. Both
    ''' reading and writing use the dotted name, so the property name never appears in the XML.
    ''' </summary>
    <XmlElement("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set(ByVal value As CompletaSinDestinatarioType)
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
            Me.tipoDesgloseField = value
        End Set
    End Property

    Public Property Cobros() As FacturaARType
        Get
            Return Me.cobrosField
        End Get
        Set(ByVal value As FacturaARType)
            Me.cobrosField = value
        End Set
    End Property

End Class
End Namespace
