' Extends FacturaRespuestaType with further members, mapped by XmlSerializer into the
' RespuestaConsultaLR.xsd namespace. The base class lists it in XmlInclude so it can travel
' wherever a FacturaRespuestaType is declared. Five optional members each pair a value field with
' a Boolean Specified flag that the serializer consults before writing the element, so a caller
' must set both value and flag. TipoDesglose wraps a choice between a TipoConDesgloseType and a
' TipoSinDesgloseType, and Cobros holds a FacturaARType. Every accessor only reads or writes its
' backing field.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    ''' <summary>
    ''' The RespuestaConsultaLR.xsd namespace here matches the base FacturaRespuestaType and differs
    ''' from the SuministroInformacion.xsd namespace of nested types such as
    ''' DesgloseRectificacionType.
    ''' </summary>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' The property returns and stores this same array, not a copy.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        Private importeTransmisionInmueblesSujetoAIVAField As String
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        ''' <summary>
        ''' Each FieldSpecified Boolean pairs with the field just above it. The serializer writes
        ''' that element only when the flag is True and sets the flag to True when it reads the
        ''' element, so a value assigned without the flag is silently dropped from the XML.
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
        ''' No Specified flag accompanies this field. It is a class, so the serializer writes it
        ''' whenever it is not Nothing.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        Private cobrosField As FacturaARType

        ''' <summary>
        ''' Runs the FacturaRespuestaType constructor; XmlSerializer uses this parameterless form
        ''' when reading XML.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"

        ''' <summary>
        ''' Each item is written as a DetalleInmueble element inside a DatosInmueble wrapper.
        ''' Because IsNullable is False, Nothing items are skipped instead of being written as nil
        ''' entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>
        Public Overloads Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal Value As DatosInmuebleType())
                Me.datosInmuebleField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                ' Kept as text and never parsed, so its format is whatever the caller or the XML
                ' being read supplied.
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal Value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal Value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Setting this to True is what puts EmitidaPorTercerosODestinatario in the XML.
                ' Assigning the value alone leaves the flag False and the element out.
                Me.emitidaPorTercerosODestinatarioFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal Value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                ' Gates the element above in the same way: its value is written only once this
                ' flag is True.
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal Value As VariosDestinatariosType)
                Me.variosDestinatariosField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.variosDestinatariosFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal Value As CuponType)
                Me.cuponField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.cuponFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>
        Public Overloads Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                ' The XmlElement attribute names this element
                ' FacturaSinIdentifDestinatarioAritculo6.1.d because dots cannot appear in a VB
                ' identifier. XML must use that exact spelling to be read into this property.
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal Value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Overloads Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal Value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                ' Returns the wrapper object whose Item holds either breakdown type. Which element
                ' the serializer writes depends on the runtime type stored there.
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal Value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property Cobros() As FacturaARType
            Get
                ' Holds the FacturaARType instance set by the caller; reading or writing it
                ' touches neither TipoDesglose nor any flag.
                Return Me.cobrosField
            End Get
            Set(ByVal Value As FacturaARType)
                Me.cobrosField = Value
            End Set
        End Property

#End Region

    End Class
End Namespace
