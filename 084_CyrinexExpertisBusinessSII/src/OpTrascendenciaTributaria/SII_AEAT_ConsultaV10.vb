' Declares XML-serializable data classes for building SII query filters and reading query
' responses. Each class is mapped by XmlTypeAttribute to one of three schema namespaces:
' ConsultaLR, RespuestaConsultaLR or SuministroInformacion. None of the shown properties does more
' than store and return a private backing field, so System.Xml.Serialization does all the work of
' turning the object graph into XML and back. The LRFiltro classes inherit RegistroSii, whose
' inherited PeriodoLiquidacion is written ahead of their own elements. Optional value elements use
' the serializer's Specified convention, so a caller must set the value and its flag together.
' Option Strict Off lets the Object-typed Item properties take any value without a cast.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Backing array for the response records. It is Nothing on a newly constructed instance,
        ''' so code that builds or inspects a response must allow for a missing array before
        ''' iterating.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
        
        ''' <summary>
        ''' With XmlElementAttribute and no XmlArray wrapper, the serializer writes each array entry
        ''' as its own sibling RegistroRespuestaConsultaLRFacturasRecibidas element directly inside
        ''' the response. When reading, it gathers every such sibling back into one array. A Nothing
        ''' array writes no elements at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                ' Returns the stored array reference itself, so a caller that changes an entry
                ' changes this response object too.
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set
                ' Stores the caller's array as given, with no copy, length check or null check;
                ' entries that are Nothing are simply skipped by the serializer.
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Holds the RegistroRespuestaConsultaEmitidasType entries of a response. It has the same
        ''' shape as the Recibidas class above but a different element type, so code that handles
        ''' both must branch on the concrete response class.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' Each entry becomes a separate RegistroRespuestaConsultaLRFacturasEmitidas element with
        ''' no enclosing list element. Renaming the string here would stop the serializer from
        ''' matching the elements in incoming XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                ' Hands back the live array; resizing requires assigning a new array through the
                ' setter, because VB arrays cannot grow in place.
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set
                ' Replaces the whole array reference in one step; earlier references held by
                ' callers keep pointing at the old array.
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' The only member declared in this shown part of the class, next to whatever
        ''' ConsultaInformacion contributes. Without an XmlElementAttribute, the element takes the
        ''' property name FiltroConsultaInmueblesAdicionales.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
        
        ''' <summary>
        ''' Leaving this Nothing makes the serializer omit the filter element, because reference
        ''' members that are null are not written unless marked nullable.
        ''' </summary>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter object for the ConsultaPagos request. Its shape matches the other
        ''' ConsultaInformacion subclasses here, which differ only in the filter type they carry.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType
        
        ''' <summary>
        ''' The element name FiltroConsultaPagos comes straight from this property name, so renaming
        ''' the property changes the XML the request produces.
        ''' </summary>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter object for the ConsultaCobros request. Nothing means the request carries no
        ''' filter element.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType
        
        ''' <summary>
        ''' Element name FiltroConsultaCobros is taken from the property name; renaming the property
        ''' changes the wire format.
        ''' </summary>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter for the LRConsultaLROperacionesSegurosType request. Its element name is
        ''' FiltroConsulta, unlike the longer names used by the sibling request classes above.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType
        
        ''' <summary>
        ''' Assigning an LRFiltroOperacionesSegurosType here also carries its inherited
        ''' PeriodoLiquidacion, which is written first inside the FiltroConsulta element.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Optional counterparty filter; Nothing leaves the Contraparte element out of the request.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        ''' <summary>
        ''' Value of the optional ClaveOperacion element. It is written only when
        ''' claveOperacionFieldSpecified is True.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Starts as False, so ClaveOperacion is left out of a new filter until a caller sets
        ''' ClaveOperacionSpecified.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional date-range filter; see RangoFechaPresentacionType for the Desde and Hasta
        ''' strings.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Value of the optional OperacionModificada element, gated by
        ''' operacionModificadaFieldSpecified in the same way as ClaveOperacion.
        ''' </summary>
        Private operacionModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Defaults to False, so OperacionModificada is omitted from a new filter.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paging key object. Nothing leaves ClavePaginacion out of the request.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
        
        ''' <summary>
        ''' Properties are serialized in declaration order after the inherited PeriodoLiquidacion.
        ''' Moving this or any later property would reorder the elements in the request XML.
        ''' </summary>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Assigning a value here does not set ClaveOperacionSpecified. If only this property is
        ''' set, the request goes out without ClaveOperacion.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnoreAttribute keeps the flag from being written as an element. The serializer still
        ''' finds the flag by its name (ClaveOperacion plus Specified), reads it when writing, and
        ''' sets it to True when the element appears in input.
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
        
        ''' <summary>
        ''' Nothing omits the FechaPresentacion element from the request.
        ''' </summary>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like ClaveOperacion, a value set here is written only when OperacionModificadaSpecified
        ''' is True.
        ''' </summary>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                Me.operacionModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The flag is matched to OperacionModificada by its name. Renaming either property without
        ''' the other breaks the pairing, and the element would then always be written.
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
        
        ''' <summary>
        ''' The last element of the filter, written after all of the filters above it.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class ContraparteConsultaType
        
        ''' <summary>
        ''' Optional free-text name written as NombreRazon; Nothing omits it.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds either a String or an IDOtroType. The declared type is Object so that the choice
        ''' below can be expressed.
        ''' </summary>
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XML choice: the serializer picks the element name from the runtime type of Item. A
        ''' String is written as NIF and an IDOtroType as IDOtro. Any other type makes serialization
        ''' fail with an InvalidOperationException. On reading, whichever element arrives sets Item
        ''' to the matching type, so callers test it with TypeOf.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                ' Callers get back an Object and must test or cast it before using it as a String
                ' or an IDOtroType.
                Return Me.itemField
            End Get
            Set
                ' With Option Strict Off, any value compiles here; a wrong type is only caught
                ' when the object is serialized.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class RangoFechaPresentacionType
        
        ''' <summary>
        ''' Lower bound of the range, kept as a String. The serializer writes it exactly as given
        ''' with no date formatting, so the caller must supply the text in the schema's format.
        ''' </summary>
        Private desdeField As String
        
        ''' <summary>
        ''' Upper bound, also written verbatim. Nothing here checks that Hasta is not earlier than
        ''' Desde.
        ''' </summary>
        Private hastaField As String
        
        ''' <summary>
        ''' Desde is written before Hasta because of declaration order.
        ''' </summary>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing omits the Hasta element and leaves only the Desde bound.
        ''' </summary>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
        "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
        
        ''' <summary>
        ''' The class maps an anonymous schema type, so it has no type name in XML and appears only
        ''' as the ClavePaginacion element of LRFiltroOperacionesSegurosType. Its Contraparte uses
        ''' PersonaFisicaJuridicaType rather than the filter's ContraparteConsultaType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Unlike the filter's ClaveOperacion, this member has no Specified flag, so the serializer
        ''' always writes it, using the type's default when no value was assigned.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Written before ClaveOperacion inside the paging key; Nothing omits it.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because this is always written, setting ClavePaginacion on the filter also sends this
        ''' value, even when only Contraparte was filled in.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
    Partial Public Class RegistroSii
        
        ''' <summary>
        ''' Shared by every LRFiltro class in this file and by the other types listed in
        ''' XmlIncludeAttribute. Those includes let the serializer recognize a concrete subclass
        ''' held in a RegistroSii-typed member and mark it with xsi:type. Being a base-class member,
        ''' PeriodoLiquidacion is serialized before any subclass element and takes RegistroSii's
        ''' SuministroInformacion namespace.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
        
        ''' <summary>
        ''' Nothing omits PeriodoLiquidacion, and with it the Ejercicio and Periodo it would carry.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
        "aciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class RegistroSiiPeriodoLiquidacion
        
        ''' <summary>
        ''' Kept as a String, so the serializer writes it without numeric formatting or range
        ''' checks.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Periodo has no Specified flag here, so it is always written once PeriodoLiquidacion
        ''' exists.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        ''' <summary>
        ''' Ejercicio precedes Periodo in the XML because of declaration order.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If no value is assigned, the type's default is what gets serialized.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Counterparty filter of the LRFiltroAgenciasViajesType query; same type as in the other
        ''' filters, so the NIF or IDOtro choice applies here too.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        ''' <summary>
        ''' Optional date range; Nothing omits FechaPresentacion.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Value of RegistroModificado, written only while registroModificadoFieldSpecified is
        ''' True.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' False by default, so a new filter omits RegistroModificado.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paging key for this filter, whose anonymous type carries only a Contraparte.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
        
        ''' <summary>
        ''' Elements follow declaration order after PeriodoLiquidacion: Contraparte,
        ''' FechaPresentacion, RegistroModificado, ClavePaginacion.
        ''' </summary>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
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
        
        ''' <summary>
        ''' Setting this alone is not enough; RegistroModificadoSpecified must also be True for the
        ''' element to appear.
        ''' </summary>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired by name with RegistroModificado and hidden from the XML by XmlIgnoreAttribute; on
        ''' reading, the serializer sets it when the element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing leaves paging out of the request.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
        "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion
        
        ''' <summary>
        ''' This anonymous type has a single member, so the paging key for this query consists of a
        ''' PersonaFisicaJuridicaType only.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Nothing leaves an empty ClavePaginacion element, since the only child is omitted.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Counterparty filter for LRFiltroCobrosMetalicoType, using the NIF or IDOtro choice of
        ''' ContraparteConsultaType.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Value of CobroModificado, gated by cobroModificadoFieldSpecified.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts False, so CobroModificado is not sent until the caller sets the flag.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paging key whose anonymous type holds a single Contraparte.
        ''' </summary>
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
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
        
        ''' <summary>
        ''' A value assigned here without setting CobroModificadoSpecified to True is silently
        ''' dropped from the XML.
        ''' </summary>
        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set
                Me.cobroModificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnoreAttribute keeps this Boolean out of the XML; its name ties it to
        ''' CobroModificado.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The paging element is written last in this filter.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
        "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
        
        ''' <summary>
        ''' Only member of this paging key, of type PersonaFisicaJuridicaType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Nothing produces an empty ClavePaginacion element.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Invoice identifier filter. Its type nests an issuer block plus the number and date
        ''' strings.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Value of FacturaModificada, written only when facturaModificadaFieldSpecified is True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' False by default, so FacturaModificada is omitted until flagged.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The paging key here is an IDFacturaComunitariaType rather than an anonymous nested class
        ''' as in the other filters.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Written first among this filter's own elements, after the inherited PeriodoLiquidacion.
        ''' </summary>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
        
        ''' <summary>
        ''' Requires FacturaModificadaSpecified to be True to appear in the request.
        ''' </summary>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from the XML and matched to FacturaModificada by name by the serializer.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declaration order places ClavePaginacion after FacturaModificada in the XML.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaConsulta1Type
        
        ''' <summary>
        ''' Issuer block, written first inside the invoice identifier.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
        
        ''' <summary>
        ''' Written as given, with no trimming or length check.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' A String, so the date is sent as exactly the text the caller supplies.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing omits NumSerieFacturaEmisor.
        ''' </summary>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written last in this type because of declaration order.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
        "aciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura
        
        ''' <summary>
        ''' Optional issuer name; Nothing omits NombreRazon.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds a String for NIF or an IDOtroType for IDOtro, as in ContraparteConsultaType.
        ''' </summary>
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The runtime type of Item picks the element: a String becomes NIF and an IDOtroType
        ''' becomes IDOtro. Any other type fails when the object is serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                ' Returns the raw Object; test it with TypeOf before casting.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroBienInversionType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Invoice identifier for LRFiltroBienInversionType, the same type used by
        ''' LRFiltroDetOperIntracomunitariasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Value of FacturaModificada, written only when facturaModificadaFieldSpecified is True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Defaults to False, so FacturaModificada is omitted.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Extra filter string that only this filter and ClavePaginacionBienType carry; written
        ''' verbatim.
        ''' </summary>
        Private identificacionBienField As String
        
        ''' <summary>
        ''' The paging key repeats the invoice identifier fields plus IdentificacionBien.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType
        
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
        
        ''' <summary>
        ''' Must be paired with FacturaModificadaSpecified set to True to reach the XML.
        ''' </summary>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Matched to FacturaModificada by name; XmlIgnoreAttribute keeps it out of the output.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written after FacturaModificada and before ClavePaginacion.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing leaves paging out of the request.
        ''' </summary>
        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionBienType
        
        ''' <summary>
        ''' Issuer block of the paging key. It is its own anonymous type, not
        ''' IDFacturaConsulta1TypeIDEmisorFactura, so values cannot be copied between the two
        ''' without mapping each member.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        ''' <summary>
        ''' The fourth paging component; together with the issuer, number and date it locates the
        ''' position the query continues from.
        ''' </summary>
        Private identificacionBienField As String
        
        ''' <summary>
        ''' Elements are written in declaration order: issuer, number, date, IdentificacionBien.
        ''' </summary>
        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Kept as a String and written exactly as supplied.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing omits IdentificacionBien from the paging key.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
        "aciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionBienTypeIDEmisorFactura
        
        ''' <summary>
        ''' Optional issuer name inside the paging key.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Either a String or an IDOtroType, chosen by the element attributes on Item.
        ''' </summary>
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A String is written as NIF and an IDOtroType as IDOtro. When reading, Item receives
        ''' whichever type matches the element found.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' Option Strict Off allows any value here; an unsupported type only fails when the
                ' object is serialized.
                Me.itemField = value
            End Set
        End Property
    End Class
    
End Namespace
