' Maps the issued-invoice record of the SuministroInformacion.xsd namespace onto classes that
' XmlSerializer reads and writes. FacturaExpedidaType extends FacturaType, so its own elements are
' written after the inherited ones. Optional members come with an XmlIgnore'd Specified flag: the
' serializer checks the flag before writing and sets it when it reads the element.
' FacturaExpedidaTypeTipoDesglose wraps a two-way choice and takes the element name from the
' runtime type of its single Item. No member validates or converts anything, so whatever is
' assigned is written as it stands.
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace CobrosEmitidos.bizkaia

    <XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class FacturaExpedidaType
        Inherits FacturaType

        ''' <summary>
        ''' When this is Nothing the whole DatosInmueble wrapper is left out. An empty array still
        ''' writes the wrapper, with no DetalleInmueble children.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' Held as text, so the serializer writes exactly the characters assigned. The caller
        ''' formats the amount, and Nothing omits the element.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        Private contraparteField As PersonaFisicaJuridicaType

        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' The array is written as a DatosInmueble wrapper element with one DetalleInmueble child
        ''' per entry. The item name comes from this attribute, not from the item type's name.
        ''' </summary>
        <XmlArrayItem("DetalleInmueble", IsNullable:=False)>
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

        ''' <summary>
        ''' Assigning EmitidaPorTercerosODestinatario alone writes nothing: the element appears only
        ''' while this flag is True. After a read, the flag is True exactly when the element was
        ''' present.
        ''' </summary>
        <XmlIgnore()>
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

        ''' <summary>
        ''' Same pairing as above: this flag decides whether
        ''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas is written at all. The
        ''' property shares EmitidaPorTercerosType with EmitidaPorTercerosODestinatario but has a
        ''' different element name.
        ''' </summary>
        <XmlIgnore()>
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

        ''' <summary>
        ''' While False, VariosDestinatarios is skipped on write whatever it holds. Clearing the
        ''' value does not reset this flag.
        ''' </summary>
        <XmlIgnore()>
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

        ''' <summary>
        ''' Controls whether Cupon is emitted; a caller that sets Cupon must also set this to True.
        ''' </summary>
        <XmlIgnore()>
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The element name contains dots, which a VB identifier cannot hold, so the XML name lives
        ''' only in this string. Renaming the property leaves the output unchanged; editing the
        ''' string changes both what is written and what is matched on read.
        ''' </summary>
        <XmlElement("FacturaSinIdentifDestinatarioAritculo6.1.d")>
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        ''' <summary>
        ''' Gates FacturaSinIdentifDestinatarioAritculo6.1.d in the same way the other Specified
        ''' flags gate their values.
        ''' </summary>
        <XmlIgnore()>
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Declared on this subclass rather than on FacturaType, so it has no Specified flag. It is
        ''' written after every inherited element and before TipoDesglose, and only when it is not
        ''' Nothing.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing omits the TipoDesglose element. Which breakdown element appears inside it is
        ''' decided by the type of the wrapper's Item, not by this property.
        ''' </summary>
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType:=True binds this class to the unnamed inline content of the TipoDesglose
    ''' element, so it has no schema type name of its own.
    ''' </summary>
    <XmlType(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable()>
    Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Holds either a TipoSinDesgloseType or a TipoConDesgloseType. Any other runtime type has
        ''' no XmlElement mapping, and serialization then throws InvalidOperationException.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' The element name is chosen by the object's type: a TipoSinDesgloseType is written as
        ''' DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion. Reading either
        ''' element creates the matching type.
        ''' </summary>
        <XmlElement("DesgloseFactura", GetType(TipoSinDesgloseType)),
         XmlElement("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class
End Namespace
