' Defines the data shapes that XmlSerializer maps to and from the XML of invoice ledger queries.
' Request filters pick a single invoice and, for payments and collections, add an optional paging
' key. Response classes carry a header, the queried invoice or period, a paging indicator or
' result, and arrays of returned records. Every class is a plain holder whose properties read and
' write one private backing field with no checks, so null or odd values go straight into the XML.
' The responses share ConsultaInformacion as a base, and the XmlInclude lists let one serializer
' handle the derived types through base-typed references. Optional numeric elements follow the
' serializer's Specified-flag pattern, so the flag must be set for the value to be written.
Option Compare Text

Imports System.Xml.Serialization
Imports System.CodeDom.Compiler
Imports Cyrinex.Expertis.Business.SII.FacturasRecibidas

Namespace FacturasRecibidas

''' <summary>
''' Holds the issuer of an invoice identifier as a bare NIF string. AnonymousType:=True maps it to
''' an inline schema type rather than a named one, so the serializer treats it as a type separate
''' from the identically shaped IDFacturaExpedidaBCTypeIDEmisorFactura.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaTypeIDEmisorFactura
	
	''' <summary>
	''' No format or length check happens here: the stored string becomes the NIF element text, and
	''' a Nothing value leaves the element out of the output.
	''' </summary>
	Private nIFField As String
	
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set(ByVal value As String)
            Me.nIFField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Filter for a query on additional properties that narrows it to one issued invoice. The issuer is
''' identified through IDFacturaExpedidaBCType, which gives a NIF only, unlike the payments filter
''' below.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroInmueblesAdicionalesType
	
	''' <summary>
	''' If left Nothing, the serializer writes no IDFactura element, and the filter goes out empty.
	''' </summary>
	Private iDFacturaField As IDFacturaExpedidaBCType
	
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Identifies an issued invoice by issuer, series-and-number and issue date. The collections
''' filter, the additional-properties filter and the property and collections responses all reuse
''' this class, so a change to its shape alters all of those messages at once.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaBCType
	
	Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
	
	Private numSerieFacturaEmisorField As String
	
	''' <summary>
	''' Kept as a String, so the date text passes through serialization unchanged. Nothing here
	''' parses or checks it, and the caller decides its format before assignment.
	''' </summary>
	Private fechaExpedicionFacturaEmisorField As String
	
    Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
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
	
End Class

''' <summary>
''' Issuer part of IDFacturaExpedidaBCType, holding only a NIF. It maps to an anonymous schema type
''' of its own.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
	
	Private nIFField As String
	
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set(ByVal value As String)
            Me.nIFField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Filter for a payments query on one received invoice, with an optional paging key. It uses
''' IDFacturaRecibidaNombreBCType, so the issuer is given by name plus either a NIF or an IDOtro
''' identifier.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroPagosType
	
	Private iDFacturaField As IDFacturaRecibidaNombreBCType
	
	''' <summary>
	''' A Double defaults to 0, which the serializer cannot tell apart from a real key. Whether
	''' ClavePaginacion is written therefore depends on ClavePaginacionSpecified, not on this value.
	''' </summary>
	Private clavePaginacionField As Double
	
	''' <summary>
	''' Backing flag for the Specified pattern. It is False by default, so a freshly built filter
	''' sends no ClavePaginacion element.
	''' </summary>
	Private clavePaginacionFieldSpecified As Boolean
	
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    ''' <summary>
    ''' Setting the key does not raise the flag. ClavePaginacionSpecified must also be set to True,
    ''' or the value is dropped from the request.
    ''' </summary>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal Value As Double)
            Me.clavePaginacionField = value
        End Set
    End Property
	
	''' <summary>
	''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it by the name
	''' ClavePaginacionSpecified and uses it to decide whether to write ClavePaginacion. When
	''' reading, it sets the flag to True if the element is present. For example, ClavePaginacion =
	''' 5 with the flag False produces no element.
	''' </summary>
	<XmlIgnoreAttribute()>  _
	Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
	
End Class

''' <summary>
''' Identifies a received invoice by issuer, series-and-number and issue date. It differs from
''' IDFacturaExpedidaBCType only in its richer issuer type, and the payments filter and payments
''' response both use it.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaRecibidaNombreBCType
	
	Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
	
	Private numSerieFacturaEmisorField As String
	
	Private fechaExpedicionFacturaEmisorField As String
	
    Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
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
        Set(ByVal Value As String)
            ' The parameter is declared as Value while the body uses value; Visual Basic names are
            ' case-insensitive, so both refer to the same parameter.
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Issuer of a received invoice: a name and one of two identifier elements, both held in the single
''' Object property Item.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura
	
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
	''' The two XmlElement attributes make Item a choice. When writing, a String produces a NIF
	''' element and an IDOtroType produces an IDOtro element; when reading, the element name decides
	''' which type is created. Assigning any other type makes serialization throw, and Nothing
	''' writes neither element.
	''' </summary>
	<XmlElementAttribute("NIF", GetType(String)),  _
	 XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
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
''' Filter for a collections query on one issued invoice. It has the same optional paging key and
''' Specified flag as LRFiltroPagosType, but its issuer is identified by NIF only.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosType
	
	Private iDFacturaField As IDFacturaExpedidaBCType
	
	Private clavePaginacionField As Double

	Private clavePaginacionFieldSpecified As Boolean
	
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property
	
    ''' <summary>
    ''' As in the payments filter, this value is written only when ClavePaginacionSpecified is True.
    ''' </summary>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As Double)
            Me.clavePaginacionField = value
        End Set
    End Property
	
	''' <summary>
	''' This flag never appears as an element. The serializer uses it to gate ClavePaginacion when
	''' writing, and sets it to True when reading a response that carries the key.
	''' </summary>
	<XmlIgnoreAttribute()>  _
	Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
	
