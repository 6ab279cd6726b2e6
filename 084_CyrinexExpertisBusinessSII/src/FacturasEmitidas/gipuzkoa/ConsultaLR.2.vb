' Defines six request classes that XmlSerializer turns into query messages. Each one reuses the
' common query data it inherits from ConsultaInformacion and adds a single FiltroConsulta
' property. That property has a different declared type in each class, so a filter built for one
' register cannot be assigned to another at compile time. The properties store values and do no
' checking. A caller builds a filter, assigns it, and passes the request to the serializer, which
' writes the inherited members before FiltroConsulta.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace FacturasEmitidas.gipuzkoa
    ''' <summary>
    ''' Query request for one register. Each class in this file pairs what it inherits from
    ''' ConsultaInformacion with that register's own filter type. All are qualified with the
    ''' ConsultaLR.xsd namespace, which is separate from SuministroLR.xsd.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' A Nothing filter leaves FiltroConsulta out of the request entirely rather than sending
        ''' an empty filter element.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        ''' <summary>
        ''' No XmlElement attribute is present, so the serializer names the element after the
        ''' property, and renaming the property changes the XML that is sent.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                ' Returns the stored reference itself, so changes made to the returned filter
                ' appear in the next serialization.
                Return Me.filtroConsultaField
            End Get
            Set
                ' No validation happens here, and a partly filled filter is written exactly as it
                ' stands.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The XmlType namespace places this type in the same schema namespace as its siblings, so
    ''' changing it in one class only would put this request apart from the rest.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' This is the only data this class adds. Binary serialization, enabled by the Serializable
        ''' attribute, copies this field, while XmlSerializer reads the public property instead.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType

        ''' <summary>
        ''' The declared type is LRFiltroBienInversionType, singular while the class name is plural,
        ''' so use that exact name when building the filter.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' Assigning Nothing clears the filter, and the next serialized request carries no
                ' FiltroConsulta element.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these accessors, so set breakpoints in the
    ''' calling code instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Starts as Nothing because no constructor sets it.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        ''' <summary>
        ''' The element name FiltroConsulta is the same in every sibling class, so the enclosing
        ''' request type is what tells them apart.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same shape as the other queries. Only the filter type, LRFiltroDetOperIntracomunitariasType,
    ''' differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        ''' <summary>
        ''' Only an LRFiltroDetOperIntracomunitariasType instance, or a subclass of it, can be
        ''' assigned here.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' The value is stored without being copied, so later edits to the caller's object
                ' affect this request.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The filter for issued invoices is its own type, LRFiltroEmitidasType. It is not shared with
    ''' the received-invoice query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroEmitidasType

        ''' <summary>
        ''' This property carries the filter for issued invoices, and its type must not be swapped
        ''' with the received-invoice filter.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' Assigning replaces any earlier filter, and only the last value assigned is
                ' serialized.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Typed LRFiltroRecibidasType, a different declared type from the issued-invoice filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroRecibidasType

        ''' <summary>
        ''' Uses the same pattern as the issued-invoice request, but the declared type differs.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' Nothing here compares or checks the value, so a caller that needs a filter must
                ' make sure one is set before serializing.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace
