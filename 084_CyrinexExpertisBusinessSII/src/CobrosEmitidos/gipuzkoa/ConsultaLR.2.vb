' Holds the request-side query objects that XmlSerializer turns into XML for register queries.
' Each class extends ConsultaInformacion and adds exactly one filter property, so a caller picks
' the class for the register it wants to query, fills in the inherited query data and the filter,
' and serializes the object. The XmlType attribute on every class maps its content to the
' ConsultaLR.xsd namespace, and element names must match that schema for a round trip to work. No
' class validates anything: the setters only store what they are given, and each filter is written
' as a child element named after its property.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml
Imports System.Xml.Serialization

Namespace CobrosEmitidos.gipuzkoa

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Backing field for the filter. It stays Nothing until it is set, and the serializer then
        ''' leaves the element out of the XML rather than writing an empty one.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' A pass-through accessor with no checks. No XmlElement attribute renames it, so the XML
        ''' element is FiltroConsultaInmueblesAdicionales.
        ''' </summary>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class ConsultaPagosType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' The same one-filter pattern as above, here holding the payments filter for a
        ''' ConsultaPagosType request.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        ''' <summary>
        ''' The element name comes from the property name, so renaming this property changes the XML
        ''' that is produced.
        ''' </summary>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class ConsultaCobrosType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Holds the collections filter. ConsultaCobrosType differs from ConsultaPagosType only in
        ''' this filter type and its element name.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' From this class on, the property is called plain FiltroConsulta, so the XML element is
        ''' FiltroConsulta whichever filter it carries. Only the field type tells the registers
        ''' apart.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        ''' <summary>
        ''' There is no validation: a Nothing value simply drops FiltroConsulta from the serialized
        ''' request.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaAgenciasViajesType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Holds the travel-agency register filter. Storage and serialization work the same way as
        ''' for the other FiltroConsulta fields.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaCobrosMetalicoType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Holds the cash-collection register filter. The setter assigns the value as given,
        ''' without any check.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaDetOperIntracomunitariasType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Holds the filter for detailed intra-community operations, under the same FiltroConsulta
        ''' element name.
        ''' </summary>
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaBienesInversionType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Holds the investment-goods filter. The class name says BienesInversion while the filter
        ''' type says BienInversion, so searches for one spelling miss the other.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType

        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroBienInversionType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaEmitidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Holds the issued-invoices filter. The setter stores the value without checking it.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType

        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroEmitidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    <Serializable(), _
    DebuggerStepThrough(), _
    DesignerCategory("code"), _
    System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
    XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaRecibidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' Holds the received-invoices filter, the last of the FiltroConsulta variants in this
        ''' namespace.
        ''' </summary>
        Private filtroConsultaField As LRFiltroRecibidasType

        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroRecibidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace
