' Plain data classes that XmlSerializer maps to and from the invoice records in a
' RespuestaConsultaLR response, built from shared pieces of the SuministroInformacion schema. Each
' property only reads or writes its private field, with no checks.
' FacturaRespuestaInformadaProveedorType and FacturaRespuestaInformadaClienteType inherit the
' common invoice fields of FacturaRespuestaType and add their own. The proveedor record's
' TipoDesglose holds either a whole-invoice breakdown or a per-operation one, which nests subject,
' non-subject, exempt and non-exempt parts down to per-rate VAT lines. Amounts, dates and
' identifiers are strings, so the text set is the text written, with no parsing or formatting.
' Option Compare Text makes any string comparison in the file case-insensitive.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace PagosRecibidos.araba

''' <summary>
''' Identifies one invoice by the issuer's series number and issue date. FacturaRespuestaType holds
''' arrays of it for grouped and rectified invoices, one XML item element per entry.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class IDFacturaARType

    ''' <summary>
    ''' A Nothing value leaves the NumSerieFacturaEmisor element out, while an empty string writes
    ''' an empty element.
    ''' </summary>
    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Held as text, so whatever date format the caller sets is written unchanged; nothing here
    ''' checks it.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    '''<comentarios/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

''' <summary>
''' Rectification amounts: rectified base, rectified quota and rectified surcharge.
''' FacturaRespuestaType exposes one instance as ImporteRectificacion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class DesgloseRectificacionType

    ''' <summary>
    ''' Each of the three amounts is independently optional: Nothing omits its element, and any
    ''' other string is written verbatim.
    ''' </summary>
    Private baseRectificadaField As String

    Private cuotaRectificadaField As String

    Private cuotaRecargoRectificadoField As String

    '''<comentarios/>
    Public Property BaseRectificada() As String
        Get
            Return Me.baseRectificadaField
        End Get
        Set(ByVal value As String)
            Me.baseRectificadaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property CuotaRectificada() As String
        Get
            Return Me.cuotaRectificadaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRectificadaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property CuotaRecargoRectificado() As String
        Get
            Return Me.cuotaRecargoRectificadoField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoRectificadoField = value
        End Set
    End Property
End Class

''' <summary>
''' Invoice record as reported by the supplier. Because it inherits FacturaRespuestaType, the
''' serializer writes all base elements first and then these in declaration order, so moving a
''' property here changes the element order in the XML. Its XmlType namespace is the response
''' schema's, unlike most building-block classes in this file, which use the SuministroInformacion
''' namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class FacturaRespuestaInformadaProveedorType
	Inherits FacturaRespuestaType

	''' <summary>
	''' Nothing omits the DatosInmueble wrapper; an empty array writes the wrapper with no
	''' DetalleInmueble children; Nothing entries are skipped because IsNullable is False.
	''' </summary>
	Private datosInmuebleField() As DatosInmuebleType

	Private importeTransmisionInmueblesSujetoAIVAField As String

	''' <summary>
	''' Written only when EmitidaPorTercerosODestinatarioSpecified is True. After reading, that flag
	''' is True exactly when the element was present, so code that assigns this value must also set
	''' the flag or the element is dropped.
	''' </summary>
	Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

	Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

	''' <summary>
	''' Follows the same value-and-flag pairing, governed by
	''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified.
	''' </summary>
	Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

	Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

	''' <summary>
	''' VariosDestinatarios, Cupon and FacturaSinIdentifDestinatarioAritculo61d repeat the pairing:
	''' the value alone is never enough to produce the element, only the matching Specified flag
	''' being True.
	''' </summary>
	Private variosDestinatariosField As VariosDestinatariosType

	Private variosDestinatariosFieldSpecified As Boolean

	Private cuponField As CuponType

	Private cuponFieldSpecified As Boolean

	''' <summary>
	''' The XML element name contains dots ("...6.1.d"), which a VB identifier cannot, so the
	''' XmlElement attribute on the property maps this name to it in both directions.
	''' </summary>
	Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

	Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

	''' <summary>
	''' Wrapper whose single Item picks the breakdown element by runtime type. It has no Specified
	''' flag, so it is written whenever it is not Nothing.
	''' </summary>
	Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

	''' <summary>
	''' Uses the same FacturaARType shape that the cliente record uses for Pagos; Nothing omits the
	''' Cobros element.
	''' </summary>
	Private cobrosField As FacturaARType

	'''<comentarios/>
	<System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
	Public Property DatosInmueble() As DatosInmuebleType()
		Get
			Return Me.datosInmuebleField
		End Get
		Set(ByVal value As DatosInmuebleType())
			Me.datosInmuebleField = value
		End Set
	End Property

	'''<comentarios/>
	Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
		Get
			Return Me.importeTransmisionInmueblesSujetoAIVAField
		End Get
		Set(ByVal value As String)
			Me.importeTransmisionInmueblesSujetoAIVAField = value
		End Set
	End Property

	'''<comentarios/>
	Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
		Get
			Return Me.emitidaPorTercerosODestinatarioField
		End Get
		Set(ByVal value As EmitidaPorTercerosType)
			Me.emitidaPorTercerosODestinatarioField = value
		End Set
	End Property

	'''<comentarios/>
	<System.Xml.Serialization.XmlIgnoreAttribute()> _
	Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
		Get
			Return Me.emitidaPorTercerosODestinatarioFieldSpecified
		End Get
		Set(ByVal value As Boolean)
			Me.emitidaPorTercerosODestinatarioFieldSpecified = value
		End Set
	End Property

	'''<comentarios/>
	Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
		Get
			Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
		End Get
		Set(ByVal value As EmitidaPorTercerosType)
			Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
		End Set
	End Property

	'''<comentarios/>
	<System.Xml.Serialization.XmlIgnoreAttribute()> _
	Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
		Get
			Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
		End Get
		Set(ByVal value As Boolean)
			Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
		End Set
	End Property

	'''<comentarios/>
	Public Property VariosDestinatarios() As VariosDestinatariosType
		Get
			Return Me.variosDestinatariosField
		End Get
		Set(ByVal value As VariosDestinatariosType)
			Me.variosDestinatariosField = value
		End Set
	End Property

	'''<comentarios/>
	<System.Xml.Serialization.XmlIgnoreAttribute()> _
	Public Property VariosDestinatariosSpecified() As Boolean
		Get
			Return Me.variosDestinatariosFieldSpecified
		End Get
		Set(ByVal value As Boolean)
			Me.variosDestinatariosFieldSpecified = value
		End Set
	End Property

	'''<comentarios/>
	Public Property Cupon() As CuponType
		Get
			Return Me.cuponField
		End Get
		Set(ByVal value As CuponType)
			Me.cuponField = value
		End Set
	End Property

	'''<comentarios/>
	<System.Xml.Serialization.XmlIgnoreAttribute()> _
	Public Property CuponSpecified() As Boolean
		Get
			Return Me.cuponFieldSpecified
		End Get
		Set(ByVal value As Boolean)
			Me.cuponFieldSpecified = value
		End Set
	End Property

	'''<comentarios/>
	<System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
	Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
		Get
			Return Me.facturaSinIdentifDestinatarioAritculo61dField
		End Get
		Set(ByVal value As CompletaSinDestinatarioType)
			Me.facturaSinIdentifDestinatarioAritculo61dField = value
		End Set
	End Property

	'''<comentarios/>
	<System.Xml.Serialization.XmlIgnoreAttribute()> _
	Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
		Get
			Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
		End Get
		Set(ByVal value As Boolean)
			Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
		End Set
	End Property

	'''<comentarios/>
	Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
		Get
			Return Me.tipoDesgloseField
		End Get
		Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
			Me.tipoDesgloseField = value
		End Set
	End Property

	'''<comentarios/>
	Public Property Cobros() As FacturaARType
		Get
			Return Me.cobrosField
		End Get
		Set(ByVal value As FacturaARType)
			Me.cobrosField = value
		End Set
	End Property
