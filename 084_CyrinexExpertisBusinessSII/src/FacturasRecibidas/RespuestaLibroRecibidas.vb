' Defines six query request types, each extending ConsultaInformacion with one FiltroConsulta
' member whose type decides which kind of record the request asks for. The classes hold no logic.
' A caller fills the inherited members and the filter, then XmlSerializer writes the object as XML
' in the ConsultaLR.xsd namespace. XmlSerializer writes base-class members before derived ones, so
' the FiltroConsulta element always comes after everything inherited from ConsultaInformacion.
' DebuggerStepThrough makes the debugger skip these accessors, so breakpoints must go in the
' calling code.
Namespace FacturasRecibidas
    ''' <summary>
    ''' Query request in the ConsultaLR.xsd namespace. The FiltroConsulta element declared here is
    ''' written in this class's namespace, whatever namespace the members inherited from
    ''' ConsultaInformacion use.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' If this is left Nothing, the FiltroConsulta element is omitted from the request entirely
        ''' instead of being sent empty.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType

        ''' <summary>
        ''' No XmlElement attribute renames this property, so the element is written as
        ''' FiltroConsulta; renaming the property changes the XML sent. Both accessors must stay
        ''' public, because XmlSerializer reads the value when writing and uses the setter when
        ''' reading XML back.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' The value is stored without any check, so assigning Nothing clears a filter set
                ' earlier.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Same shape as LRConsultaBienesInversionType, with an LRFiltroAgenciasViajesType filter.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Starts as Nothing, because the class has no constructor of its own and a base
        ''' constructor cannot reach this private field.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        ''' <summary>
        ''' This property has the same name as its siblings but a different type. Code that builds
        ''' several kinds of query must therefore create the matching filter class for each one.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' The value is stored as given, with no check; the filter's own members decide
                ' what the request asks for.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Same shape as the other query classes, with an LRFiltroCobrosMetalicoType filter.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        ''' <summary>
        ''' Only the filter type differs from the sibling classes; the serialized element name stays
        ''' FiltroConsulta.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' Storing Nothing here removes the filter from the next serialized request.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Same shape as the other query classes, with an LRFiltroDetOperIntracomunitariasType filter.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        ''' <summary>
        ''' Reading this property before it is set returns Nothing, so callers that inspect the
        ''' filter must check for it.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' The setter is also what XmlSerializer calls when it reads a FiltroConsulta
                ' element back into this type.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Same shape as the other query classes, with an LRFiltroEmitidasType filter.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroEmitidasType

        ''' <summary>
        ''' The element is written in the ConsultaLR.xsd namespace declared on this class, like its
        ''' siblings.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' Plain storage: any object of the declared filter type is kept as given.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Same shape as the other query classes, with an LRFiltroRecibidasType filter.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroRecibidasType

        ''' <summary>
        ''' Serialization depends on this property staying public and read/write; a read-only
        ''' property would not round-trip through XmlSerializer.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' The value is held as given until it is replaced or the request is serialized.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
End Namespace
