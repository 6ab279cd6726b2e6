' Defines two classes in the response namespace: a subclass of FacturaRespuestaType that adds
' arrays, strings and optional objects, and an anonymous wrapper whose single Item holds one of
' two breakdown classes. They are linked through TipoDesglose, whose Item decides whether the XML
' carries a DesgloseTipoOperacion element or a DesgloseFactura element. XmlSerializer writes the
' inherited members first, then these in declaration order. Five optional members are gated by
' Boolean Specified flags, and each flag must be True for its element to be written.
Option Compare Text

Imports Microsoft.VisualBasic
Imports System
Imports System.Xml.Serialization

Namespace OpIntracomunitarias

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Nothing omits the DatosInmueble element entirely; an array of two entries writes one
        ''' DatosInmueble wrapper holding two DetalleInmueble elements.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' Paired with the field above by name. XmlSerializer writes
        ''' EmitidaPorTercerosODestinatario only while this flag is True, and sets it True when it
        ''' reads that element, so callers must set both the value and the flag.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' Uses the same EmitidaPorTercerosType class as the field above, but it is written under
        ''' its own element name and has its own presence flag.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' It has no Specified companion, so a Nothing value simply leaves the TipoDesglose element
        ''' out.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        Private cobrosField As FacturaARType

        Public Sub New()
        End Sub

        ''' <summary>
        ''' With IsNullable False, entries are never written as xsi:nil elements, so a Nothing entry
        ''' in the array produces no DetalleInmueble element.
        ''' </summary>
        <XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds the flag by the
        ''' name pattern property-plus-Specified, so renaming either property silently breaks the
        ''' pairing.
        ''' </summary>
        <XmlIgnoreAttribute()>  _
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

        <XmlIgnoreAttribute()>  _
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

        <XmlIgnoreAttribute()>  _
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

        <XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot hold, so the attribute
        ''' supplies the exact name while the property keeps a dot-free one.
        ''' </summary>
        <XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same FacturaARType class as Pagos on the client subclass, but it is written
        ''' here under the Cobros element name.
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

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
    XmlType(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Holds one child or none. It is declared as Object so it can accept either of the two
        ''' types mapped on Item.
        ''' </summary>
        Private itemField As Object

        Public Sub New()
        End Sub

        ''' <summary>
        ''' The runtime type of Item picks the element: a TipoConDesgloseType is written as
        ''' DesgloseTipoOperacion and a TipoSinDesgloseType as DesgloseFactura, and reading maps
        ''' each name back to its class. An object of any other type makes serialization fail, and
        ''' Nothing writes neither element.
        ''' </summary>
        <XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
         XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
End Namespace
