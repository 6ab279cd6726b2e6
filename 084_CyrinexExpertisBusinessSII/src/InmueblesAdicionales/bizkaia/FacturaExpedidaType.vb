' Carries an issued invoice record for XmlSerializer. FacturaExpedidaType adds issued-invoice
' elements after those it inherits from FacturaType, and FacturaExpedidaTypeTipoDesglose wraps the
' breakdown as a choice between two element types. Every property only stores and returns its
' backing field, so the XML shape comes entirely from the attributes. Optional elements use the
' Specified pattern: the paired Boolean must be True for the element to be written, and the
' serializer sets it True when it reads that element. Option Compare Text would make string
' comparisons case-insensitive, though none occur here.
Option Compare Text

Imports System.Xml.Serialization

Namespace InmueblesAdicionales.bizkaia
    ''' <summary>
    ''' Because this class inherits FacturaType, the serializer writes the base class's elements
    ''' first and then these in property declaration order, so reordering the properties below
    ''' changes the order of the output elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class FacturaExpedidaType
        Inherits FacturaType

        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' This amount is kept as text, so the serializer emits exactly what was assigned, with no
        ''' formatting or range check; a value set as "1500,00" is written as "1500,00".
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' This uses the same EmitidaPorTercerosType as the previous element, so both accept the
        ''' same values, but the two are independent and each has its own Specified flag.
        ''' </summary>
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
        ''' Written as a DatosInmueble wrapper holding one DetalleInmueble child per entry. With
        ''' IsNullable False, Nothing entries are skipped rather than written as nil. A Nothing
        ''' array omits the wrapper, while an empty array writes it with no children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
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
        ''' XmlIgnore keeps the flag out of the XML. After reading, False means the element was
        ''' absent, and the paired property then still holds its type's default value.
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

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
        ''' The XML element name contains dots, which a VB identifier cannot, so the attribute
        ''' supplies the literal name. Renaming the property leaves the XML unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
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

        ''' <summary>
        ''' The breakdown goes through the wrapper class below, whose Item decides which of the two
        ''' breakdown elements appears.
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
    ''' AnonymousType True maps this class to an element's inline type, so it has no schema type
    ''' name of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class FacturaExpedidaTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' The runtime type of Item selects the element: a TipoConDesgloseType is written as
        ''' DesgloseTipoOperacion and a TipoSinDesgloseType as DesgloseFactura. On reading, the
        ''' element found decides which type is stored, so callers test Item with TypeOf before
        ''' casting. Any other type makes serialization throw InvalidOperationException.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))> _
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
