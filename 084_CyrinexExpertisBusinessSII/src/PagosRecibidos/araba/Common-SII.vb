' Holds XML-serializable records for submitting investment goods, received invoices and issued
' invoices, and for cancelling issued invoices. It also holds the consultation header and the root
' and intermediate classes of the query and response hierarchy. ConsultaInformacion is that root:
' it carries only Cabecera, and its XmlInclude list names every derived type a serializer must
' recognise when an instance is typed as the base. RespuestaConsultaFacturaPagosType and
' RespuestaConsultaInmueblesType sit between the root and the concrete payment and
' additional-property responses. Properties store and return their fields with no checks.
Option Compare Text

Imports System.Xml.Serialization

Namespace PagosRecibidos.araba

    ''' <summary>
    ''' Investment-good submission keyed by a community invoice id. Its child elements belong to the
    ''' SuministroLR schema namespace, not the ConsultaLR namespace used by the query filters.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' A single BienDeInversionType per record, not an array, so each investment good requires
        ''' its own LRBienesInversionType instance.
        ''' </summary>
        Private bienesInversionField As BienDeInversionType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.bienesInversionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Received-invoice submission: the identifying key and the invoice body travel together, with
    ''' IDFactura written first.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(ByVal value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Cancellation of an issued invoice. It carries only the invoice id and an optional external
    ''' reference, with no invoice body.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Optional free-text reference; when it is Nothing the element is omitted, but an empty
        ''' string is still written as an empty element.
        ''' </summary>
        Private refExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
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
    ''' Issued-invoice submission. XmlType sets no TypeName, so the lower-case "f" in the class name
    ''' also appears in the XML type name that is used with xsi:type.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Uses IDFacturaExpedidaType, a different type from the IDFacturaExpedidaBCType used by
        ''' cancellations and by responses.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private facturaExpedidaField As FacturaExpedidaType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set(ByVal value As FacturaExpedidaType)
                Me.facturaExpedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Consultation header that sits in the SuministroInformacion namespace and is shared by every
    ''' ConsultaInformacion subclass through Cabecera.
    ''' </summary>
    <Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSii

        ''' <summary>
        ''' Schema version element, written first in the header.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Holder the query is made for, typed as a single Spanish natural or legal person.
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
    ''' Each XmlInclude registers a subclass so that an XmlSerializer created for
    ''' ConsultaInformacion can write it with xsi:type and read it back. A new subclass that is
    ''' missing from this list fails with an InvalidOperationException when it is serialized through
    ''' the base type.
    ''' </summary>
    <Serializable(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class ConsultaInformacion

        ''' <summary>
        ''' Header inherited by every query and response; when left Nothing, no Cabecera element is
        ''' written.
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
    ''' Invoice-level part of the payments response. RespuestaConsultaPagosType is registered both
    ''' here and on ConsultaInformacion, so a serializer built for either class accepts it.
    ''' </summary>
    <Serializable(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Received-invoice name-based id, which is the same type as the ClavePaginacion of
        ''' LRFiltroRecibidasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Paging indicator of the response.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Outcome of the query.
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
    ''' Invoice-level part of the property responses; it registers
    ''' RespuestaConsultaInmueblesAdicionalesType for a serializer built on this class.
    ''' </summary>
    <Serializable(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Issued-invoice id; unlike the payment and collection responses, this class has no paging
        ''' indicator.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Query outcome, written after IDFactura.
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
End Namespace
