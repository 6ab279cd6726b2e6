' Data classes for querying the SII ledgers: response shapes for ledger, property and collection
' queries; request wrappers that each carry one filter; and the insurance-operations filter with
' its paging key. The classes hold no logic of their own, and XmlSerializer reads and writes them,
' emitting a base class's elements before the derived class's own and recognising derived types
' through the XmlInclude lists on the base classes. A reference-typed member left as Nothing
' produces no element, and a value paired with a Specified flag is written only when that flag is
' True. Callers therefore control optional content purely by how they fill these objects. Option
' Strict Off permits implicit narrowing conversions, but only within this file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion
    
    ''' <summary>
    ''' XmlType places this response in the RespuestaConsultaLR schema namespace. XmlInclude lets a
    ''' member declared as this type hold a RespuestaConsultaInmueblesAdicionalesType; the
    ''' serializer then marks it with xsi:type and reads it back as the subclass.
    ''' DebuggerStepThrough makes the debugger skip over these accessors, as it does for every class
    ''' here that carries the attribute.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))>  _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' XmlSerializer maps the public property, not this field, so the element is named
        ''' IDFactura; renaming this field changes nothing on the wire, while renaming the property
        ''' renames the element.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' The result block is written after IDFactura, following property order. It also comes
        ''' before any records added by RespuestaConsultaInmueblesAdicionalesType, because inherited
        ''' elements are emitted first.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                ' The stored reference is returned as is, so edits made through it change this
                ' response object directly.
                Return Me.iDFacturaField
            End Get
            Set
                ' No validation happens here; assigning Nothing is accepted and simply suppresses
                ' the IDFactura element on output.
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                ' Assigning Nothing drops the ResultadoConsulta element from output; nothing
                ' checks it.
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType
        
        ''' <summary>
        ''' Because XmlElement sits on an array, each item becomes its own
        ''' RegistroRespuestaConsultaInmueblesAdicionales sibling element with no wrapper. For
        ''' example, a three-item array writes three consecutive elements after the inherited
        ''' IDFactura and ResultadoConsulta. A Nothing or empty array writes none.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                ' The array itself is returned uncopied, so assigning into its slots edits this
                ' response; growing the list means building a new array and passing it to the
                ' setter.
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set
                ' Replaces the whole record list at once; the previous array is no longer
                ' referenced by this object.
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Uses the same IDFacturaExpedidaBCType as the property response, so one identifier object
        ''' can be placed in either response family.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Sits between IDFactura and ResultadoConsulta in output because of declaration order;
        ''' reordering these properties changes the element sequence the schema expects.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' This result block is inherited by RespuestaConsultaCobrosType and is written before that
        ''' class's own records and ClavePaginacion.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                ' Accepts Nothing without complaint, which omits IDFactura from the serialized
                ' response.
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                ' Assigning Nothing removes IndicadorPaginacion from the output.
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                ' No check links this value to the paging indicator or to the record count in the
                ' subclass.
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType
        
        ''' <summary>
        ''' Each array item becomes a repeated RegistroRespuestaConsultaCobros element, placed after
        ''' the three inherited elements. A Nothing array emits no record elements at all.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' As a Double this key cannot be Nothing, so it starts at 0, and whether it appears in XML
        ''' is decided by clavePaginacionFieldSpecified rather than by its value.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' XmlSerializer honours this flag by the Specified naming convention. When it is False,
        ''' ClavePaginacion is skipped even if non-zero; for example, ClavePaginacion = 15 with this
        ''' flag False writes no element. When reading, the serializer sets the flag True if the
        ''' element is present.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                ' The caller receives the live array, not a copy.
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                ' Reading this gives 0 both when the element was absent and when it really held
                ' zero; check ClavePaginacionSpecified to tell the two apart.
                Return Me.clavePaginacionField
            End Get
            Set
                ' Setting the number does not raise the flag; callers must also set
                ' ClavePaginacionSpecified to True, or the value is silently left out of the XML.
                Me.clavePaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself off the wire; it exists only to steer the
                ' serializer.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                ' Setting True while ClavePaginacion is still 0 makes the serializer write an
                ' explicit zero.
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' This uses the anonymous nested class below. It is a separate type from
        ''' RegistroSiiPeriodoLiquidacion despite carrying the same Ejercicio and Periodo, so values
        ''' must be copied member by member between the two rather than assigned.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Every ledger response deriving from this class inherits this indicator and writes it
        ''' after PeriodoLiquidacion.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' In each subclass's output, these three inherited elements precede that subclass's own
        ''' record list.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                ' Assigning Nothing omits PeriodoLiquidacion entirely; no default period is filled
                ' in.
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                ' No check ties this indicator to the number of records the subclass holds.
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                ' Accepts Nothing, which leaves ResultadoConsulta out of the XML.
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/interne"& _ 
        "t/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' AnonymousType means this class maps to the inline complex type of the PeriodoLiquidacion
        ''' element, not to a named schema type. Ejercicio is a String, so no numeric or range check
        ''' happens here, and the text is written verbatim.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Unlike ClavePaginacion, this member has no Specified companion, so its presence cannot
        ''' be switched off by a flag.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                ' Any string is accepted, including Nothing, which drops the Ejercicio element.
                Me.ejercicioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' The XML element name carries "LR" while the item type name does not, so the name on the
        ''' wire comes from this attribute, not from the class name.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set
                ' Replaces the whole record list; records appear after the three inherited base
                ' elements when serialized.
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Records are written as repeated RegistroRespuestaConsultaLRAgenciasViajes elements
        ''' without a wrapper, following the inherited period, paging and result elements.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                ' Returns the live array; edits to its slots affect this response.
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Each item becomes one RegistroRespuestaConsultaLRCobrosMetalico element, and a Nothing
        ''' array leaves the response with only its inherited elements.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set
                ' Assigning an empty array and assigning Nothing both produce no record elements
                ' on output.
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Each item is emitted as a RegistroRespuestaConsultaLRDetOperIntracomunitarias element
        ''' after the inherited PeriodoLiquidacion, IndicadorPaginacion and ResultadoConsulta.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set
                ' The array reference is stored as given, with no copy or check on its items.
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' The element name is RegistroRespuestaConsultaLRBienesInversion, while the item type is
        ''' RegistroRespuestaConsultaBienesType; the attribute decides the XML name.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set
                ' Replacing the array discards the previous list reference held by this response.
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Each item is one RegistroRespuestaConsultaLRFacturasRecibidas element, listed after the
        ''' inherited base elements.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                ' The stored array is returned directly, so callers share it with this object.
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Each item is written as one RegistroRespuestaConsultaLRFacturasEmitidas element, with no
        ''' surrounding container element.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set
                ' Nothing or an empty array yields a response holding only the inherited elements.
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' This request lives in the ConsultaLR schema namespace, unlike the responses above. The
        ''' filter is its only own member, and leaving it Nothing writes no
        ''' FiltroConsultaInmueblesAdicionales element.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
        
        '''<remarks/>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set
                ' No validation is done; the filter object is stored by reference.
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' The single filter for this request, emitted as FiltroConsultaPagos after any inherited
        ''' content; Nothing omits it.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType
        
        '''<remarks/>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set
                ' The filter object is stored by reference, so later edits to it still show when
                ' serializing.
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' The single filter for this request, emitted as FiltroConsultaCobros; Nothing leaves the
        ''' request without a filter element.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType
        
        '''<remarks/>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                ' The caller's LRFiltroCobrosType instance is stored without copying.
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' The property is named FiltroConsulta, so that is the element name, even though its type
        ''' is the LRFiltroOperacionesSegurosType defined next.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                ' Nothing removes the FiltroConsulta element from the request.
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Inherits PeriodoLiquidacion from RegistroSii, so the period is written before this
        ''' Contraparte and the other filter members. This Contraparte holds a name plus either NIF
        ''' or IDOtro.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        ''' <summary>
        ''' This value is written only when claveOperacionFieldSpecified is True, so setting it
        ''' alone does not add it to the filter.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' This presence flag works like ClavePaginacionSpecified: it is False by default, which
        ''' keeps ClaveOperacion out of the XML until a caller sets it True.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' A date range filter; Nothing omits FechaPresentacion.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Gated by operacionModificadaFieldSpecified, so an assigned value is dropped unless that
        ''' flag is True.
        ''' </summary>
        Private operacionModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' False by default; the serializer sets it True when OperacionModificada is read from XML.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the anonymous nested class below, whose Contraparte is a PersonaFisicaJuridicaType
        ''' rather than this filter's ContraparteConsultaType, so one counterparty object cannot
        ''' fill both.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
        
        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                ' Setting this does not set ClaveOperacionSpecified; both must be set for the
                ' filter value to be sent.
                Me.claveOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                ' XmlIgnore on this property keeps the flag from being serialized as an element.
                Return Me.claveOperacionFieldSpecified
            End Get
            Set
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                ' The value is only sent when OperacionModificadaSpecified is also True.
                Me.operacionModificadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                ' Nothing omits the ClavePaginacion element, which is the last element of the
                ' filter.
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class ContraparteConsultaType
        
        ''' <summary>
        ''' NombreRazon is a plain String with no length or content check; Nothing omits the
        ''' element.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' The choice slot is typed Object, and the runtime type picks the element: a String is
        ''' written as NIF and an IDOtroType as IDOtro. When reading, whichever of the two elements
        ''' appears fills this slot with the matching type.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                ' Callers must test the returned value with TypeOf before casting, since it may be
                ' a String or an IDOtroType depending on the XML received.
                Return Me.itemField
            End Get
            Set
                ' Any object is accepted here, but a type other than String or IDOtroType makes
                ' XmlSerializer throw when the object is serialized.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class RangoFechaPresentacionType
        
        ''' <summary>
        ''' Both ends of the range are Strings, so no date parsing, format check or
        ''' Desde-not-after-Hasta check happens in this class.
        ''' </summary>
        Private desdeField As String
        
        ''' <summary>
        ''' Nothing omits Hasta, leaving only Desde in the range element.
        ''' </summary>
        Private hastaField As String
        
        '''<remarks/>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                ' The text is stored and later written exactly as given.
                Me.desdeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/interne"& _ 
        "t/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
        
        ''' <summary>
        ''' This is the anonymous inline type of the filter's ClavePaginacion element. Its
        ''' Contraparte uses PersonaFisicaJuridicaType, which is not the ContraparteConsultaType
        ''' used by the filter itself.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Unlike the filter's ClaveOperacion, this one has no Specified companion, so its emission
        ''' is not gated by a flag.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                ' Nothing drops Contraparte from the paging key element.
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
    Public Class RegistroSii
        
        ''' <summary>
        ''' Every RegistroSii subclass, including LRFiltroOperacionesSegurosType above, inherits
        ''' this period, and it is written before any subclass member. The XmlInclude list on this
        ''' class lets members typed RegistroSii carry any listed subclass, marked with xsi:type.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                ' Assigning Nothing omits PeriodoLiquidacion from every derived registro or filter
                ' that carries this instance.
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/interne"& _ 
        "t/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion
        
        ''' <summary>
        ''' This is the anonymous inline type for PeriodoLiquidacion in the SuministroInformacion
        ''' namespace. Ejercicio is stored as text with no numeric check.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' This period value has no Specified flag, so its presence cannot be toggled separately
        ''' from the PeriodoLiquidacion element.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                ' Any string, including Nothing, is accepted; Nothing drops the Ejercicio element.
                Me.ejercicioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                ' The value is stored as given, with no check against Ejercicio.
                Me.periodoField = value
            End Set
        End Property
    End Class
End Namespace