End Class

''' <summary>
''' Anonymous type: the schema declares it inline under TipoDesglose, so it has no XML type name of
''' its own. The element written for Item depends on the object's runtime type. A
''' TipoSinDesgloseType is written as DesgloseFactura and a TipoConDesgloseType as
''' DesgloseTipoOperacion. Any other type makes serialization fail, and Nothing writes an empty
''' TipoDesglose element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

	''' <summary>
	''' Typed as Object because it holds one of two unrelated classes, so code reading it has to
	''' test with TypeOf before casting.
	''' </summary>
	Private itemField As Object

	'''<comentarios/>
	<System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
	 System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
	Public Property Item() As Object
		Get
			Return Me.itemField
		End Get
		Set(ByVal value As Object)
			Me.itemField = value
		End Set
	End Property
End Class

''' <summary>
''' Whole-invoice breakdown split into a subject part and a non-subject part; either may be Nothing
''' and is then omitted. TipoConDesgloseType also reuses it as its Entrega branch.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class TipoSinDesgloseType

    ''' <summary>
    ''' Element order follows declaration order, so Sujeta is written before NoSujeta.
    ''' </summary>
    Private sujetaField As SujetaType

    Private noSujetaField As NoSujetaType

    '''<comentarios/>
    Public Property Sujeta() As SujetaType
        Get
            Return Me.sujetaField
        End Get
        Set(ByVal value As SujetaType)
            Me.sujetaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property NoSujeta() As NoSujetaType
        Get
            Return Me.noSujetaField
        End Get
        Set(ByVal value As NoSujetaType)
            Me.noSujetaField = value
        End Set
    End Property
