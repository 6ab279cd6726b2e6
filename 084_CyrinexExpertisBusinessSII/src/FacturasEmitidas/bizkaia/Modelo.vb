' Plain data classes that XmlSerializer maps to and from the query filters, submission records and
' cancellation records of the SII schemas named in their XmlType attributes. Their properties only
' store and return values, with no validation, formatting or conversion. RegistroSii is the shared
' base: the record and filter classes here inherit its PeriodoLiquidacion, and its XmlInclude list
' lets a value declared as RegistroSii be serialized as one of the listed subclasses. Filter
' classes pair search criteria with a ClavePaginacion object whose type differs from filter to
' filter, and the anonymous nested classes become inline child elements of their parent. Optional
' FacturaModificadaType and EstadoCuadreType elements each travel with a Specified flag that the
' caller sets.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace FacturasEmitidas.bizkaia

    ''' <summary>
    ''' AnonymousType:=True gives this class no XML type name of its own, so its members are written
    ''' inline as children of whichever element holds it. The ConsultaLR namespace in the attribute
    ''' puts those children in that namespace. DebuggerStepThrough makes the debugger skip these
    ''' trivial accessors. Serializable lets runtime formatters copy the private fields;
    ''' XmlSerializer ignores the fields and works only through the public properties.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' Backing store for Contraparte. XmlSerializer never reads it directly, so renaming it
        ''' changes nothing in the XML, although a Serializable formatter would see the new name.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Written before ClaveOperacion because XmlSerializer emits elements in declaration order.
        ''' Moving this property changes the element order in the output document. A Nothing value
        ''' is simply left out rather than written as an empty element.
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
        ''' Second element of this key. It pairs with Contraparte to form the same two-value shape
        ''' that LRBajaRegistroLROperacionesSegurosType carries further down.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base of the record and filter types. Each XmlInclude registers one subclass with
    ''' XmlSerializer so that a member or root declared as RegistroSii can carry it, marked with
    ''' xsi:type. A new subclass missing from this list makes serialization through the base type
    ''' fail with an InvalidOperationException about an unexpected type. Its own element is in the
    ''' SuministroInformacion namespace, unlike the subclasses, which sit in ConsultaLR or
    ''' SuministroLR.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlInclude(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRBajaAgenciasViajesType))> _
    Public Class RegistroSii

        ''' <summary>
        ''' Shared by every subclass through inheritance, so a record or filter has this settlement
        ''' period whether or not its own class mentions it.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' XmlSerializer writes base-class members before derived ones. PeriodoLiquidacion
        ''' therefore comes ahead of, for example, IDFactura in LRFiltroEmitidasType. Leaving it as
        ''' Nothing drops the element entirely.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroSiiPeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous nested type for PeriodoLiquidacion. Its two members are written inline under that
    ''' element in the SuministroInformacion namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Kept as a String, so the year is written exactly as the caller supplies it. Nothing
        ''' checks that it is numeric or has four digits.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Unlike the optional filter fields elsewhere, Periodo has no Specified companion. Whether
        ''' it can be omitted depends only on what TipoPeriodoType is.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Serialized first inside PeriodoLiquidacion, ahead of Periodo, because of declaration
        ''' order.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Query filter that inherits PeriodoLiquidacion and adds counterparty, presentation-date
    ''' range, modified-record state and a pagination key. It is written in the ConsultaLR
    ''' namespace. The same shape repeats in LRFiltroCobrosMetalicoType, apart from the name of the
    ''' modified-state member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' ContraparteConsultaType here, not the PersonaFisicaJuridicaType used in the pagination
        ''' key, so the search criterion and the key are different types even though both describe a
        ''' counterparty.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Only written when registroModificadoFieldSpecified is True. Assigning a value here alone
        ''' does not put the element into the XML.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Defaults to False, so a freshly built filter omits RegistroModificado until the caller
        ''' sets this flag. On deserialization XmlSerializer sets it to True when the element was
        ''' present.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this property alone has no visible effect on the output. For example, a filter
        ''' with RegistroModificado assigned and RegistroModificadoSpecified still False serializes
        ''' with no RegistroModificado element at all.
        ''' </summary>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the document. XmlSerializer still finds it
        ''' through the PropertyNameSpecified naming pattern and uses it to decide whether
        ''' RegistroModificado is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Continuation point for paged queries. Its type is the anonymous class below, which holds
        ''' only a counterparty.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous pagination key for LRFiltroAgenciasViajesType, written inline under
    ''' ClavePaginacion. It holds only a Contraparte and, unlike the insurance-operations key near
    ''' the top, no ClaveOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' Same PersonaFisicaJuridicaType as the insurance key and the cancellation records. A
        ''' counterparty object built for one of them can be assigned here as well.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Cash-collection query filter with the same layout as LRFiltroAgenciasViajesType. The
    ''' difference is that its modified-state element is named CobroModificado, so the XML element
    ''' name differs even though the type is the same FacturaModificadaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Value of the optional CobroModificado element. It is written only when
        ''' cobroModificadoFieldSpecified is True.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' False by default. The caller must set CobroModificadoSpecified to True for
        ''' CobroModificado to appear in the request.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Order matters here: the value and the Specified flag can be set in either order, but
        ''' both must be set before serialization for the element to be emitted.
        ''' </summary>
        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.cobroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore. XmlSerializer reads it by name to decide whether
        ''' CobroModificado is written, and sets it when the element was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Pagination key typed as the anonymous class below. It is written inline after the other
        ''' filter elements.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous pagination key for cash collections. It holds only a counterparty, in the same
    ''' shape as the travel-agency key above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Query filter for intra-community operation details. It selects by invoice identity rather
    ''' than by counterparty, and its pagination key reuses IDFacturaComunitariaType, the same
    ''' identifier type that LROperacionIntracomunitariaType and LRBajaOperacionIntracomunitariaType
    ''' carry as IDFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        ''' <summary>
        ''' Typed as IDFacturaConsulta1Type, which includes the issuer. This type is shared with the
        ''' investment-goods and received-invoice filters.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Companion flag for FacturaModificada. While it is False the element is left out
        ''' regardless of the value stored in facturaModificadaField.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Same IDFacturaComunitariaType as the submitted records' IDFactura. This lets an
        ''' identifier taken from a returned record be fed back as the starting point of the next
        ''' page.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer sees this flag through the Specified naming pattern. XmlIgnore stops the
        ''' flag itself from becoming an element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Named invoice-identity type in the SuministroInformacion namespace. It is used as IDFactura
    ''' by three filters: intra-community details, investment goods and received invoices. It holds
    ''' the issuer, the series-number text and the issue date, the last two as plain strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class IDFacturaConsulta1Type

        ''' <summary>
        ''' Issuer part of the identity, typed as the anonymous class below, which chooses between a
        ''' NIF string and an IDOtro element.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is a String, so the serializer writes the exact text given. Nothing
        ''' converts it from a DateTime or checks its format.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written second, after IDEmisorFactura and before the date, following declaration order.
        ''' </summary>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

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
    ''' Anonymous issuer element of IDFacturaConsulta1Type. It holds a name plus one identifier
    ''' whose element name depends on the runtime type of Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' Name text of the issuer, written before the identifier because of declaration order.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String or an IDOtroType. Any other type fails at serialization because no
        ''' XmlElement mapping covers it.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' Choice element resolved by runtime type. A String in Item is written as a NIF element,
        ''' and an IDOtroType instance is written as IDOtro. On reading, the element name decides
        ''' which type is created, so callers must test Item with TypeOf before casting it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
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
    ''' Investment-goods query filter. It extends the invoice-identity criteria of
    ''' LRFiltroDetOperIntracomunitariasType with an IdentificacionBien text, and its pagination key
    ''' is ClavePaginacionBienType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Written only when facturaModificadaFieldSpecified is True, in the same way as in the
        ''' other filters.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Plain text criterion written after FacturaModificada. A value of Nothing omits the
        ''' element.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' Pagination key of a different type from the other filters. It adds the asset
        ''' identification to the invoice identity so that paging can resume within one invoice's
        ''' assets.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. The serializer still uses it to include or
        ''' drop FacturaModificada.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Also present in ClavePaginacionBienType. The filter value and the key value are separate
        ''' properties, and nothing copies one into the other.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pagination key for investment goods. It carries the same issuer, series-number and date trio
    ''' as IDFacturaConsulta1Type, followed by IdentificacionBien. Its issuer element uses its own
    ''' anonymous class, so an IDFacturaConsulta1TypeIDEmisorFactura object cannot be assigned here
    ''' directly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class ClavePaginacionBienType

        ''' <summary>
        ''' Separate issuer type from IDFacturaConsulta1Type, although the members are the same.
        ''' Values must be copied field by field between the two.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Date kept as text and written unchanged.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' Written last in the key, after the invoice date.
        ''' </summary>
        Private identificacionBienField As String

        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous issuer element for the investment-goods key. It has the same shape as
    ''' IDFacturaConsulta1TypeIDEmisorFactura but is a distinct class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class ClavePaginacionBienTypeIDEmisorFactura

        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' The XmlElement attributes are listed in the opposite order from the
        ''' IDFacturaConsulta1Type version. The mapping still goes by runtime type: a String becomes
        ''' NIF and an IDOtroType becomes IDOtro, so the attribute order does not change the output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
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
    ''' Received-invoice query filter. Besides the presentation-date range it has a second range of
    ''' the same type for FechaCuadre, and two independent optional elements, FacturaModificada and
    ''' EstadoCuadre, each with its own Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Reuses RangoFechaPresentacionType for a different date, so the same range object type
        ''' serves both FechaPresentacion and FechaCuadre.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Independent of estadoCuadreFieldSpecified. Setting one flag has no effect on the other
        ''' element.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' False by default. EstadoCuadre is left out until this flag is True, even if a value was
        ''' assigned.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key typed as IDFacturaRecibidaNombreBCType, which differs from the key used
        ''' by the issued-invoice filter.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Written after FechaPresentacion and before FacturaModificada, following declaration
        ''' order.
        ''' </summary>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Whether this appears in the request is controlled by EstadoCuadreSpecified, not by the
        ''' value itself.
        ''' </summary>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Flag read by XmlSerializer through the Specified naming pattern. XmlIgnore keeps the
        ''' flag itself out of the document.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Issued-invoice query filter. Its invoice identity is IDFacturaConsulta2Type, which has no
    ''' issuer, and the counterparty is given separately as Contraparte. It has the same two
    ''' optional Specified-controlled elements and the second date range as the received-invoice
    ''' filter, but its pagination key is IDFacturaExpedidaBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Uses IDFacturaConsulta2Type (number and date only), unlike the other filters that use
        ''' IDFacturaConsulta1Type with an embedded issuer.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        ''' <summary>
        ''' Placed directly after IDFactura, so in the output the counterparty follows the invoice
        ''' number and date and comes before the date ranges.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key of its own type, distinct from the received-invoice key.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Omitting this flag, or leaving it False, drops FacturaModificada from the request even
        ''' when a value is stored.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Governs EstadoCuadre the same way. It is hidden from the XML by XmlIgnore and read by
        ''' name by the serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Issuer-less invoice identity in the SuministroInformacion namespace. It holds the
    ''' series-number and date text only, as used by the issued-invoice filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class IDFacturaConsulta2Type

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        ''' <summary>
        ''' Date kept as a String and written unchanged, with no format check.
        ''' </summary>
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
    ''' Cancellation record for an intra-community operation, in the SuministroLR namespace. It
    ''' identifies the operation by the same IDFacturaComunitariaType used in
    ''' LROperacionIntracomunitariaType, plus an optional RefExterna text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free text written after IDFactura. Nothing is written when it is Nothing.
        ''' </summary>
        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Submission record for an intra-community operation. Its IDFactura type matches the one in
    ''' the cancellation record, so the same identifier object can serve to submit and later cancel
    ''' the operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Counterparty of the operation, using the same PersonaFisicaJuridicaType as the
        ''' pagination keys and the other SuministroLR records.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Operation details, written last after the identifier and the counterparty.
        ''' </summary>
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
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

        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Cancellation record for an insurance operation. It carries the same Contraparte and
    ''' ClaveOperacion pair as LRFiltroOperacionesSegurosTypeClavePaginacion at the top, but as a
    ''' named SuministroLR type derived from RegistroSii, so it also inherits PeriodoLiquidacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Submission record for an insurance operation. It adds an amount and an optional successor
    ''' entity to the counterparty and operation-key pair used by its cancellation record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Held as a String, so the amount text is written exactly as given. A number formatted
        ''' with a culture-specific decimal comma would reach the XML unchanged, so the caller
        ''' controls the formatting.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Typed as PersonaFisicaJuridicaUnicaESType rather than PersonaFisicaJuridicaType. It is
        ''' written last, and only when it is not Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Cancellation record for a cash collection. It holds only the counterparty on top of the
    ''' inherited PeriodoLiquidacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd"), _
     System.SerializableAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Same PersonaFisicaJuridicaType as the cash-collection pagination key, so a counterparty
        ''' taken from a query result can be assigned here directly.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

End Namespace
