' Defines plain data classes that XmlSerializer maps to and from XML. RegistroSii is a base class
' with one PeriodoLiquidacion element, and each class that derives from it adds its own elements;
' the classes that do not derive from it are nested element types referenced by the others. Every
' property only reads or writes its backing field, so nothing here validates, defaults, pads or
' formats a value, and dates and amounts held as String are written exactly as they were assigned.
' Boolean properties ending in Specified decide whether their paired element is written, and each
' Item property takes its element name from the runtime type of its value. The classes share no
' state and need no call order beyond setting properties before serializing.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.SqlExpressions
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Applications
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine


Namespace FacturasRecibidas.araba
      
    ''' <summary>
    ''' The XmlInclude entries register each listed subclass with XmlSerializer. An instance held
    ''' through a RegistroSii-typed member or root can then be written with an xsi:type attribute
    ''' naming the subclass, and read back as that subclass. A new subclass that is not added here
    ''' makes serialization throw an InvalidOperationException when it is reached through a
    ''' RegistroSii reference. Serializable permits runtime serialization of the fields, and
    ''' DebuggerStepThrough makes the debugger step over these accessors. XmlType places the type
    ''' name in the schema namespace given.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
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
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlType(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroSii
        
        ''' <summary>
        ''' This is the only element RegistroSii contributes. XmlSerializer writes base-class
        ''' members before those declared in a subclass, so PeriodoLiquidacion comes ahead of every
        ''' derived record's own elements. When it is Nothing the element is omitted, not written
        ''' empty.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
        
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' AnonymousType:=true marks this class as the inline content type of the PeriodoLiquidacion
    ''' element. XmlSerializer therefore never writes an xsi:type naming it, and it serves only as
    ''' the content of that element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion
        
        ''' <summary>
        ''' Ejercicio is held as text, so any width or leading zeros the schema expects must already
        ''' be in the string. Nothing here checks or pads it.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Periodo has no PeriodoSpecified companion, so no flag suppresses it. Whether it is
        ''' written depends only on its own value.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Derives from RegistroSii, so its XML carries the inherited PeriodoLiquidacion before
    ''' Contraparte, FechaPresentacion, RegistroModificado and ClavePaginacion. Its XmlType
    ''' namespace differs from the base's, so the xsi:type written for an instance held through a
    ''' RegistroSii reference is qualified with this class's own namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii
        
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private registroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Backing flag for RegistroModificadoSpecified. It starts False, so RegistroModificado
        ''' stays out of the XML, even when it holds a value, until a caller sets the flag True.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean
        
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
        ''' XmlSerializer pairs a Boolean named after a member plus Specified with that member. When
        ''' serializing, it writes RegistroModificado only if this flag is True; when deserializing,
        ''' it sets the flag True if the element was present. XmlIgnore keeps the flag itself from
        ''' becoming an element. Example: if RegistroModificado is assigned but the flag is left
        ''' False, the element is absent from the output, and reading that output back leaves both
        ''' at their defaults.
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
        ''' ClavePaginacion has its own anonymous type holding only a Contraparte. That Contraparte
        ''' is typed PersonaFisicaJuridicaType, unlike the ContraparteConsultaType Contraparte
        ''' above, so a value of one cannot be assigned to the other.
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
    
    ''' <summary>
    ''' Anonymous content type of ClavePaginacion on LRFiltroAgenciasViajesType. It has the same
    ''' single-member shape as LRFiltroCobrosMetalicoTypeClavePaginacion but is a separate class, so
    ''' an instance of one cannot be used where the other is expected.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion
        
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
    ''' Same shape as LRFiltroAgenciasViajesType, except that its optional FacturaModificadaType
    ''' element is named CobroModificado and its ClavePaginacion has its own anonymous type. It is
    ''' listed in the RegistroSii XmlInclude set, so it can travel through a base-typed reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii
        
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private cobroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts False, so CobroModificado is left out of the XML until this flag is raised,
        ''' whatever CobroModificado holds.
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
        ''' XmlSerializer writes CobroModificado only while this is True, and sets it True on
        ''' reading when the element is present. XmlIgnore keeps the flag out of the XML.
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
        ''' ClavePaginacion is typed LRFiltroCobrosMetalicoTypeClavePaginacion, not the similarly
        ''' shaped class used by LRFiltroAgenciasViajesType.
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
    
    ''' <summary>
    ''' Anonymous content type of ClavePaginacion on LRFiltroCobrosMetalicoType; its one Contraparte
    ''' member is omitted from the XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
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
    ''' Takes an IDFacturaConsulta1Type in IDFactura instead of a Contraparte. Its ClavePaginacion
    ''' reuses IDFacturaComunitariaType, the same type that LROperacionIntracomunitariaType and
    ''' LRBajaOperacionIntracomunitariaType use for IDFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' This field shares its type with the IDFactura members of the two
        ''' IDFacturaComunitariaType-based classes below, so the same instance shape fits all three
        ''' places.
        ''' </summary>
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
        ''' Same Specified convention: FacturaModificada reaches the XML only while this is True,
        ''' and a read that finds the element sets it True.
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
    ''' Nested identifier type referenced by IDFactura on LRFiltroDetOperIntracomunitariasType,
    ''' LRFiltroBienInversionType and LRFiltroRecibidasType. All three of its members are reference
    ''' types, so any left Nothing is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta1Type
        
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' FechaExpedicionFacturaEmisor is a String, not a Date, so its text is written verbatim
        ''' and the caller owns its format.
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
    ''' Anonymous content type for IDEmisorFactura. NombreRazon and Item are independent properties,
    ''' so both, either or neither may be set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Item is typed Object because it holds one of two alternatives. Which XML element it
        ''' becomes is decided by the runtime type of the value stored here.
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
        ''' XmlSerializer maps a String value to an NIF element and an IDOtroType value to an IDOtro
        ''' element; Nothing writes neither. Any other runtime type, such as an Integer, makes
        ''' serialization throw an InvalidOperationException. On reading, whichever of the two
        ''' elements appears sets Item to a String or an IDOtroType, so callers must test the type
        ''' before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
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
    ''' Adds a String IdentificacionBien element to the IDFactura, FechaPresentacion and
    ''' FacturaModificada set it shares with LRFiltroDetOperIntracomunitariasType. Its
    ''' ClavePaginacion uses ClavePaginacionBienType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts False, so FacturaModificada is left out until a caller sets
        ''' FacturaModificadaSpecified True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        Private identificacionBienField As String
        
        ''' <summary>
        ''' ClavePaginacionBienType carries the same three members as IDFacturaConsulta1Type plus
        ''' IdentificacionBien, but with its own emitter type. An IDFacturaConsulta1Type instance
        ''' therefore cannot be assigned here directly and must be copied member by member.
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
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether FacturaModificada is written, and is set True on reading when that
        ''' element is present. XmlIgnore keeps the flag itself out of the XML.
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
    ''' Four optional members, each a reference type, so an unset member is simply absent from the
    ''' XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class ClavePaginacionBienType
        
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        ''' <summary>
        ''' This IdentificacionBien is separate from the one on LRFiltroBienInversionType; setting
        ''' one does not set the other.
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
    ''' Content type of IDEmisorFactura under ClavePaginacionBienType. It has the same members as
    ''' IDFacturaConsulta1TypeIDEmisorFactura but is a distinct class, so values must be copied
    ''' between the two, not assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
        ''' These attributes are listed in the reverse order of
        ''' IDFacturaConsulta1TypeIDEmisorFactura's, which does not change the mapping: a String
        ''' still becomes NIF and an IDOtroType becomes IDOtro. Any other type throws when
        ''' serialized.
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
    ''' Besides IDFactura and FechaPresentacion, this class offers FechaCuadre and an optional
    ''' EstadoCuadre. Its ClavePaginacion is an IDFacturaRecibidaNombreBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' FechaCuadre reuses RangoFechaPresentacionType, so it has the same shape as
        ''' FechaPresentacion while being written as its own element.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        Private facturaModificadaFieldSpecified As Boolean
        
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' Starts False, so EstadoCuadre is omitted from the XML until the flag is raised.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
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
        ''' FacturaModificada appears in the XML only while this is True, and the flag is
        ''' independent of EstadoCuadreSpecified.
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
        ''' EstadoCuadre follows the same rule: it is written only while this is True, and a read
        ''' that finds the element sets it True. Each of the two optional elements must be enabled
        ''' on its own.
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
        
        ''' <summary>
        ''' ClavePaginacion here is IDFacturaRecibidaNombreBCType, a different type from the
        ''' IDFacturaExpedidaBCType that LRFiltroEmitidasType uses.
        ''' </summary>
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
    ''' Unlike LRFiltroRecibidasType, IDFactura here is an IDFacturaConsulta2Type, which has no
    ''' IDEmisorFactura member, and a Contraparte element is also available. FechaCuadre,
    ''' EstadoCuadre and their Specified flags work the same way as there.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta2Type
        
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private fechaCuadreField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        Private facturaModificadaFieldSpecified As Boolean
        
        Private estadoCuadreField As EstadoCuadreType
        
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' ClavePaginacion is an IDFacturaExpedidaBCType, which cannot be exchanged with the
        ''' IDFacturaRecibidaNombreBCType of LRFiltroRecibidasType.
        ''' </summary>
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
        ''' Leaving this False drops FacturaModificada from the XML regardless of its value.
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
        ''' Leaving this False drops EstadoCuadre from the XML; deserializing sets it True only when
        ''' the element is present.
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
    ''' Holds only the series-number and date strings, with no IDEmisorFactura. Each is omitted when
    ''' Nothing and written verbatim otherwise.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaConsulta2Type
        
        Private numSerieFacturaEmisorField As String
        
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
    ''' Carries an IDFactura and a RefExterna string with no Specified flags. Both are reference
    ''' types, so either is dropped from the XML when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' RefExterna is free text passed through unchanged on both write and read.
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
    ''' Combines an IDFacturaComunitariaType with a PersonaFisicaJuridicaType Contraparte and an
    ''' OperacionIntracomunitariaType. It uses the same IDFactura type as
    ''' LRBajaOperacionIntracomunitariaType, so one IDFacturaComunitariaType value fits both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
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
    ''' Has the Contraparte and ClaveOperacion members of LROperacionesSegurosType but not
    ''' ImporteTotal or EntidadSucedida.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' ClaveOperacion has no Specified companion, so whether it is written depends only on its
        ''' own value.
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
    
    ''' <summary>
    ''' Adds ImporteTotal and EntidadSucedida to the Contraparte and ClaveOperacion pair also found
    ''' on LRBajaRegistroLROperacionesSegurosType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' ImporteTotal is a String, so the decimal separator and precision are whatever the caller
        ''' wrote. No numeric conversion happens on write or read, and the exact characters assigned
        ''' are emitted.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' EntidadSucedida uses PersonaFisicaJuridicaUnicaESType, a different type from the
        ''' PersonaFisicaJuridicaType Contraparte, so a value of one cannot be assigned to the
        ''' other.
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
    ''' Carries only Contraparte; compared with LRCobrosMetalicoType, it lacks ImporteTotal and
    ''' EntidadSucedida.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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
    ''' Has the same ImporteTotal and EntidadSucedida pair as LROperacionesSegurosType, but no
    ''' ClaveOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The amount is kept as text, so no rounding or culture formatting is applied here.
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
    ''' Carries only Contraparte, mirroring LRBajaCobrosMetalicoType under a separate type name, so
    ''' XmlSerializer tells the two apart by the xsi:type it writes and reads.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Serializable(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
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
    
End Namespace