End Class

''' <summary>
''' Subject-operation part, with an exempt list and a non-exempt block that are optional
''' independently of each other.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class SujetaType

    ''' <summary>
    ''' Each DetalleExentaType becomes a DetalleExenta child of the Exenta wrapper, in array order;
    ''' Nothing omits the wrapper.
    ''' </summary>
    Private exentaField() As DetalleExentaType

    Private noExentaField As SujetaTypeNoExenta

    '''<comentarios/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
    Public Property Exenta() As DetalleExentaType()
        Get
            Return Me.exentaField
        End Get
        Set(ByVal value As DetalleExentaType())
            Me.exentaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property NoExenta() As SujetaTypeNoExenta
        Get
            Return Me.noExentaField
        End Get
        Set(ByVal value As SujetaTypeNoExenta)
            Me.noExentaField = value
        End Set
    End Property
End Class

''' <summary>
''' One exemption line, holding a cause and its taxable base.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class DetalleExentaType

    ''' <summary>
    ''' CausaExencion is written only when CausaExencionSpecified is True; assigning the cause
    ''' without setting the flag leaves it out of the XML.
    ''' </summary>
    Private causaExencionField As CausaExencionType

    Private causaExencionFieldSpecified As Boolean

    ''' <summary>
    ''' No Specified partner: written whenever it is not Nothing.
    ''' </summary>
    Private baseImponibleField As String

    '''<comentarios/>
    Public Property CausaExencion() As CausaExencionType
        Get
            Return Me.causaExencionField
        End Get
        Set(ByVal value As CausaExencionType)
            Me.causaExencionField = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CausaExencionSpecified() As Boolean
        Get
            Return Me.causaExencionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.causaExencionFieldSpecified = value
        End Set
    End Property

    '''<comentarios/>
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property
End Class

''' <summary>
''' Non-exempt block nested under SujetaType. Being anonymous, it is named in XML only by its parent
''' element NoExenta.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class SujetaTypeNoExenta

    Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

    ''' <summary>
    ''' Per-rate lines, each written as DetalleIVA inside DesgloseIVA. Unlike the services variant,
    ''' these items carry equivalence-surcharge fields.
    ''' </summary>
    Private desgloseIVAField() As DetalleIVAEmitidaType

    '''<comentarios/>
    Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
        Get
            Return Me.tipoNoExentaField
        End Get
        Set(ByVal value As TipoOperacionSujetaNoExentaType)
            Me.tipoNoExentaField = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
    Public Property DesgloseIVA() As DetalleIVAEmitidaType()
        Get
            Return Me.desgloseIVAField
        End Get
        Set(ByVal value As DetalleIVAEmitidaType())
            Me.desgloseIVAField = value
        End Set
    End Property
End Class

''' <summary>
''' One VAT line for deliveries, with rate, base, charged quota and the equivalence-surcharge rate
''' and quota, all held as text. Nothing relates them arithmetically: base "100.00", rate "21" and
''' quota "21.00" are stored and written exactly as given, and a mismatching quota would pass
''' through too.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class DetalleIVAEmitidaType

    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaRepercutidaField As String

    ''' <summary>
    ''' The two surcharge fields are each omitted when Nothing, so a line without surcharge simply
    ''' leaves them unset.
    ''' </summary>
    Private tipoRecargoEquivalenciaField As String

    Private cuotaRecargoEquivalenciaField As String

    '''<comentarios/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
            Me.tipoImpositivoField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property CuotaRepercutida() As String
        Get
            Return Me.cuotaRepercutidaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRepercutidaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property
End Class

''' <summary>
''' Non-subject amounts as two text values, each omitted when Nothing. Both the delivery and the
''' services branches share this class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class NoSujetaType

    Private importePorArticulos7_14_OtrosField As String

    Private importeTAIReglasLocalizacionField As String

    '''<comentarios/>
    Public Property ImportePorArticulos7_14_Otros() As String
        Get
            Return Me.importePorArticulos7_14_OtrosField
        End Get
        Set(ByVal value As String)
            Me.importePorArticulos7_14_OtrosField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property ImporteTAIReglasLocalizacion() As String
        Get
            Return Me.importeTAIReglasLocalizacionField
        End Get
        Set(ByVal value As String)
            Me.importeTAIReglasLocalizacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Per-operation breakdown. Services use TipoSinDesglosePrestacionType while deliveries reuse
''' TipoSinDesgloseType, so the two branches differ only below Sujeta.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class TipoConDesgloseType

    ''' <summary>
    ''' Declaration order makes PrestacionServicios come before Entrega in the XML.
    ''' </summary>
    Private prestacionServiciosField As TipoSinDesglosePrestacionType

    Private entregaField As TipoSinDesgloseType

    '''<comentarios/>
    Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
        Get
            Return Me.prestacionServiciosField
        End Get
        Set(ByVal value As TipoSinDesglosePrestacionType)
            Me.prestacionServiciosField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property Entrega() As TipoSinDesgloseType
        Get
            Return Me.entregaField
        End Get
        Set(ByVal value As TipoSinDesgloseType)
            Me.entregaField = value
        End Set
    End Property