End Class

''' <summary>
''' Header of the consultation messages, holding the version and the holder the query concerns. It
''' is reached through ConsultaInformacion.Cabecera, so every class deriving from that base carries
''' it.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class CabeceraConsultaSii
	
	Private iDVersionSiiField As VersionSiiType
	
	Private titularField As PersonaFisicaJuridicaUnicaESType
	
    Public Property IDVersionSii() As VersionSiiType
        Get
            Return Me.iDVersionSiiField
        End Get
        Set(ByVal value As VersionSiiType)
            Me.iDVersionSiiField = value
        End Set
    End Property
	
    Public Property Titular() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.titularField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.titularField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Root base of the consultation messages, holding only the header. The XmlInclude list names
''' derived request and response types. This lets a serializer built for this base write a derived
''' instance with its xsi:type and rebuild the matching class when reading. A subclass not known to
''' the serializer makes serialization through a base-typed reference throw.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
 XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
 XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
 XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
 XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
 XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
 XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
 XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
 XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
 XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType))>  _
Public Class ConsultaInformacion
	
	Private cabeceraField As CabeceraConsultaSii
	
    Public Property Cabecera() As CabeceraConsultaSii
        Get
            Return Me.cabeceraField
        End Get
        Set(ByVal value As CabeceraConsultaSii)
            Me.cabeceraField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Middle layer of the payments response, holding the queried received invoice, the paging
''' indicator and the query result. Its XmlInclude makes RespuestaConsultaPagosType known when
''' serializing through this type.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
Public Class RespuestaConsultaFacturaPagosType
	Inherits ConsultaInformacion
	
	''' <summary>
	''' Uses the same received-invoice identifier as LRFiltroPagosType, so the issuer comes back as
	''' a name plus a NIF or IDOtro choice.
	''' </summary>
	Private iDFacturaField As IDFacturaRecibidaNombreBCType
	
	Private indicadorPaginacionField As IndicadorPaginacionType
	
	Private resultadoConsultaField As ResultadoConsultaType
	
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
        End Set
    End Property
	
    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(ByVal value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property
	
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property

End Class

''' <summary>
''' Payments response proper, adding the returned payment records and an optional paging key to the
''' fields inherited from RespuestaConsultaFacturaPagosType.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaPagosType
	Inherits RespuestaConsultaFacturaPagosType
	
	Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
	
	''' <summary>
	''' Same Specified pattern as in the filters. Read ClavePaginacionSpecified before trusting this
	''' value, since an absent element leaves it at 0 with the flag False.
	''' </summary>
	Private clavePaginacionField As Double
	
	Private clavePaginacionFieldSpecified As Boolean
	
	''' <summary>
	''' Naming an XmlElement on an array writes each record as a repeated
	''' RegistroRespuestaConsultaPagos element directly under the response, in array order, with no
	''' wrapper element. A Nothing array writes none.
	''' </summary>
	<XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
    Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
		Get
			Return Me.registroRespuestaConsultaPagosField
		End Get
        Set(ByVal value As RegistroRespuestaConsultaPagosType())
			Me.registroRespuestaConsultaPagosField = value
		End Set
	End Property
	
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal Value As Double)
            Me.clavePaginacionField = value
        End Set
    End Property
	
	<XmlIgnoreAttribute()>  _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
	
End Class

''' <summary>
''' Base of the property-query response, holding the queried issued invoice and the result. Unlike
''' the payments and collections layers, it has no paging indicator.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))>  _
Public Class RespuestaConsultaInmueblesType
	Inherits ConsultaInformacion
	
	Private iDFacturaField As IDFacturaExpedidaBCType
	
	Private resultadoConsultaField As ResultadoConsultaType
	
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
	
End Class

