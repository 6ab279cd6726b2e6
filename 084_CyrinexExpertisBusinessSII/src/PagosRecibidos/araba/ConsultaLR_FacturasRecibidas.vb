' Request bodies for the ConsultaLR query service, built for XmlSerializer: each class extends
' ConsultaInformacion with one filter object that picks the register and the criteria for the
' query. A caller creates an instance, fills the inherited members, assigns the filter and then
' serializes the object, and the XmlType namespace places every type in the ConsultaLR schema
' namespace. No class declares a constructor, so XmlSerializer uses the implicit public
' parameterless one when it reads a document back. Every filter field starts as Nothing and
' nothing here checks it, so choosing and filling the filter is left to the caller.
Namespace PagosRecibidos.araba
#Region "ConsultaLR"
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Each query type adds a single filter to the members inherited from ConsultaInformacion.
        ''' The inherited elements are written first and the filter last, which is the order the
        ''' schema sequence requires. A filter left Nothing is left out of the request entirely.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' The accessors do no checking: any value, including Nothing, is stored as given and the
        ''' last assignment wins, so assigning Nothing is how a filter is cleared.
        ''' </summary>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                ' A later assignment replaces the stored filter rather than merging into it, so
                ' the criteria from an earlier filter do not carry over.
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Same pattern as ConsultaInmueblesAdicionalesType, with the payments filter. Its element
        ''' name FiltroConsultaPagos comes from the property name, so renaming the property changes
        ''' the wire format.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        ''' <summary>
        ''' XmlSerializer reads and writes through this public property and not the private field,
        ''' so the field's name matters only to serializers driven by SerializableAttribute, which
        ''' store fields by name.
        ''' </summary>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                ' No validation runs here, so a payments filter with missing criteria is still
                ' serialized and any rejection comes from whoever checks the request.
                Me.filtroConsultaPagosField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Collections counterpart of ConsultaPagosType. Its element name is FiltroConsultaCobros.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        ''' <summary>
        ''' Pagos and Cobros look symmetric, but the two filter types are distinct, so a payments
        ''' filter cannot be assigned here and the compiler rejects the attempt.
        ''' </summary>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                ' Stored as given, like the other setters in these classes; nothing links this
                ' filter to the one on ConsultaPagosType.
                Me.filtroConsultaCobrosField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' From here on, each class exposes a FiltroConsulta property of a different filter type.
        ''' The element name is FiltroConsulta in every one, so the class alone decides which
        ''' register is queried.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        ''' <summary>
        ''' Each FiltroConsulta from here on is declared on its own class with its own type, so code
        ''' that sets filters for several registers has to name each concrete class.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                ' Accepts Nothing, and the request is then sent with only the inherited members.
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Holds the travel agencies filter, Nothing until assigned, and the property below returns
        ''' it unchanged.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        ''' <summary>
        ''' The class carries DebuggerStepThrough, so stepping into a call to this getter or setter
        ''' skips over it in the debugger.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Holds the cash collections filter and follows the same rules as the other filter fields:
        ''' default Nothing, no checks, last value wins.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        ''' <summary>
        ''' The property name, not the filter type, sets the element name, so this filter is written
        ''' as FiltroConsulta even though its type names cash collections.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Holds the filter for the intra-community operations detail query, Nothing until set.
        ''' </summary>
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        ''' <summary>
        ''' Reading this property before any assignment returns Nothing, so callers that fill the
        ''' filter's members must first assign a new filter.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The filter type is LRFiltroBienInversionType, singular, even though the class name uses
        ''' the plural.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType

        ''' <summary>
        ''' Only the property type carries the singular form, and the element is still named
        ''' FiltroConsulta, so this naming difference leaves the wire format unchanged.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroBienInversionType)
                ' Stored as given, with no link to the filters of the other query classes.
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Holds the issued-invoices filter; the class matches LRConsultaRecibidasType below member
        ''' for member, and only this filter type differs.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType

        ''' <summary>
        ''' Since the two invoice queries share their inherited members and the element name, the
        ''' class chosen together with its filter type is all that separates a query on issued
        ''' invoices from one on received invoices.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroEmitidasType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' These classes carry GeneratedCode. Keep hand-written members in a separate Partial file
        ''' so they stay apart from the generated properties.
        ''' </summary>
        Private filtroConsultaField As LRFiltroRecibidasType

        ''' <summary>
        ''' The received-invoices filter is read and written through this property alone; the getter
        ''' returns whatever the setter last stored, or Nothing.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroRecibidasType)
                ' No check runs here either, so assigning Nothing leaves a request that holds only
                ' the inherited members.
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class
#End Region

End Namespace
