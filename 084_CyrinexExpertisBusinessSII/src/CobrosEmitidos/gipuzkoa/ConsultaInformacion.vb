' Holds the XmlSerializer data shapes for SII query messages: a header with version and holder,
' the ConsultaInformacion base that carries it, and the response classes for payment, collection
' and property queries. None of the types has logic; each public property only stores and returns
' its private field, and the serializer reads and writes through those properties. On writing,
' elements follow the inheritance chain from base to subclass and, within each class, declaration
' order. A RespuestaConsultaPagosType therefore starts with Cabecera and ends with ClavePaginacion
' when that key is specified. On reading, an xsi:type attribute chooses among the classes listed
' in ConsultaInformacion's XmlInclude set.
Option Compare Text

Imports System.Xml.Serialization

Namespace CobrosEmitidos.gipuzkoa
''' <summary>
''' Query header in the SuministroInformacion.xsd namespace. The response types below use the
''' RespuestaConsultaLR.xsd namespace instead.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class CabeceraConsultaSii

    ''' <summary>
    ''' Declared before Titular, so its element is written first inside Cabecera; swapping the two
    ''' declarations swaps the element order in the XML.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType

    ''' <summary>
    ''' Same type as EntidadSucedida in the supply records, so a holder object built for one can be
    ''' assigned to the other.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaUnicaESType

    ''' <summary>
    ''' XmlSerializer goes through these public read-write properties, not the private fields, so
    ''' code added to any getter or setter here runs on every serialize and deserialize.
    ''' </summary>
    Public Property IDVersionSii() As VersionSiiType
        Get
            Return Me.iDVersionSiiField
        End Get
        Set(ByVal value As VersionSiiType)
            Me.iDVersionSiiField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing writes no Titular element, and on reading a missing Titular leaves this Nothing.
    ''' </summary>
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
''' Any subclass serialized through a ConsultaInformacion-typed reference must be listed here.
''' Otherwise XmlSerializer throws InvalidOperationException for an unexpected type. When listed, it
''' writes xsi:type with the derived name, and on reading, xsi:type selects the matching class. A
''' new subclass needs its own entry.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
Public Class ConsultaInformacion

    ''' <summary>
    ''' Base members are written before derived ones, so Cabecera precedes every subclass element.
    ''' It keeps the SuministroInformacion.xsd namespace even inside subclasses declared in
    ''' RespuestaConsultaLR.xsd.
    ''' </summary>
    Private cabeceraField As CabeceraConsultaSii

    ''' <summary>
    ''' Left as Nothing, no Cabecera element is written, and a response without one deserializes
    ''' with this still Nothing, so readers must check it before dereferencing.
    ''' </summary>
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
''' The Include here lets a reference typed as this class carry a RespuestaConsultaPagosType.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
Public Class RespuestaConsultaFacturaPagosType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Keyed by the received-invoice BC identifier; RespuestaConsultaFacturaCobrosType uses
    ''' IDFacturaExpedidaBCType at the same position, so the two responses cannot share an IDFactura
    ''' object.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' Written between IDFactura and ResultadoConsulta; the paging key that goes with it is on
    ''' RespuestaConsultaPagosType, not here.
    ''' </summary>
    Private indicadorPaginacionField As IndicadorPaginacionType

    ''' <summary>
    ''' Last element of this class, so in a RespuestaConsultaPagosType it precedes the first
    ''' RegistroRespuestaConsultaPagos record.
    ''' </summary>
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
''' Like every class in both files, it is Serializable, the debugger steps over its accessors, and
''' it declares no constructor, leaving the default one XmlSerializer needs. Element order for an
''' instance: Cabecera, IDFactura, IndicadorPaginacion, ResultadoConsulta, the records, then
''' ClavePaginacion.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaPagosType
    Inherits RespuestaConsultaFacturaPagosType

    ''' <summary>
    ''' Each record is written as a repeated RegistroRespuestaConsultaPagos sibling with no wrapping
    ''' element. Nothing or an empty array writes no record element.
    ''' </summary>
    Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

    ''' <summary>
    ''' A Double holds integers exactly only up to 2^53 (9,007,199,254,740,992). A larger key does
    ''' not round-trip exactly.
    ''' </summary>
    Private clavePaginacionField As Double

    ''' <summary>
    ''' Starts False, so a new instance omits ClavePaginacion until a caller sets this. Example: a
    ''' response carrying ClavePaginacion 250 deserializes to 250 with this flag True, while a fresh
    ''' object with only ClavePaginacion = 250 assigned sends no key.
    ''' </summary>
    Private clavePaginacionFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
    Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
        Get
            Return Me.registroRespuestaConsultaPagosField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaPagosType())
            Me.registroRespuestaConsultaPagosField = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this does not set ClavePaginacionSpecified, so both assignments are needed.
    ''' XmlSerializer writes the Double with invariant formatting, so 250 goes out as 250 whatever
    ''' the thread's culture.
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
    ''' ClavePaginacion is written only while this is True, and is set True when the element is
    ''' read. A key left at 0 without this flag is not sent.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
''' Unlike the Cobros and Pagos responses, this has no IndicadorPaginacion.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
Public Class RespuestaConsultaInmueblesType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Issued-invoice BC identifier, the same type RespuestaConsultaFacturaCobrosType uses, so one
    ''' IDFactura object fits both.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType

    ''' <summary>
    ''' With no paging indicator, this follows IDFactura directly, and in the Adicionales subclass
    ''' it precedes the first record.
    ''' </summary>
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

<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaInmueblesAdicionalesType
    Inherits RespuestaConsultaInmueblesType

    ''' <summary>
    ''' Records are written as repeated siblings with no wrapper. Nothing or an empty array writes
    ''' none.
    ''' </summary>
    Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

    ''' <summary>
    ''' The element name equals the property name; the attribute is there so the array is flattened
    ''' into sibling elements rather than wrapped.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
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
''' Counterpart of RespuestaConsultaFacturaPagosType for issued invoices. It is keyed by
''' IDFacturaExpedidaBCType. Its Include lets a reference typed as this class carry a
''' RespuestaConsultaCobrosType.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
Public Class RespuestaConsultaFacturaCobrosType
    Inherits ConsultaInformacion

    ''' <summary>
    ''' Same members and order as RespuestaConsultaFacturaPagosType after Cabecera: IDFactura,
    ''' IndicadorPaginacion, ResultadoConsulta. Only the IDFactura type differs.
    ''' </summary>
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

    ''' <summary>
    ''' The value is written as assigned; nothing in this class ties it to a paging key or to the
    ''' presence of records.
    ''' </summary>
    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(ByVal value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property

    ''' <summary>
    ''' Elements of RespuestaConsultaCobrosType come after this one, since subclass members follow
    ''' base members.
    ''' </summary>
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class
End Namespace
