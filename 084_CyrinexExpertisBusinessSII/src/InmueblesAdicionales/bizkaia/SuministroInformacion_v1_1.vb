' Declares the query header and the query response classes, all serializable with XmlSerializer.
' ConsultaInformacion is the common base and carries only the Cabecera header, made of
' IDVersionSii and Titular. Its XmlInclude list registers the request and response subclasses so
' they can be written or read through a ConsultaInformacion reference using xsi:type. Each
' response family is built in two steps: a per-invoice result class with IDFactura and
' ResultadoConsulta (plus IndicadorPaginacion for payments and collections), then a subclass that
' adds the repeated result rows. The base lives in the SuministroInformacion.xsd namespace and the
' responses in RespuestaConsultaLR.xsd, so one response document mixes elements from both
' namespaces.
Option Strict Off 
Option Explicit On


Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace InmueblesAdicionales.bizkaia
''' <summary>
''' Header object held by ConsultaInformacion.Cabecera. Neither member has a Specified flag, so each
''' is written whenever it holds a value, and a member set to Nothing is simply omitted.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
Public Class CabeceraConsultaSii

    Private iDVersionSiiField As VersionSiiType

    ''' <summary>
    ''' Same single-person type as EntidadSucedida in the supply records, so one builder can fill
    ''' both.
    ''' </summary>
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
''' XmlSerializer recognizes only the subclasses registered here. With them listed, a serializer
''' created for ConsultaInformacion can write any of them with an xsi:type attribute and read such
''' an element back as that subclass. Serializing an unregistered subclass through a base-typed
''' reference throws InvalidOperationException, so each new request or response subclass must be
''' added to this list.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaPagosType)), _
 System.Xml.Serialization.XmlInclude(GetType(LRConsultaRecibidasType)), _
 System.Xml.Serialization.XmlInclude(GetType(LRConsultaEmitidasType)), _
 System.Xml.Serialization.XmlInclude(GetType(LRConsultaBienesInversionType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType)), _
 System.Xml.Serialization.XmlInclude(GetType(LRConsultaCobrosMetalicoType)), _
 System.Xml.Serialization.XmlInclude(GetType(LRConsultaAgenciasViajesType)), _
 System.Xml.Serialization.XmlInclude(GetType(LRConsultaLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlInclude(GetType(ConsultaCobrosType)), _
 System.Xml.Serialization.XmlInclude(GetType(ConsultaPagosType)), _
 System.Xml.Serialization.XmlInclude(GetType(ConsultaInmueblesAdicionalesType)), _
 System.Xml.Serialization.XmlInclude(GetType(LRConsultaDetOperIntracomunitariasType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaCobrosType)), _
 System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
Public Class ConsultaInformacion

    ''' <summary>
    ''' This is the base class's only state. Every subclass inherits it, and the serializer writes
    ''' it before the subclass's own elements, in the SuministroInformacion.xsd namespace rather
    ''' than the subclass's.
    ''' </summary>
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
''' Per-invoice result for a payments query. IDFactura uses the received-invoice identifier type,
''' whereas RespuestaConsultaFacturaCobrosType uses the issued one. The extra XmlInclude lets a
''' serializer built directly for this type also handle RespuestaConsultaPagosType, not only a
''' serializer built for ConsultaInformacion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
Public Class RespuestaConsultaFacturaPagosType
    Inherits ConsultaInformacion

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
''' Adds the returned payment rows and a numeric pagination key to the per-invoice fields. In the
''' XML, the inherited Cabecera, IDFactura, IndicadorPaginacion and ResultadoConsulta come first,
''' followed by these members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaPagosType
    Inherits RespuestaConsultaFacturaPagosType

    ''' <summary>
    ''' Because XmlElement is applied to an array, each item becomes its own
    ''' RegistroRespuestaConsultaPagos element directly under the response, with no wrapping
    ''' element. A Nothing or empty array writes no rows, and after reading, this field can be
    ''' Nothing when the response carried no rows.
    ''' </summary>
    Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

    ''' <summary>
    ''' A Double cannot be Nothing, so a value of 0 cannot signal that the key is absent;
    ''' ClavePaginacionSpecified carries that information instead. For example, ClavePaginacion = 0
    ''' with the flag False writes no element, and with the flag True writes the element with value
    ''' 0. After reading, a False flag means the response had no key and the 0 here is only the
    ''' default.
    ''' </summary>
    Private clavePaginacionField As Double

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

    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As Double)
            Me.clavePaginacionField = value
        End Set
    End Property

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
''' Per-invoice result for the InmueblesAdicionales query, keyed by the issued-invoice identifier
''' type. Unlike the payments and collections results, it has no IndicadorPaginacion member, so only
''' IDFactura and ResultadoConsulta precede the rows added by the subclass.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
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


''' <summary>
''' Adds the rows to the per-invoice fields and needs no extra XmlInclude of its own. It is
''' registered both on ConsultaInformacion and on RespuestaConsultaInmueblesType, so serializers
''' built for either base can handle it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Public Class RespuestaConsultaInmueblesAdicionalesType
    Inherits RespuestaConsultaInmueblesType

    ''' <summary>
    ''' Each row is written as a separate RegistroRespuestaConsultaInmueblesAdicionales element with
    ''' no container element. After reading, this field can be Nothing when no rows were present.
    ''' </summary>
    Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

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
''' Collections counterpart of RespuestaConsultaFacturaPagosType, with the same three members in the
''' same order. IDFactura uses the issued-invoice identifier type, and the XmlInclude registers
''' RespuestaConsultaCobrosType for serializers built on this type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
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

End Namespace
