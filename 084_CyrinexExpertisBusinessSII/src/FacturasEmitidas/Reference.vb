' Maps the invoice-register service's XML messages onto classes that XmlSerializer fills and
' writes. There are per-line result records for several register kinds, a common batch response
' whose seven subclasses each add a repeated RespuestaLinea list of one line type, a shared
' header, a deregistration request, and three event-argument classes that deliver the results of
' asynchronous calls. Incoming XML is bound to a batch subclass, which is resolved through the
' XmlInclude list on RespuestaComunAltaType, and its lines then carry each record's status, error
' code, description, CSV and duplicate details. Every settable property is a bare pass-through to
' its private field, so the XML shape is governed entirely by the serializer attributes and the
' order in which members are declared. Option Compare Text makes string comparisons in this file
' case-insensitive, and Option Strict Off permits implicit narrowing, though the only conversions
' here are explicit CType casts in the Result getters.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacturasEmitidas
    
    ''' <summary>
    ''' One result line for a travel-agency record, identified by liquidation period and
    ''' counterparty and followed by the per-record status, error code and text, CSV and duplicate
    ''' details. XmlType puts its child elements in the response schema namespace, so any change to
    ''' that namespace string stops incoming lines from binding. Serializable allows runtime
    ''' serialization of whole instances, DebuggerStepThrough makes the debugger skip its accessors,
    ''' and DesignerCategory keeps the IDE from opening it in a designer. In this file it is the
    ''' element type of RespuestaLRAgenciasViajesType.RespuestaLinea.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesType
        
        ''' <summary>
        ''' Typed with this class's own anonymous period class rather than a shared one. A change to
        ''' the period shape must therefore be repeated in the metalico and bien period classes, or
        ''' the three mappings will drift apart.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Stored as read, and nothing here cross-checks it against the error fields, so callers
        ''' should read it together with CodigoErrorRegistro and DescripcionErrorRegistro.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Stays Nothing when the incoming line has no RegistroDuplicado element, because the
        ''' serializer only assigns members it finds, so callers must null-check it before use.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The schema declares this element as xs:integer, but it is held as a String, so its
        ''' digits are kept exactly as sent and no numeric range applies. Parse it before comparing
        ''' values: with Option Compare Text, the string "10" sorts before "9" because comparison
        ''' goes character by character.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Per-line CSV, separate from the batch-level CSV on RespuestaComunAltaType; either can be
        ''' Nothing when its element is absent.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous type: the schema defines this period inline inside PeriodoLiquidacion, so the
    ''' serializer gives it no global type name and it cannot be the target of an xsi:type. It
    ''' mirrors the other two period classes but is a separate type, which keeps each parent's
    ''' mapping independent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" &  _
        "aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The year is kept as text so that it round-trips exactly as written; any numeric check is
        ''' left to the caller.
        ''' </summary>
        Private ejercicioField As String
        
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
    ''' Same members, in the same order, as RespuestaAgenciasViajesType, but a distinct class
    ''' because it is the line type of RespuestaLRIMetalicoType. With no Order set, XmlSerializer
    ''' writes elements in property declaration order, so reordering the properties here changes the
    ''' serialized element order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoType
        
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same integer-as-text mapping as on the other line types. Nothing omits the element when
        ''' serializing, while any other value is written as given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Period holder for RespuestaMetalicoType. Ejercicio and Periodo are bound independently, so a
    ''' line can carry one without the other and both need checking.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" &  _
        "aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion
        
        Private ejercicioField As String
        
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
    ''' Response line keyed by invoice identity and external reference instead of period and
    ''' counterparty. IDFactura shares IDFacturaComunitariaType with RespuestaBienType, so any
    ''' change to that type affects both line kinds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaType
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Free-text reference carried on each line. Together with IDFactura it is the only
        ''' per-line identifier in this class, so matching results to submitted records depends on
        ''' these two values.
        ''' </summary>
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer in the schema, text here; convert it before doing any numeric comparison or
        ''' range test.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The widest line type: it combines the liquidation period used by the agency and cash lines
    ''' with the invoice identity and external reference used by the community lines, and adds an
    ''' asset identifier. It has nine fields, two more than RespuestaComunitariaType, so code
    ''' handling both can share the logic for the status, error, CSV and duplicate members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienType
        
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Plain text with no format enforced here; it is written and read unchanged.
        ''' </summary>
        Private identificacionBienField As String
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same integer-as-text rule as on the other line types; a value containing a sign or
        ''' spaces is stored as received.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" &  _
        "aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienTypePeriodoLiquidacion
        
        Private ejercicioField As String
        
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
    ''' Line result for received invoices. Its shape is identical to RespuestaExpedidaType except
    ''' that IDFactura uses IDFacturaRecibidaType, which keeps the identity rules for each side
    ''' separate.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaType
        
        Private iDFacturaField As IDFacturaRecibidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property IDFactura() As IDFacturaRecibidaType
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer in the schema, string here, as on every line type in this file.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Line result for issued invoices and the element type of
    ''' RespuestaLRFEmitidasType.RespuestaLinea, which is what
    ''' SuministroLRFacturasEmitidasCompletedEventArgs.Result returns. Status is reported here per
    ''' line and also once for the whole batch in the inherited EstadoEnvio, so both levels need
    ''' checking.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaType
        
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property IDFactura() As IDFacturaExpedidaType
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Error code as text. It is Nothing when the line carried no code, and a value is kept
        ''' exactly as sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Common part of every batch response: the batch CSV, presentation data, header and overall
    ''' send status. The XmlInclude list names all seven subclasses in this file, so XmlSerializer
    ''' can read or write them through a RespuestaComunAltaType reference using xsi:type. A new
    ''' subclass must be added to this list, or serializing it through the base type fails with an
    ''' InvalidOperationException reporting an unexpected type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType))>  _
    Public Class RespuestaComunAltaType
        
        ''' <summary>
        ''' Batch-level CSV, inherited unchanged by every subclass and distinct from the CSV on each
        ''' line.
        ''' </summary>
        Private cSVField As String
        
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' CabeceraSii belongs to the SuministroInformacion schema namespace, so its child elements
        ''' are qualified differently from the response elements around them. The same header type
        ''' also appears on the request side as SuministroInformacion.Cabecera.
        ''' </summary>
        Private cabeceraField As CabeceraSii
        
        ''' <summary>
        ''' Overall send status for the batch. The per-line EstadoRegistro values are stored
        ''' separately, so this one value does not describe any single line.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header shared by the request and response classes, made up of the version, the holder and
    ''' the communication kind. It uses a different schema namespace from the response classes, so
    ''' putting it in the response namespace would stop incoming header children from binding.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/SuministroInformacion.xsd")>  _
    Public Class CabeceraSii
        
        Private iDVersionSiiField As VersionSiiType
        
        Private titularField As PersonaFisicaJuridicaESType
        
        Private tipoComunicacionField As ClaveTipoComunicacionType
        
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
        
        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch response whose lines are insurance-operation results. It adds only the repeated line
    ''' list to the base and can be reached through the base type's XmlInclude entry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' A plain array with no Add helper: building a response means assigning a complete array,
        ''' and reading one replaces the whole array.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' XmlElement on an array property makes the items repeat as sibling RespuestaLinea
        ''' elements with no wrapping element. An XmlArray mapping would instead expect a container
        ''' element and would not match this shape.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch response whose lines are RespuestaAgenciasViajesType records; it adds nothing to the
    ''' base beyond that list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaAgenciasViajesType
        
        ''' <summary>
        ''' Same flat repetition: for example, three consecutive RespuestaLinea elements directly
        ''' under the response element produce an array of length three, in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch response for the cash register; each line is a RespuestaMetalicoType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaMetalicoType
        
        ''' <summary>
        ''' The property starts as Nothing, and it keeps that value unless lines are read or an
        ''' array is assigned, so loops over it should guard for Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch response for community operations; each line is a RespuestaComunitariaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaComunitariaType
        
        ''' <summary>
        ''' Flat list of RespuestaLinea elements, bound in document order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch response for investment goods; each line is a RespuestaBienType and carries both a
    ''' period and an invoice identity.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaBienType
        
        ''' <summary>
        ''' Flat list of RespuestaLinea elements, as in the other batch subclasses.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch response for received invoices; each line is a RespuestaRecibidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaRecibidaType
        
        ''' <summary>
        ''' Flat list of RespuestaLinea elements; the array length equals the number of lines read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch response for issued invoices, typed as the Result of
    ''' SuministroLRFacturasEmitidasCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaExpedidaType
        
        ''' <summary>
        ''' Flat list of RespuestaLinea elements; each entry pairs an issued-invoice identity with
        ''' its own status and error fields.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Envelope holding only the header, in the same SuministroInformacion namespace as
    ''' CabeceraSii.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/" &  _
        "ws/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacion
        
        Private cabeceraField As CabeceraSii
        
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request to deregister issued-invoice records. It inherits the common fields from
    ''' SuministroInformacionBaja and adds the repeated RegistroLRBajaExpedidas list. Being
    ''' anonymous, it maps to an element defined inline in the SuministroLR schema rather than to a
    ''' named type that other elements could reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones" &  _
        "/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class BajaLRFacturasEmitidas
        Inherits SuministroInformacionBaja
        
        Private registroLRBajaExpedidasField() As LRBajaExpedidasType
        
        ''' <summary>
        ''' Each array item becomes one RegistroLRBajaExpedidas element, so an array of two entries
        ''' writes two sibling elements in array order, while Nothing writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaExpedidas")>  _
        Public Property RegistroLRBajaExpedidas() As LRBajaExpedidasType()
            Get
                Return Me.registroLRBajaExpedidasField
            End Get
            Set
                Me.registroLRBajaExpedidasField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous SuministroLRFacturasEmitidas call to its completion
    ''' handler. The base AsyncCompletedEventArgs holds Error, Cancelled and UserState; this class
    ''' adds only the raw results array and a typed view of its first slot.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Class SuministroLRFacturasEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values of the call, of which only index 0 is read. The array reference is
        ''' stored as passed, so later changes to that array show through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these arguments. The exception and
        ''' cancelled values go to the base class, which Result consults before it touches results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed result for the handler. Reading it after a failed or cancelled call throws instead
        ''' of returning, so handlers should check Error and Cancelled first.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaLRFEmitidasType
            Get
                ' Throws a TargetInvocationException wrapping Error when the call failed, or an
                ' InvalidOperationException when it was cancelled; only a successful call reaches
                ' the cast.
                Me.RaiseExceptionIfNecessary
                ' CType on an Object slot: Nothing gives Nothing, an object of another type throws
                ' InvalidCastException, and an empty results array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),RespuestaLRFEmitidasType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same pattern for the AnulacionLRFacturasEmitidas call, except that Result is typed
    ''' RespuestaLRBajaFEmitidasType, the deregistration response, rather than the batch response
    ''' type used above.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Class AnulacionLRFacturasEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the error and cancellation state it passes to the base decides
        ''' whether Result throws.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading this after a failure or cancellation throws, just as in the submission case.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaLRBajaFEmitidasType
            Get
                Me.RaiseExceptionIfNecessary
                ' A results(0) holding any other type throws InvalidCastException here.
                Return CType(Me.results(0),RespuestaLRBajaFEmitidasType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the ConsultaLRFacturasEmitidas call, whose Result is a query
    ''' response rather than a RespuestaComunAltaType subclass.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Class ConsultaLRFacturasEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same guard-then-cast sequence as the other two Result properties, typed to
        ''' RespuestaConsultaLRFacturasEmitidasType.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaLRFacturasEmitidasType
            Get
                ' Stops here with an exception when the query failed or was cancelled, so the cast
                ' below never sees a failed call's results.
                Me.RaiseExceptionIfNecessary
                ' Index 0 must hold the query response; an empty array or a different type makes
                ' this line throw.
                Return CType(Me.results(0),RespuestaConsultaLRFacturasEmitidasType)
            End Get
        End Property
    End Class
End Namespace
