' Models the request side of queries. Several wrappers derive from ConsultaInformacion and each
' adds a single filter property. LRFiltroOperacionesSegurosType derives from RegistroSii, so it
' inherits the settlement period. When XmlSerializer writes a request, base-class elements come
' first and the filter's elements follow property declaration order. An optional member is emitted
' only while its Specified flag is True, and a Nothing reference is omitted. The accessors only
' store values, so building a request the receiver accepts is left to the calling code.
Option Explicit On

Namespace OpIntracomunitarias.gipuzkoa
    
    ''' <summary>
    ''' Pairs the inherited ConsultaInformacion content with an additional filter element; a Nothing
    ''' filter leaves that element out entirely.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Written after every element inherited from ConsultaInformacion.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
        
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same wrapper pattern with a LRFiltroPagosType filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion
        
        Private filtroConsultaPagosField As LRFiltroPagosType
        
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same wrapper pattern with a LRFiltroCobrosType filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion
        
        Private filtroConsultaCobrosField As LRFiltroCobrosType
        
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query wrapper whose filter, declared below, derives from RegistroSii, so the serialized
    ''' filter starts with the inherited PeriodoLiquidacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroOperacionesSegurosType
        
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' After the inherited PeriodoLiquidacion, the elements are written in this order: Contraparte,
    ''' ClaveOperacion, FechaPresentacion, OperacionModificada, ClavePaginacion. Reordering the
    ''' properties changes the order in the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Uses the counterpart shape from the shared types, so either NIF or IDOtro appears inside
        ''' it, depending on what its Item holds.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Companion flag for ClaveOperacion. XmlSerializer writes ClaveOperacion only while this
        ''' is True and sets it True when it reads the element. Assigning ClaveOperacion alone does
        ''' not set the flag, so a caller who forgets it sends a filter without the key.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private operacionModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Same rule for OperacionModificada: the value goes out only while this flag is True,
        ''' whatever the field holds.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has no Specified flag; leaving it as Nothing omits the element.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore stops the flag from being written as an element of its own; the serializer
        ''' still links it to ClaveOperacion through the Specified name suffix.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                Me.operacionModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Renaming this property would break its link to OperacionModificada, because the
        ''' serializer matches the flag by name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous nested type for the filter's ClavePaginacion element, holding a counterpart and an
    ''' operation key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
        
        ''' <summary>
        ''' Typed as PersonaFisicaJuridicaType, not as the ContraparteConsultaType the filter's own
        ''' Contraparte uses, so the two values are not interchangeable by declaration.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Unlike the filter's ClaveOperacion, this has no Specified companion, so no flag controls
        ''' whether it appears.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class
    
End Namespace
