' Defines the classes that XmlSerializer maps to and from the XML of query requests and query
' responses, split over three XML namespaces. Request classes each wrap one filter object, and
' response classes carry a shared header of invoice id or settlement period, pagination indicator
' and result. Base classes hold that shared header, each subclass adds only its own repeated
' record element, and XmlInclude on a base names its subclasses so a member typed as the base can
' be written and read with xsi:type. Optional members are paired with an XmlIgnore'd ...Specified
' Boolean that must be True before serializing for the element to be emitted, and the serializer
' sets that flag when it reads the element. Option Strict Off relaxes conversion checks, so the
' Object-typed choice member further down takes any value at compile time and fails only at
' serialization.
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace OpIntracomunitarias

'''<remarks/>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaInmueblesType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Response carrying an invoice identifier and a result but no pagination indicator. Its
    ''' XmlInclude of RespuestaConsultaInmueblesAdicionalesType lets a member declared as this class
    ''' hold the subclass with its records, written with xsi:type. Only the public property reaches
    ''' the XML, so renaming this private field changes nothing on the wire.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    ''' <summary>
    ''' Result holder shared in shape with the other responses in this file; it stays Nothing until
    ''' assigned or read from XML.
    ''' </summary>
    Private resultadoConsultaField As ResultadoConsultaType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            ' Returns Nothing when the element was absent from the parsed XML, and a Nothing value
            ' makes the serializer omit IDFactura on write, so callers must check before
            ' dereferencing.
            Return Me.iDFacturaField
        End Get
        Set(value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaInmueblesAdicionalesType
    Inherits RespuestaConsultaInmueblesType

    ''' <summary>
    ''' Records of this response. Because the property carries XmlElementAttribute, each array item
    ''' becomes a sibling element named RegistroRespuestaConsultaInmueblesAdicionales directly
    ''' inside the response, with no wrapping list element. A Nothing array writes no record
    ''' elements at all.
    ''' </summary>
    Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
    Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
        Get
            Return Me.registroRespuestaConsultaInmueblesAdicionalesField
        End Get
        Set(value As RegistroRespuestaConsultaInmueblesAdicionalesType())
            ' Arrays are reference types, so this keeps the caller's array itself and later
            ' changes to its items show through the property.
            Me.registroRespuestaConsultaInmueblesAdicionalesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Partial Class RespuestaConsultaFacturaCobrosType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Header for the collection-type responses: it adds IndicadorPaginacion to the invoice id and
    ''' result. RespuestaConsultaCobrosType, named in XmlInclude, extends it with the records and a
    ''' numeric continuation key.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    ''' <summary>
    ''' Pagination indicator; a response that reads it is expected to pair it with ClavePaginacion
    ''' on the derived class to request the next batch.
    ''' </summary>
    Private indicadorPaginacionField As IndicadorPaginacionType

    Private resultadoConsultaField As ResultadoConsultaType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property


    '''<remarks/>
    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaCobrosType
    Inherits RespuestaConsultaFacturaCobrosType

    ''' <summary>
    ''' Collection records, each serialized as a RegistroRespuestaConsultaCobros element after all
    ''' members inherited from RespuestaConsultaFacturaCobrosType, since the serializer writes
    ''' base-class members before derived ones.
    ''' </summary>
    Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

    ''' <summary>
    ''' Continuation key held as a Double, whose default is 0. Example: setting ClavePaginacion to
    ''' 15 while ClavePaginacionSpecified stays False writes no ClavePaginacion element. Setting the
    ''' flag True writes it with 15. On read, an absent element leaves 0 and False, so a real key of
    ''' 0 is told apart only by the flag.
    ''' </summary>
    Private clavePaginacionField As Double

    ''' <summary>
    ''' Backing store for ClavePaginacionSpecified. The serializer links it to ClavePaginacion
    ''' purely by the property name, so renaming either property breaks the pairing.
    ''' </summary>
    Private clavePaginacionFieldSpecified As Boolean

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
    Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
        Get
            Return Me.registroRespuestaConsultaCobrosField
        End Get
        Set(value As RegistroRespuestaConsultaCobrosType())
            Me.registroRespuestaConsultaCobrosField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(value As Double)
            Me.clavePaginacionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set(value As Boolean)
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Public Partial Class RespuestaConsultaLRFacturasType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Shared header for the seven responses listed in XmlInclude, each of which adds one record
    ''' array. It holds the settlement period, pagination indicator and result. A member typed as
    ''' this base can carry any of the seven and is written with xsi:type.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
            Me.periodoLiquidacionField = value
        End Set
    End Property

    ''' <summary>
    ''' Where a field is declared does not decide element order. Order follows the public properties
    ''' as the serializer reflects them, here PeriodoLiquidacion, IndicadorPaginacion, then
    ''' ResultadoConsulta, so moving properties can reorder the emitted XML.
    ''' </summary>
    Private indicadorPaginacionField As IndicadorPaginacionType

    Private resultadoConsultaField As ResultadoConsultaType
    '''<remarks/>
    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            ' Returns Nothing when the response carried no pagination indicator element.
            Return Me.indicadorPaginacionField
        End Get
        Set(value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

<Serializable(), _
 DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
	''' <summary>
	''' Year and period of the response's PeriodoLiquidacion element. AnonymousType=True makes it
	''' the inline content of that element with no named schema type. RegistroSiiPeriodoLiquidacion
	''' below has the same shape but a different namespace, so the two classes are not
	''' interchangeable.
	''' </summary>
	Private ejercicioField As String

	Private periodoField As TipoPeriodoType

	''' <summary>
	''' Stored as plain text with no digit or length check, so whatever string is set is written to
	''' the XML unchanged.
	''' </summary>
	Public Property Ejercicio() As String
		Get
			Return Me.ejercicioField
		End Get
		Set(ByVal value As String)
			' Nothing here makes the serializer leave out the Ejercicio element.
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLROperacionesSegurosType
    Inherits RespuestaConsultaLRFacturasType

    ''' <summary>
    ''' Insurance-operation records. The XmlElementAttribute fixes the element name as
    ''' RegistroRespuestaConsultaLROperacionesSeguros, which differs from the item type name, so
    ''' renaming this property or its type leaves the XML name unchanged.
    ''' </summary>
    Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
    Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
        Get
            Return Me.registroRespuestaConsultaLROperacionesSegurosField
        End Get
        Set(value As RegistroRespuestaConsultaOperacionesSegurosType())
            Me.registroRespuestaConsultaLROperacionesSegurosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRAgenciasViajesType
    Inherits RespuestaConsultaLRFacturasType

    ''' <summary>
    ''' Travel-agency records, written as repeated RegistroRespuestaConsultaLRAgenciasViajes
    ''' elements after the inherited period, pagination indicator and result.
    ''' </summary>
    Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
    Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
        Get
            Return Me.registroRespuestaConsultaLRAgenciasViajesField
        End Get
        Set(value As RegistroRespuestaConsultaAgenciasViajesType())
            Me.registroRespuestaConsultaLRAgenciasViajesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRCobrosMetalicoType
    Inherits RespuestaConsultaLRFacturasType

    ''' <summary>
    ''' Cash-collection records. Like its siblings, this class adds exactly one array to
    ''' RespuestaConsultaLRFacturasType, and it is readable through a base-typed member only because
    ''' the base lists it in XmlInclude.
    ''' </summary>
    Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
    Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
        Get
            Return Me.registroRespuestaConsultaLRCobrosMetalicoField
        End Get
        Set(value As RegistroRespuestaConsultaCobrosMetalicoType())
            Me.registroRespuestaConsultaLRCobrosMetalicoField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
    Inherits RespuestaConsultaLRFacturasType

    ''' <summary>
    ''' Intra-community detail records. Dropping this class from the base's XmlInclude list would
    ''' stop the serializer from recognizing its xsi:type when it is reached through a base-typed
    ''' member.
    ''' </summary>
    Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
    Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
        Get
            Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
        End Get
        Set(value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
            Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRBienesInversionType
    Inherits RespuestaConsultaLRFacturasType

    ''' <summary>
    ''' The element name is RegistroRespuestaConsultaLRBienesInversion while the item class is
    ''' RegistroRespuestaConsultaBienesType, and the attribute keeps that mapping explicit.
    ''' </summary>
    Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
    Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
        Get
            Return Me.registroRespuestaConsultaLRBienesInversionField
        End Get
        Set(value As RegistroRespuestaConsultaBienesType())
            Me.registroRespuestaConsultaLRBienesInversionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRFacturasRecibidasType
    Inherits RespuestaConsultaLRFacturasType

    ''' <summary>
    ''' Received-invoice records. An empty array and a Nothing array both produce no record elements
    ''' when written.
    ''' </summary>
    Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
    Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
        Get
            Return Me.registroRespuestaConsultaLRFacturasRecibidasField
        End Get
        Set(value As RegistroRespuestaConsultaRecibidasType())
            Me.registroRespuestaConsultaLRFacturasRecibidasField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
Partial Public Class RespuestaConsultaLRFacturasEmitidasType
    Inherits RespuestaConsultaLRFacturasType

    ''' <summary>
    ''' Issued-invoice records, appended after the inherited header elements in the response XML.
    ''' </summary>
    Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
    Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
        Get
            Return Me.registroRespuestaConsultaLRFacturasEmitidasField
        End Get
        Set(value As RegistroRespuestaConsultaEmitidasType())
            Me.registroRespuestaConsultaLRFacturasEmitidasField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class ConsultaInmueblesAdicionalesType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Request side: this class and the other Consulta types below use the query namespace rather
    ''' than the response namespace. The only added element is its filter, omitted from the XML when
    ''' left as Nothing.
    ''' </summary>
    Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

    '''<remarks/>
    Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
        Get
            Return Me.filtroConsultaInmueblesAdicionalesField
        End Get
        Set(value As LRFiltroInmueblesAdicionalesType)
            Me.filtroConsultaInmueblesAdicionalesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class ConsultaPagosType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Request wrapper whose single filter element is named FiltroConsultaPagos.
    ''' </summary>
    Private filtroConsultaPagosField As LRFiltroPagosType

    '''<remarks/>
    Public Property FiltroConsultaPagos() As LRFiltroPagosType
        Get
            Return Me.filtroConsultaPagosField
        End Get
        Set(value As LRFiltroPagosType)
            Me.filtroConsultaPagosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class ConsultaCobrosType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Request wrapper whose single filter element is named FiltroConsultaCobros, after whatever
    ''' ConsultaInformacion itself contributes.
    ''' </summary>
    Private filtroConsultaCobrosField As LRFiltroCobrosType

    '''<remarks/>
    Public Property FiltroConsultaCobros() As LRFiltroCobrosType
        Get
            Return Me.filtroConsultaCobrosField
        End Get
        Set(value As LRFiltroCobrosType)
            Me.filtroConsultaCobrosField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRConsultaLROperacionesSegurosType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Query for insurance operations. Its filter is the LRFiltroOperacionesSegurosType below,
    ''' whose element is named FiltroConsulta rather than a kind-specific name.
    ''' </summary>
    Private filtroConsultaField As LRFiltroOperacionesSegurosType

    '''<remarks/>
    Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
        Get
            Return Me.filtroConsultaField
        End Get
        Set(value As LRFiltroOperacionesSegurosType)
            Me.filtroConsultaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroOperacionesSegurosType
    Inherits RegistroSii

    ''' <summary>
    ''' Filter for the insurance-operations query. Because it inherits RegistroSii, the inherited
    ''' PeriodoLiquidacion is written before these members. The counterpart, operation key,
    ''' submission-date range, modification mark and continuation key follow in property order.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    ''' <summary>
    ''' Operation key filter, emitted only while ClaveOperacionSpecified is True.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType

    Private claveOperacionFieldSpecified As Boolean

    ''' <summary>
    ''' Submission-date range, omitted when Nothing. The range type keeps its bounds as strings, so
    ''' no date check happens on this path.
    ''' </summary>
    Private fechaPresentacionField As RangoFechaPresentacionType

    ''' <summary>
    ''' Modification mark, emitted only while OperacionModificadaSpecified is True. On read, the
    ''' flag tells whether the element was present at all.
    ''' </summary>
    Private operacionModificadaField As FacturaModificadaType

    Private operacionModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' Structured continuation key, unlike the Double key on the collection response. It holds the
    ''' counterpart and operation key of the last record so the next query resumes after it.
    ''' </summary>
    Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return claveOperacionField
        End Get

        Set(ByVal value As ClaveOperacionType)
            ' Value here is the setter's value parameter, because Visual Basic identifiers are
            ' case-insensitive.
            claveOperacionField = Value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML. The serializer reads it before writing
    ''' ClaveOperacion and sets it to True when parsing finds that element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClaveOperacionSpecified() As Boolean
        Get
            Return claveOperacionFieldSpecified
        End Get

        Set(ByVal value As Boolean)
            ' Setting False suppresses ClaveOperacion on write even if a value has been assigned.
            claveOperacionFieldSpecified = Value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property OperacionModificada() As FacturaModificadaType
        Get
            Return Me.operacionModificadaField
        End Get
        Set(value As FacturaModificadaType)
            Me.operacionModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property OperacionModificadaSpecified() As Boolean
        Get
            Return Me.operacionModificadaFieldSpecified
        End Get
        Set(value As Boolean)
            ' Setting True causes the serializer to emit OperacionModificada.
            Me.operacionModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(value As LRFiltroOperacionesSegurosTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class ContraparteConsultaType

    ''' <summary>
    ''' Counterpart for a query filter: a name plus one identifier, which is either a NIF string or
    ''' an IDOtro structure.
    ''' </summary>
    Private nombreRazonField As String

    ''' <summary>
    ''' Choice slot for the identifier. The two XmlElementAttribute entries on Item let the
    ''' serializer pick the element by runtime type: a String is written as NIF and an IDOtroType as
    ''' IDOtro. On read, whichever element appears is stored here, so callers test the type with
    ''' TypeOf before casting.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set(value As String)
            Me.nombreRazonField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set(value As Object)
            ' Accepts any Object at compile time. Example: assigning an Integer compiles, but
            ' serialization fails because Integer matches neither declared element type.
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class RangoFechaPresentacionType

    ''' <summary>
    ''' Submission-date range with both bounds held as strings. No format or order check is made, so
    ''' a Desde later than Hasta is written as given.
    ''' </summary>
    Private desdeField As String

    ''' <summary>
    ''' Upper bound of the range; when left as Nothing, only Desde is emitted.
    ''' </summary>
    Private hastaField As String

    '''<remarks/>
    Public Property Desde() As String
        Get
            Return Me.desdeField
        End Get
        Set(value As String)
            Me.desdeField = value
        End Set
    End Property

    '''<remarks/>
    Public Property Hasta() As String
        Get
            Return Me.hastaField
        End Get
        Set(value As String)
            Me.hastaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

    ''' <summary>
    ''' Inline content of the filter's ClavePaginacion element, since AnonymousType=True. The
    ''' counterpart here is a PersonaFisicaJuridicaType, not the ContraparteConsultaType used by the
    ''' filter itself.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Operation key part of the continuation key. It has no Specified companion, so unlike the
    ''' filter's own ClaveOperacion it cannot be suppressed through a flag.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType))> _
Partial Public Class RegistroSii
    Inherits Object

    ''' <summary>
    ''' Common base for records and filters. Its XmlInclude list names 21 types, so a member
    ''' declared as RegistroSii can hold any of them and round-trip through XML with xsi:type. Its
    ''' only member is the settlement period, which the serializer writes before any subclass
    ''' member.
    ''' </summary>
    Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(value As RegistroSiiPeriodoLiquidacion)
            Me.periodoLiquidacionField = value
        End Set
    End Property
End Class

<Serializable(), _
 DebuggerStepThrough(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
Partial Public Class RegistroSiiPeriodoLiquidacion
	''' <summary>
	''' Year and period inside the supply-namespace PeriodoLiquidacion element. It is anonymous like
	''' its response-namespace twin, which keeps the two classes distinct.
	''' </summary>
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

	''' <summary>
	''' Period value; it has no Specified flag, so no flag can keep it out of the written XML.
	''' </summary>
	Public Property Periodo() As TipoPeriodoType
		Get
			Return Me.periodoField
		End Get
		Set(ByVal value As TipoPeriodoType)
			Me.periodoField = value
		End Set
	End Property
End Class
End Namespace
