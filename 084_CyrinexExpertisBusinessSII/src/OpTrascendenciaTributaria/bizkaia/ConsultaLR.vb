' Describes, as classes that XmlSerializer can read and write, a query request over
' insurance-operation records. LRConsultaLROperacionesSegurosType wraps a filter. That filter
' holds a counterpart, a submission-date range, an operation key and a modified marker, each of
' the last two with a Specified flag, plus a pagination key. Callers build this object graph, set
' each Specified flag together with the value it guards, and pass the root to XmlSerializer. Any
' reference member left Nothing produces no element. The filter types sit in the ConsultaLR
' namespace, while the counterpart and date-range types sit in the SuministroInformacion
' namespace, so their children are qualified differently.
Namespace OpTrascendenciaTributaria.bizkaia

    ''' <summary>
    ''' The request class adds only the filter to what it inherits from ConsultaInformacion.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Leaving this Nothing drops the whole FiltroConsulta element from the serialized request.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Derives from RegistroSii, so it also carries PeriodoLiquidacion. RegistroSii lists it in
    ''' XmlInclude, so it can sit in a RegistroSii-typed member and is written with an xsi:type that
    ''' names it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosType
        Inherits Bizkaia.RegistroSii

        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Reaches the XML only while ClaveOperacionSpecified is True. Assigning a value here alone
        ''' leaves the element out.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' The pagination key types its Contraparte as PersonaFisicaJuridicaType, not the
        ''' ContraparteConsultaType used by the filter's own Contraparte, so a counterpart can't be
        ''' copied between them without conversion.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the document. XmlSerializer finds it through the
        ''' Specified naming convention, checks it before writing ClaveOperacion, and sets it to
        ''' True when a parsed document contains that element.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' The same convention applies to OperacionModificada. If a filter gets OperacionModificada
        ''' assigned but this flag stays at its default of False, it serializes without the element.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' LRFiltroAgenciasViajesType and LRFiltroCobrosMetalicoType use this counterpart type as well,
    ''' so a change here reaches all three filters.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class ContraparteConsultaType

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
        ''' The runtime type of the value decides the element name: a String is written as NIF, an
        ''' IDOtroType as IDOtro, and Nothing writes neither. Any other type makes XmlSerializer
        ''' fail. On reading, whichever of the two elements appears decides what Item holds.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         Global.System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Desde and Hasta are plain strings written exactly as given. Any date format the schema
        ''' expects must come from the caller, and nothing here checks that Desde comes before
        ''' Hasta.
        ''' </summary>
        Private desdeField As String

        Private hastaField As String

        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType marks this as an inline element type in the schema, so it has no named type to
    ''' use as an xsi:type of its own.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

End Namespace