End Class

''' <summary>
''' Services counterpart of TipoSinDesgloseType, with the same Sujeta and NoSujeta pair but a Sujeta
''' of type SujetaPrestacionType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class TipoSinDesglosePrestacionType

    Private sujetaField As SujetaPrestacionType

    Private noSujetaField As NoSujetaType

    '''<comentarios/>
    Public Property Sujeta() As SujetaPrestacionType
        Get
            Return Me.sujetaField
        End Get
        Set(ByVal value As SujetaPrestacionType)
            Me.sujetaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property NoSujeta() As NoSujetaType
        Get
            Return Me.noSujetaField
        End Get
        Set(ByVal value As NoSujetaType)
            Me.noSujetaField = value
        End Set
    End Property
End Class

''' <summary>
''' Mirrors SujetaType and shares its exempt-line type. Only NoExenta differs, switching to the
''' services block whose VAT lines lack surcharge fields.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class SujetaPrestacionType

    Private exentaField() As DetalleExentaType

    Private noExentaField As SujetaPrestacionTypeNoExenta

    '''<comentarios/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
    Public Property Exenta() As DetalleExentaType()
        Get
            Return Me.exentaField
        End Get
        Set(ByVal value As DetalleExentaType())
            Me.exentaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property NoExenta() As SujetaPrestacionTypeNoExenta
        Get
            Return Me.noExentaField
        End Get
        Set(ByVal value As SujetaPrestacionTypeNoExenta)
            Me.noExentaField = value
        End Set
    End Property
End Class

''' <summary>
''' Anonymous NoExenta block for services, shaped like SujetaTypeNoExenta except for the item type
''' of DesgloseIVA.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class SujetaPrestacionTypeNoExenta

    Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

    ''' <summary>
    ''' DetalleIVA items here are three-field services lines, so surcharge data has no place in this
    ''' branch.
    ''' </summary>
    Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

    '''<comentarios/>
    Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
        Get
            Return Me.tipoNoExentaField
        End Get
        Set(ByVal value As TipoOperacionSujetaNoExentaType)
            Me.tipoNoExentaField = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
    Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
        Get
            Return Me.desgloseIVAField
        End Get
        Set(ByVal value As DetalleIVAEmitidaPrestacionType())
            Me.desgloseIVAField = value
        End Set
    End Property
End Class

''' <summary>
''' Services VAT line holding only the rate, base and charged quota, each as text and each omitted
''' when Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
Public Class DetalleIVAEmitidaPrestacionType

    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaRepercutidaField As String

    '''<comentarios/>
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
            Me.tipoImpositivoField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property CuotaRepercutida() As String
        Get
            Return Me.cuotaRepercutidaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRepercutidaField = value
        End Set
    End Property
End Class

''' <summary>
''' Invoice record as reported by the customer. Base elements from FacturaRespuestaType come first,
''' then DesgloseFactura, FechaRegContable and Pagos in that order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
<System.SerializableAttribute()> _
<System.Diagnostics.DebuggerStepThroughAttribute()> _
<System.ComponentModel.DesignerCategoryAttribute("code")> _
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
Public Class FacturaRespuestaInformadaClienteType
	Inherits FacturaRespuestaType

	''' <summary>
	''' No Specified partner; Nothing omits the DesgloseFactura element.
	''' </summary>
	Private desgloseFacturaField As DesgloseFacturaRecibidasType

	''' <summary>
	''' Accounting registration date, held as text and written exactly as set.
	''' </summary>
	Private fechaRegContableField As String

	''' <summary>
	''' Uses the same FacturaARType shape as Cobros on the proveedor record, here under the element
	''' name Pagos.
	''' </summary>
	Private pagosField As FacturaARType

	'''<comentarios/>
	Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
		Get
			Return Me.desgloseFacturaField
		End Get
		Set(ByVal value As DesgloseFacturaRecibidasType)
			Me.desgloseFacturaField = value
		End Set
	End Property

	'''<comentarios/>
	Public Property FechaRegContable() As String
		Get
			Return Me.fechaRegContableField
		End Get
		Set(ByVal value As String)
			Me.fechaRegContableField = value
		End Set
	End Property

	'''<comentarios/>
	Public Property Pagos() As FacturaARType
		Get
			Return Me.pagosField
		End Get
		Set(ByVal value As FacturaARType)
			Me.pagosField = value
		End Set
	End Property
End Class

End Namespace