<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaInmueblesAdicionalesType
	Inherits RespuestaConsultaInmueblesType
	
	Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
	
	''' <summary>
	''' Each additional-property record appears as its own repeated element with this name, without
	''' a wrapping element. A Nothing array adds nothing to the inherited invoice and result.
	''' </summary>
	<XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
    Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
        Get
            Return Me.registroRespuestaConsultaInmueblesAdicionalesField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
            Me.registroRespuestaConsultaInmueblesAdicionalesField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Middle layer of the collections response. It mirrors RespuestaConsultaFacturaPagosType but is
''' keyed by an issued-invoice identifier whose issuer is a NIF only.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
Public Class RespuestaConsultaFacturaCobrosType
	Inherits ConsultaInformacion
	
	Private iDFacturaField As IDFacturaExpedidaBCType
	
	Private indicadorPaginacionField As IndicadorPaginacionType
	
	Private resultadoConsultaField As ResultadoConsultaType
	
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property
	
    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(ByVal value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property
	
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Collections response, adding the returned collection records and an optional paging key to the
''' inherited invoice, paging indicator and result.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaCobrosType
	Inherits RespuestaConsultaFacturaCobrosType
	
	Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
	
	Private clavePaginacionField As Double
	
	Private clavePaginacionFieldSpecified As Boolean
	
	''' <summary>
	''' Records are written as repeated RegistroRespuestaConsultaCobros elements in array order,
	''' with no wrapper element.
	''' </summary>
	<XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
    Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
        Get
            Return Me.registroRespuestaConsultaCobrosField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaCobrosType())
            Me.registroRespuestaConsultaCobrosField = value
        End Set
    End Property

    ''' <summary>
    ''' Written only when ClavePaginacionSpecified is True. After reading, the flag shows whether
    ''' the response carried a key, because a missing key still reads as 0.
    ''' </summary>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As Double)
            Me.clavePaginacionField = value
        End Set
    End Property
	
    <XmlIgnoreAttribute()> _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
	
End Class

''' <summary>
''' Shared base of the ledger-wide responses, holding the liquidation period, the paging indicator
''' and the result. Each subclass below adds only its own record array, and the XmlInclude list lets
''' the serializer handle those subclasses through this type.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
 XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType))>  _
Public Class RespuestaConsultaLRFacturasType
	Inherits ConsultaInformacion
	
	''' <summary>
	''' When Nothing, no PeriodoLiquidacion element is written, and after reading it means the
	''' response had none.
	''' </summary>
	Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
	
	Private indicadorPaginacionField As IndicadorPaginacionType
	
	Private resultadoConsultaField As ResultadoConsultaType
	
    Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
            Me.periodoLiquidacionField = value
        End Set
    End Property

    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(ByVal value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property

    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
	
End Class
	
''' <summary>
''' Period of a ledger response, mapped to an anonymous schema type. Ejercicio is kept as a String
''' and is not parsed, so its text passes through as given.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
	
	Private ejercicioField As String
	
	Private periodoField As TipoPeriodoType
	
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
''' Insurance-operations ledger response. The element name contains LR while the record type name
''' does not; the XML uses the attribute's name, so renaming the property would not change the
''' output.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaLROperacionesSegurosType
	Inherits RespuestaConsultaLRFacturasType
	
	Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
	
	<XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
    Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
        Get
            Return Me.registroRespuestaConsultaLROperacionesSegurosField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
            Me.registroRespuestaConsultaLROperacionesSegurosField = value
        End Set
    End Property

End Class

''' <summary>
''' Travel-agency ledger response, adding only a flattened array of agency records to the inherited
''' period, paging indicator and result.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaLRAgenciasViajesType
	Inherits RespuestaConsultaLRFacturasType
	
	Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
	
	<XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
    Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
        Get
            Return Me.registroRespuestaConsultaLRAgenciasViajesField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
            Me.registroRespuestaConsultaLRAgenciasViajesField = value
        End Set
    End Property
	
End Class

''' <summary>
''' Cash-collection ledger response, with its records written as repeated
''' RegistroRespuestaConsultaLRCobrosMetalico elements.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaLRCobrosMetalicoType
	Inherits RespuestaConsultaLRFacturasType
	
	Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
	
	<XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
    Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
        Get
            Return Me.registroRespuestaConsultaLRCobrosMetalicoField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
            Me.registroRespuestaConsultaLRCobrosMetalicoField = value
        End Set
    End Property

End Class

''' <summary>
''' Intra-community operations ledger response. As with its sibling classes, only the record array
''' is added to RespuestaConsultaLRFacturasType.
''' </summary>
<Serializable(),  _
 GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaLRDetOperIntracomunitariasType
	Inherits RespuestaConsultaLRFacturasType
	
	Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
	
	''' <summary>
	''' A Nothing array writes no record elements, while the inherited header, period and result are
	''' still written if they are set.
	''' </summary>
	<XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
    Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
        Get
            Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
            Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
        End Set
    End Property

End Class

End Namespace
