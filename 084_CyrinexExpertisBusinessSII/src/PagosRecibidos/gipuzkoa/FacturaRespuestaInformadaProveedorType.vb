' Extends FacturaRespuestaType with supplier-side invoice details: property data, a transfer
' amount, several optional markers, the breakdown and collections. Each optional value-typed
' member is paired with an XmlIgnore Specified Boolean that decides whether XmlSerializer writes
' it. Reference members are omitted simply by being Nothing. The breakdown is delegated to
' FacturaRespuestaInformadaProveedorTypeTipoDesglose, whose single Item holds one of two shapes.
' These elements follow the inherited ones in declaration order.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class FacturaRespuestaInformadaProveedorType
    Inherits FacturaRespuestaType

    ''' <summary>
    ''' Serialized as a DatosInmueble wrapper with one DetalleInmueble element per entry. A Nothing
    ''' array omits the wrapper. Because IsNullable is False, Nothing entries are skipped rather
    ''' than written as nil.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType

    ''' <summary>
    ''' The amount is held as text and written unchanged.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String

    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

    ''' <summary>
    ''' Unless this is True, the EmitidaPorTercerosODestinatario element is not written, even if the
    ''' field holds a value. On reading, the serializer sets it when the element is present.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

    ''' <summary>
    ''' The same rule applies here: assign the gas-market billing value and set this flag to True
    ''' together.
    ''' </summary>
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

    Private variosDestinatariosField As VariosDestinatariosType

    ''' <summary>
    ''' Gates the VariosDestinatarios element in the same way.
    ''' </summary>
    Private variosDestinatariosFieldSpecified As Boolean

    Private cuponField As CuponType

    ''' <summary>
    ''' Gates Cupon. Left at its default of False, the element is absent from the output.
    ''' </summary>
    Private cuponFieldSpecified As Boolean

    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

    ''' <summary>
    ''' Gates the element named by the attribute on FacturaSinIdentifDestinatarioAritculo61d.
    ''' </summary>
    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

    ''' <summary>
    ''' There is no Specified flag for this member; when it is Nothing, the breakdown element is
    ''' simply missing.
    ''' </summary>
    Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

    Private cobrosField As FacturaARType

    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
    Public Property DatosInmueble() As DatosInmuebleType()
        Get
            Return Me.datosInmuebleField
        End Get
        Set(ByVal value() As DatosInmuebleType)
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

    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it only through the
    ''' member name plus Specified, so renaming either side breaks the pairing.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.variosDestinatariosFieldSpecified = value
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CuponSpecified() As Boolean
        Get
            Return Me.cuponFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cuponFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' The element name contains dots, which a VB identifier cannot, so the XML name is given
    ''' explicitly. Renaming the property therefore does not change the element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set(ByVal value As CompletaSinDestinatarioType)
            Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property

    Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
            Me.tipoDesgloseField = value
        End Set
    End Property

    ''' <summary>
    ''' Collection data reuses FacturaARType, the same type the client variant exposes as Pagos.
    ''' </summary>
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
