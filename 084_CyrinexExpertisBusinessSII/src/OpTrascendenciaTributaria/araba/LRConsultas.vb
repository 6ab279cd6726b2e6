' Defines six XML-serializable query types for the ConsultaLR schema. Each inherits its shared
' query content from ConsultaInformacion and adds one typed filter. A filter set through
' FiltroConsulta before serializing is written inside the query element. Elements are qualified by
' the namespace given in each XmlTypeAttribute. The classes share no state and need no call order.
Option Compare Text

Namespace OpTrascendenciaTributaria.araba

    ''' <summary>
    ''' Query for issued invoices. These query classes use the ConsultaLR namespace rather than the
    ''' SuministroLR namespace of the submission classes, so copying the attribute between the two
    ''' groups moves the elements into the other namespace.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Starts as Nothing. While it stays Nothing, XmlSerializer writes no FiltroConsulta
        ''' element, so a query without a filter carries only the inherited content.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType

        ''' <summary>
        ''' The element name comes from the property name, so renaming FiltroConsulta renames the
        ''' element in every query class that follows this pattern.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                ' Returns the stored reference itself, so changes made through the returned filter
                ' appear the next time this query is serialized.
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroEmitidasType)
                ' Accepts Nothing, which clears the filter and drops its element from the output.
                ' The filter's contents are not checked.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Each query class below holds exactly one filter, always under the same FiltroConsulta
    ''' element name, and differs only in the filter's type.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' SerializableAttribute makes binary serialization store this private field rather than
        ''' the property, so renaming the field changes that format but not the XML.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        ''' <summary>
        ''' No XmlElementAttribute is applied, so the element takes its name and position from this
        ''' property, after the inherited elements.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' XmlTypeAttribute gives no TypeName, so the XML type name is the class name itself,
    ''' LRConsultaAgenciasViajesType.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Holds the travel-agency filter; replacing it with a filter of another type does not
        ''' compile, which ties each query class to one filter kind.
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

    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The filter type is named LRFiltroBienInversionType, singular, unlike this class's name,
        ''' so search for that exact name when changing it.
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

    ''' <summary>
    ''' DebuggerStepThroughAttribute makes stepping in the debugger pass over these accessors
    ''' instead of entering them.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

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

    ''' <summary>
    ''' Every element of this query outside FiltroConsulta comes from ConsultaInformacion.
    ''' </summary>
    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroRecibidasType

        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroRecibidasType)
                ' Setting the filter leaves the inherited query fields untouched, because the two
                ' parts are stored separately.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace
