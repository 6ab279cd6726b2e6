' Defines XML-serializable data classes whose public read/write properties map one-to-one onto
' schema elements. Building an object graph and handing it to XmlSerializer yields the XML, and
' deserializing fills the same graph back. The LRFiltro classes belong to the ConsultaLR schema
' namespace and the LR and LRBaja classes to the SuministroLR namespace, while the identifier and
' key classes they nest belong to the SuministroInformacion namespace. Optional elements are
' switched on by companion Specified flags, and two emitter classes use one Object property whose
' runtime type picks the element name. Every property only wraps its field, with no validation, so
' every value the service receives is exactly what the caller assigned.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion
    
    ''' <summary>
    ''' Filter class in the ConsultaLR namespace. Deriving from RegistroSii lets code hold and pass
    ''' any of these classes through that base type. XmlSerializer names each element after its
    ''' property, since no property carries an element name of its own, so renaming a property
    ''' renames the element on the wire. Elements are written in declaration order, so reordering
    ''' properties changes the emitted sequence. A property left as Nothing is omitted from the
    ''' output.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Uses ContraparteConsultaType, while the pagination key below carries its Contraparte as
        ''' PersonaFisicaJuridicaType, so a value cannot be copied between the two without
        ''' conversion.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private registroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts as False, so RegistroModificado stays out of the XML even after it is assigned,
        ''' until this flag is also set.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Typed as the nested class declared right after this one, so only that class fits here,
        ''' not the key types used by the other filters.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
        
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
        
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still reads it by naming
        ''' convention: RegistroModificado is written only when this is True, and on deserialization
        ''' the flag becomes True when the element was present. For example, setting
        ''' RegistroModificado but leaving this False sends a filter with no RegistroModificado
        ''' element at all.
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
        
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' AnonymousType makes the serializer treat this class as the inline content of its parent's
    ''' ClavePaginacion element rather than as a named schema type. Only a Contraparte element nests
    ''' inside it. LRFiltroCobrosMetalicoTypeClavePaginacion has the same shape but is a separate
    ''' class, so instances are not assignable between the two filters.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion
        
        ''' <summary>
        ''' Written as a Contraparte child inside ClavePaginacion. When it is Nothing,
        ''' ClavePaginacion is written with no children.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as LRFiltroAgenciasViajesType, with the optional member named CobroModificado
    ''' instead of RegistroModificado. That name is also the emitted element name, so code filling
    ''' both filters cannot share a property name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es"& _ 
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii
        
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private cobroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts as False, so CobroModificado is left out until this is set.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean
        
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
        
        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set
                Me.cobroModificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CobroModificado is serialized only while this is True. Reading XML that contains
        ''' CobroModificado sets it to True, so a round-trip keeps the element.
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
        
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous inline type for the ClavePaginacion element of LRFiltroCobrosMetalicoType. Its
    ''' members match LRFiltroAgenciasViajesTypeClavePaginacion, but the two classes cannot be
    ''' substituted for each other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/"& _ 
        "es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Differs from the two filters above: it selects by IDFactura instead of Contraparte. Its
    ''' ClavePaginacion is the named type IDFacturaComunitariaType, the same type that
    ''' LROperacionIntracomunitariaType, LRBajaOperacionIntracomunitariaType and
    ''' LRBajaBienesInversionType use for IDFactura, so one instance of that class fits either
    ''' place.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es"& _ 
        "/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' IDFacturaConsulta1Type carries an IDEmisorFactura block in addition to series number and
        ''' date, unlike IDFacturaConsulta2Type used by LRFiltroEmitidasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' False by default, which keeps FacturaModificada out of the request until it is set
        ''' explicitly.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        Private clavePaginacionField As IDFacturaComunitariaType
        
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
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates FacturaModificada in the usual serializer way: the element is written only when
        ''' this is True and is marked True on read when present.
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
        
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Named type in the SuministroInformacion namespace, nested by three filter classes as their
    ''' IDFactura element. Its three members are written in the order declared: IDEmisorFactura,
    ''' then NumSerieFacturaEmisor, then FechaExpedicionFacturaEmisor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi"& _ 
        "i/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta1Type
        
        ''' <summary>
        ''' Points to an anonymous nested class. ClavePaginacionBienTypeIDEmisorFactura has
        ''' identical members but is a different class, so building a pagination key from this value
        ''' means copying NombreRazon and Item one by one.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Kept as String, so the serializer applies no date handling and writes the text exactly
        ''' as assigned. The caller must already have formatted the date the way the schema
        ''' requires.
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
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous inline type of IDFacturaConsulta1Type's IDEmisorFactura element. NombreRazon comes
    ''' first, followed by exactly one of the two element choices held in Item.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi"& _ 
        "i/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds either an IDOtroType or a String. The property attributes decide which XML element
        ''' each becomes.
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
        ''' The runtime type of the value picks the element: an IDOtroType instance is written as
        ''' IDOtro, a String as NIF. For example, assigning a String here yields a NIF element with
        ''' that text. Any other type makes serialization throw InvalidOperationException, and
        ''' Nothing writes neither element. On read, Item receives whichever element appears, so
        ''' callers test it with TypeOf before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filter in the ConsultaLR namespace shaped like LRFiltroDetOperIntracomunitariasType plus an
    ''' IdentificacionBien string. Its ClavePaginacion uses ClavePaginacionBienType, which repeats
    ''' IDFactura's three members and adds its own IdentificacionBien.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts as False, so FacturaModificada is omitted unless this is set.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain String sent as assigned and omitted when Nothing. It sits after FacturaModificada
        ''' in declaration order, which fixes its position in the output.
        ''' </summary>
        Private identificacionBienField As String
        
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
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' FacturaModificada appears in the XML only while this is True. Deserialization sets it
        ''' when the element is found.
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
        
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Named key type in the SuministroInformacion namespace that repeats the members of
    ''' IDFacturaConsulta1Type and appends IdentificacionBien. It does not inherit from that class,
    ''' so an existing IDFacturaConsulta1Type value must be copied member by member, including its
    ''' emitter block, into this class's own nested type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi"& _ 
        "i/fact/ws/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienType
        
        ''' <summary>
        ''' Typed as the anonymous class below, not as IDFacturaConsulta1TypeIDEmisorFactura, even
        ''' though both hold the same two members.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' String with no date conversion. The text is emitted verbatim, exactly as for
        ''' FechaExpedicionFacturaEmisor in IDFacturaConsulta1Type.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        ''' <summary>
        ''' Comes last in this key, after the three invoice members, so it serializes after them.
        ''' </summary>
        Private identificacionBienField As String
        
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
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
        
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous inline type for ClavePaginacionBienType's IDEmisorFactura element. It is a
    ''' separate class from IDFacturaConsulta1TypeIDEmisorFactura despite having identical members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi"& _ 
        "i/fact/ws/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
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
        ''' Element choice keyed on runtime type: IDOtroType becomes IDOtro and String becomes NIF.
        ''' Other types fail at serialization, and Nothing emits no choice element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filter with two independently optional members, FacturaModificada and EstadoCuadre, each
    ''' with its own Specified flag. FechaCuadre reuses RangoFechaPresentacionType, the same type as
    ''' FechaPresentacion, so one range object can be built the same way for either.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private fechaCuadreField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts as False, so FacturaModificada is left out until the caller sets this.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' False by default. EstadoCuadre is omitted until this is set, independently of
        ''' FacturaModificadaSpecified.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' ClavePaginacion here is IDFacturaRecibidaNombreBCType, unlike the key types used by the
        ''' other filters.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType
        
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
        
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set
                Me.fechaCuadreField = value
            End Set
        End Property
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' FacturaModificada is written only when this is True. Turning it on does not affect
        ''' EstadoCuadre.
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
        
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls EstadoCuadre alone. For example, EstadoCuadreSpecified True with
        ''' FacturaModificadaSpecified False emits EstadoCuadre but no FacturaModificada element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The filter with the most members in this group: it adds Contraparte to the members of
    ''' LRFiltroRecibidasType. Its IDFactura is IDFacturaConsulta2Type, which has no emitter block,
    ''' and its key is IDFacturaExpedidaBCType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' IDFacturaConsulta2Type holds only series number and date. It is not interchangeable with
        ''' the IDFacturaConsulta1Type that the other filters use.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type
        
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private fechaCuadreField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Initially False, which suppresses FacturaModificada until set.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' Initially False, which suppresses EstadoCuadre until set.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        Private clavePaginacionField As IDFacturaExpedidaBCType
        
        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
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
        
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set
                Me.fechaCuadreField = value
            End Set
        End Property
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' FacturaModificada is serialized only while this is True and is set to True on read when
        ''' present.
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
        
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property
        
        ''' <summary>
        ''' EstadoCuadre is serialized only while this is True, separately from
        ''' FacturaModificadaSpecified.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Named type with just the series number and issue date strings. It has no IDEmisorFactura and
    ''' no relation to IDFacturaConsulta1Type, so values move between them field by field.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi"& _ 
        "i/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta2Type
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' String passed through unchanged; any date formatting must already be applied by the
        ''' caller.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record class in the SuministroLR namespace holding only IDFactura and RefExterna. It shares
    ''' its IDFacturaComunitariaType identifier with LROperacionIntracomunitariaType, so the same
    ''' identifier object can be placed in either record.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Optional String, emitted verbatim and left out when Nothing.
        ''' </summary>
        Private refExternaField As String
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record class in the SuministroLR namespace pairing an IDFacturaComunitariaType identifier
    ''' with a Contraparte and an OperacionIntracomunitaria block. Its three elements are emitted in
    ''' that order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Uses PersonaFisicaJuridicaType, the same type as the records below, rather than the
        ''' ContraparteConsultaType used by the filters.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record class with only Contraparte and ClaveOperacion. These are the first two members of
    ''' LROperacionesSegurosType and have the same types, so both values can be reused between the
    ''' two classes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Omitted from the XML when Nothing, since it is a reference type with no Specified flag.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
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
    
    ''' <summary>
    ''' Record class that extends the two members of LRBajaRegistroLROperacionesSegurosType with
    ''' ImporteTotal and an optional EntidadSucedida, emitted in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' String, not a number, so the class applies no numeric formatting: a value such as
        ''' "1234.50" goes out exactly as assigned. Converting from a Decimal in the required form
        ''' is the caller's job.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Reference-typed with no Specified flag, so it appears only when assigned and is simply
        ''' omitted when Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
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
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record class carrying a single Contraparte, the first member of LRCobrosMetalicoType with
    ''' the same type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same three members, types and order as LRAgenciasViajesType, but a distinct class, so
    ''' instances do not substitute for each other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Text emitted exactly as assigned, with no number conversion or rounding applied here.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Left out of the XML when Nothing, since no Specified flag governs it.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record class with only Contraparte, the same type that LRAgenciasViajesType uses as its
    ''' first member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record class: Contraparte, then ImporteTotal, then optional EntidadSucedida, mirroring
    ''' LRCobrosMetalicoType member for member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Amount as String, written verbatim; the caller supplies the formatted figure.
        ''' </summary>
        Private importeTotalField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record class in the SuministroLR namespace. Its IDFactura is IDFacturaComunitariaType, not
    ''' the IDFacturaConsulta1Type used by LRFiltroBienInversionType. It adds IdentificacionBien and
    ''' RefExterna, emitted after IDFactura in that order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ss"& _ 
        "ii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Plain String sent as assigned. Nothing omits the element.
        ''' </summary>
        Private identificacionBienField As String
        
        ''' <summary>
        ''' Optional String, the same member as in LRBajaOperacionIntracomunitariaType, written last
        ''' in this record.
        ''' </summary>
        Private refExternaField As String
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
    End Class
    
End Namespace
