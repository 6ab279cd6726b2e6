' Maps the XML answers of the RespuestaSuministro schema onto plain classes through XmlSerializer,
' with a few header and request types taken from the SuministroInformacion schema.
' RespuestaComunBajaType carries the data for the whole submission (CSV, DatosPresentacion,
' Cabecera, EstadoEnvio). Each RespuestaLRBaja subclass adds a RespuestaLinea array whose items
' each report on one line. Deserializing starts at one of those subclasses and fills the nested
' line, period and header objects through their public setters. No member has logic: every
' property only reads or writes its private field, so any checking is left to the serializer or to
' the calling code.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
        "ciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Settlement period for an AgenciasViajes Baja answer line. AnonymousType marks it as an
        ''' inline schema type with no name of its own, so this class cannot be swapped for the
        ''' other PeriodoLiquidacion classes below, even though their members are identical. Copying
        ''' a period between line types means building a new object of the target class. Ejercicio
        ''' is kept as text, so a year passes through exactly as received, with no range or numeric
        ''' check.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' The allowed values come from TipoPeriodoType; this class adds no check of its own, so an
        ''' Ejercicio and Periodo pair is only as consistent as the XML or the caller made it.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        ''' <summary>
        ''' Without an XmlElement name, a property name becomes the element name. Renaming Ejercicio
        ''' or Periodo therefore changes the XML, and answers already in that shape would no longer
        ''' map onto the property.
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
        ''' The setter stores whatever it is given, and the getter returns it unchanged; no
        ''' conversion happens in either direction.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoBajaType
        
        ''' <summary>
        ''' Answer for one IMetalico Baja line. Unlike the invoice-based line types it has no
        ''' IDFactura, so PeriodoLiquidacion and Contraparte are the only identifying data it holds.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Serialized as the Contraparte element, between PeriodoLiquidacion and EstadoRegistro in
        ''' declaration order.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The error code and description are held as separate fields beside the status, and
        ''' nothing here ties the three together, so a caller must read all of them to interpret a
        ''' line.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' The error code is stored as text even though its XML type is integer; see the DataType
        ''' setting on the CodigoErrorRegistro property.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' CSV of this single line, separate from the CSV on the RespuestaComunBajaType envelope.
        ''' If the element is absent from the answer, the setter is never called and the field stays
        ''' Nothing.
        ''' </summary>
        Private cSVField As String
        
        Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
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
        ''' DataType integer makes XmlSerializer treat the text as the XML Schema integer type while
        ''' the value stays a String. Codes of any length therefore fit without numeric overflow. A
        ''' caller comparing codes must parse the text or compare it as text, and the setter does
        ''' not reject text that is not an integer.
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
        
        ''' <summary>
        ''' Nothing enforces that this description and CodigoErrorRegistro are set together; either
        ''' can be Nothing on its own.
        ''' </summary>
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
        "ciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The same two-member period as the AgenciasViajes class above, but a separate anonymous
        ''' type for the IMetalico line. Each owner maps to its own class, so the three period
        ''' classes in this file cannot be assigned to one another.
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
        
        ''' <summary>
        ''' Any change to the Periodo element must be repeated in the two sibling period classes to
        ''' keep them in step.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaBajaType
        
        ''' <summary>
        ''' Answer for one OComunitarias Baja line, identified by an IDFacturaComunitariaType. When
        ''' RefExterna is present, it is free text that can pair this answer with a local record
        ''' instead of relying on its position in RespuestaLinea.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private refExternaField As String
        
        ''' <summary>
        ''' Status, error code, error description and CSV follow the same layout as in
        ''' RespuestaMetalicoBajaType. Code that reads these four for several line types must repeat
        ''' the same property reads for each type, because the classes declare no common base here.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No length or format is enforced on RefExterna; it round-trips exactly as text.
        ''' </summary>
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
        ''' As in the other line types, the code uses the schema integer type but is held as a
        ''' String; an empty string is stored as given and is not turned into zero.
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
        ''' The line CSV is left as Nothing when the answer omits it, so check it before using it.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaType
        
        ''' <summary>
        ''' Answer for one BienesInversion Baja line. It is the only type in this file that holds
        ''' both a PeriodoLiquidacion and an IDFactura, plus an IdentificacionBien text, so period,
        ''' invoice and item are all available when matching the line.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Reuses IDFacturaComunitariaType, the same identifier type as
        ''' RespuestaComunitariaBajaType, so code written for that identifier also applies here.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' IdentificacionBien is free text; no length or format is enforced on this side.
        ''' </summary>
        Private identificacionBienField As String
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' This property takes only RespuestaBienBajaTypePeriodoLiquidacion. When populating it,
        ''' build that class, not one of the other PeriodoLiquidacion classes.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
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
        
        ''' <summary>
        ''' Declared between IDFactura and RefExterna; the serializer writes the element in that
        ''' position, so moving the declaration moves the element.
        ''' </summary>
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
        ''' Holds the numeric error code as text. The schema integer type has no upper bound, so
        ''' compare codes with string equality or parse them into a type wide enough.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
        "ciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Third copy of the Ejercicio and Periodo pair, here for the BienesInversion line; any
        ''' change to the shared layout must be made in all three classes.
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
        
        ''' <summary>
        ''' As in the other period classes, this setter performs no validation against Ejercicio.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaBajaType
        
        ''' <summary>
        ''' Answer for one FRecibidas Baja line. Its IDFactura is an IDFacturaRecibidaNombreBCType,
        ''' a different identifier type from the issued and community lines. The invoice-based
        ''' answer types therefore cannot share one IDFactura-handling path without conversion.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RefExterna is optional text; when it is missing, the field stays Nothing.
        ''' </summary>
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaBajaType
        
        ''' <summary>
        ''' Answer for one FEmitidas Baja line, identified by an IDFacturaExpedidaType. Apart from
        ''' that identifier, its members line up one for one with RespuestaRecibidaBajaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' This is the only type here that uses IDFacturaExpedidaType; every other invoice line
        ''' uses a community or received identifier.
        ''' </summary>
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
        ''' Per-line CSV; compare RespuestaRecibidaPagoType below, which has neither CSV nor
        ''' RefExterna.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaPagoType
        
        ''' <summary>
        ''' Answer for one FRecibidasPagos line, holding only the invoice identifier and the outcome
        ''' fields. With no RefExterna, an answer can be paired with its request only through
        ''' IDFactura or by position.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' Shares IDFacturaRecibidaNombreBCType with RespuestaRecibidaBajaType, so both kinds of
        ''' received-invoice answers can be matched on the same identifier type.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
        ''' The integer schema type is held in a String here as well, so no numeric conversion or
        ''' overflow occurs on read.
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType))>  _
    Partial Public Class RespuestaComunBajaType
        
        ''' <summary>
        ''' The part of every RespuestaLRBaja answer that covers the whole submission. The
        ''' XmlInclude list names all eight subclasses so XmlSerializer knows them when a member or
        ''' root is typed as this base. A new subclass left out of that list makes serialization
        ''' fail with an InvalidOperationException.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' DatosPresentacionType is declared in the SuministroInformacion namespace, unlike this
        ''' class. Moving a type between the two namespaces changes the XML the serializer expects.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' Uses the same header type as SuministroInformacionBaja, so the Titular and version in an
        ''' answer can be compared directly with those of a request object.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja
        
        ''' <summary>
        ''' EstadoEnvio applies to the whole answer, while each RespuestaLinea item carries its own
        ''' EstadoRegistro; a caller that reads only one level misses the other.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType
        
        ''' <summary>
        ''' Envelope CSV for the whole answer, left as Nothing when the element is absent; the line
        ''' types that declare their own CSV keep it separately.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Subclasses inherit this and the other three envelope properties, so they are written
        ''' before each subclass's RespuestaLinea items.
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property Cabecera() As CabeceraSiiBaja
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacionType
        
        ''' <summary>
        ''' Identifies who made the submission and when. TimestampPresentacion is kept as a string,
        ''' so no date parsing or time-zone conversion happens here. Callers that need a DateTime
        ''' must parse it themselves and handle malformed text.
        ''' </summary>
        Private nIFPresentadorField As String
        
        Private timestampPresentacionField As String
        
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Whatever text arrives is stored verbatim; an empty element gives an empty string rather
        ''' than Nothing.
        ''' </summary>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSiiBaja
        
        ''' <summary>
        ''' Header shared by SuministroInformacionBaja and RespuestaComunBajaType, so requests and
        ''' answers use the same header type.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        Private titularField As PersonaFisicaJuridicaESType
        
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Titular uses PersonaFisicaJuridicaESType, declared just below.
        ''' </summary>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaESType
        
        ''' <summary>
        ''' Name plus NIF for a party, with NIFRepresentante next to the party's own NIF. Nothing
        ''' here checks NIF formats or that a representative is paired with a holder.
        ''' </summary>
        Private nombreRazonField As String
        
        Private nIFRepresentanteField As String
        
        Private nIFField As String
        
        ''' <summary>
        ''' The properties are declared in the order their elements appear. The serializer follows
        ''' that order, so reordering the declarations reorders the XML.
        ''' </summary>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set
                Me.nIFRepresentanteField = value
            End Set
        End Property
        
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' Each RespuestaLinea element becomes one array item. Because the property uses XmlElement
        ''' rather than XmlArray, the items sit directly under the answer element with no enclosing
        ''' list element.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType
        
        ''' <summary>
        ''' An unset array produces no RespuestaLinea elements on output. On input, check for
        ''' Nothing as well as an empty array before looping over the lines.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' Lines of an AgenciasViajes answer. This class has the same layout as the other
        ''' RespuestaLRBaja subclasses and differs only in the item type of RespuestaLinea.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' IMetalico lines are RespuestaMetalicoBajaType items, which carry a period and a
        ''' counterparty instead of an invoice identifier.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' Lines of a community-operations answer, each identified by an IDFacturaComunitariaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' BienesInversion lines; each item also carries its own PeriodoLiquidacion and
        ''' IdentificacionBien.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' Received-invoice lines, each identified by an IDFacturaRecibidaNombreBCType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' Issued-invoice lines, each identified by an IDFacturaExpedidaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaBajaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' Payment lines for received invoices. The items carry no CSV, so the only CSV on this
        ''' answer is the one inherited from RespuestaComunBajaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class SuministroInformacionBaja
        
        ''' <summary>
        ''' Request-side type that declares a single Cabecera member. Its XmlType namespace is
        ''' SuministroInformacion, matching CabeceraSiiBaja.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja
        
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat"& _ 
        "/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' Answer for one OperacionesSeguros line. Compared with RespuestaMetalicoBajaType, it adds
        ''' ClaveOperacion and RegistroDuplicado to the same period, counterparty and outcome
        ''' fields.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' ClaveOperacion is declared after Contraparte and before EstadoRegistro. Element order
        ''' follows declaration order, so moving the property changes where the serializer expects
        ''' the element.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' RegistroDuplicado is the last member, after CSV. It stays Nothing when the answer has no
        ''' such element, so test it before reading its members.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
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
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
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
        ''' The error code is text under the schema integer type, as in the Baja line types, so
        ''' values of any size are kept without conversion.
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
        
        ''' <summary>
        ''' The setter stores the reference as given; assigning Nothing removes the element from
        ''' serialized output.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
End Namespace
