' Maps XML documents of the RespuestaSuministro.xsd namespace onto plain .NET objects that
' XmlSerializer can fill and write. The Respuesta...BajaType classes and RespuestaRecibidaPagoType
' each describe one record's outcome, keyed by an IDFactura or by a PeriodoLiquidacion. Each
' RespuestaLRBaja... class adds an array of one of those record types, as repeated RespuestaLinea
' elements, to the members it inherits from RespuestaComunBajaType. Every property only reads or
' writes its own private backing field, so the behaviour that matters sits in the attributes: the
' XML namespace of each type, the anonymous nested period types, the integer data type on error
' codes and the list of subclasses the base type declares. Data moves in one direction per call:
' XmlSerializer creates the objects and sets the properties from the XML, or reads the properties
' back to produce XML.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Xml.Serialization
Namespace FacturasRecibidas.araba
    
    ''' <summary>
    ''' Every class in this file carries the same attribute block: Serializable lets the backing
    ''' fields take part in runtime serialization, DebuggerStepThrough makes the debugger step over
    ''' the trivial accessors, and XmlType binds the class to its schema namespace.
    ''' AnonymousType:=true tells XmlSerializer that this class has no named schema type of its own.
    ''' It exists only as the content of a PeriodoLiquidacion element inside its enclosing line
    ''' type, so it cannot be named through xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Ejercicio is kept as text, so nothing here parses it or checks its range. A value is
        ''' returned exactly as it was read, leading zeros and all, and an empty or non-numeric
        ''' value passes through unchanged.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Periodo uses the shared TipoPeriodoType, so the same set of period values applies to all
        ''' four PeriodoLiquidacion classes declared in this file.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        ''' <summary>
        ''' Like every property in this file, the getter returns the backing field and the setter
        ''' stores the value it is given, with no null check and no validation. XmlSerializer needs
        ''' public properties that it can both read and write in order to fill these objects during
        ''' deserialization.
        ''' </summary>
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
    ''' Holds the outcome of one record that is identified by PeriodoLiquidacion and Contraparte
    ''' rather than by an IDFactura. Unlike the comunitaria, recibida and expedida line types, it
    ''' has no RefExterna member. It is a named type, so it can serve as the element type of
    ''' RespuestaLRBajaIMetalicoType.RespuestaLinea.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaType
        
        ''' <summary>
        ''' This field uses the nested anonymous class declared just below. The three other
        ''' PeriodoLiquidacion classes have the same shape, but they are distinct types and cannot
        ''' be assigned to one another, so any copying between them has to go field by field.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Contraparte uses PersonaFisicaJuridicaType. The header's Titular uses
        ''' PersonaFisicaJuridicaESType instead, and the two are unrelated types.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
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
        ''' DataType:="integer" makes XmlSerializer treat this element as the schema integer type
        ''' while the .NET value stays a String. The code is never turned into a number here and
        ''' keeps its exact text. Under Option Strict On, comparing it with a numeric constant needs
        ''' an explicit conversion.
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
        ''' Text that accompanies CodigoErrorRegistro. Both fields are set independently, so either
        ''' one can be Nothing while the other has a value.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CSV is set only when the XML contains that element. The backing field starts as Nothing,
        ''' so a line without the element reports Nothing rather than an empty string.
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
    
    ''' <summary>
    ''' Anonymous period content for RespuestaMetalicoBajaType. It has the same Ejercicio/Periodo
    ''' shape as the other period classes but is a type of its own, tied to its parent element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion
        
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
    ''' Holds the outcome of one record that is identified by an IDFacturaComunitariaType together
    ''' with RefExterna text, followed by the usual status, error code, error description and CSV.
    ''' The properties appear in the order the elements are written, so reordering them changes the
    ''' XML that is produced.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaBajaType
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private refExternaField As String
        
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
        ''' RefExterna is free text carried on each line. Nothing here checks that it is unique, so
        ''' duplicate values on different lines are kept exactly as they appear.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The per-record state comes back as EstadoRegistroType. The nested RegistroDuplicadoType
        ''' further down uses EstadoRegistroSIIType instead.
        ''' </summary>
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
    
    ''' <summary>
    ''' The line type with the most members. It combines a PeriodoLiquidacion, an IDFactura of the
    ''' same IDFacturaComunitariaType used by the comunitaria lines, and IdentificacionBien, ahead
    ''' of RefExterna and the shared status fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienBajaType
        
        ''' <summary>
        ''' Typed with RespuestaBienBajaTypePeriodoLiquidacion, the anonymous class declared after
        ''' this one, not with any of the other period classes.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' IdentificacionBien is plain text with no format check here. Together with IDFactura and
        ''' PeriodoLiquidacion, it is what this line carries to identify the record.
        ''' </summary>
        Private identificacionBienField As String
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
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
    
    ''' <summary>
    ''' Anonymous period content used only by RespuestaBienBajaType.PeriodoLiquidacion. Its
    ''' namespace must stay the same as the parent's for XmlSerializer to match the Ejercicio and
    ''' Periodo child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienBajaTypePeriodoLiquidacion
        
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
    ''' Same member layout as RespuestaComunitariaBajaType, but IDFactura is an
    ''' IDFacturaRecibidaNombreBCType. Code written against one of these line types therefore cannot
    ''' take the other without conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaBajaType
        
        ''' <summary>
        ''' This is the same identifier type that RespuestaRecibidaPagoType uses, so an IDFactura
        ''' object can be shared between a baja line and a pago line by reference.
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
    
    ''' <summary>
    ''' Same layout again, keyed by IDFacturaExpedidaType. It is the element type of
    ''' RespuestaLRBajaFEmitidasType.RespuestaLinea.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaBajaType
        
        ''' <summary>
        ''' IDFacturaExpedidaType is used only here in this file, while the comunitaria and bien
        ''' lines share IDFacturaComunitariaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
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
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has only four members: IDFactura, EstadoRegistro, CodigoErrorRegistro and
    ''' DescripcionErrorRegistro. There is no RefExterna and no CSV, so code that handles every kind
    ''' of line in one place has to special-case this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaPagoType
        
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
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
        ''' Stored as text and mapped to the schema integer type, the same as on the other line
        ''' types.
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
    
    ''' <summary>
    ''' The XmlInclude list registers all eight RespuestaLRBaja subclasses with XmlSerializer. A
    ''' serializer built for this base type can then read or write any of them, marked with
    ''' xsi:type. A new subclass that is not added to this list causes an InvalidOperationException
    ''' when an instance of it is serialized through the base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType))>  _
    Public Class RespuestaComunBajaType
        
        ''' <summary>
        ''' This CSV belongs to the submission as a whole. It is separate from the CSV on each
        ''' RespuestaLinea, and the two are never copied between each other here.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' DatosPresentacionType is declared in the SuministroInformacion.xsd namespace. This
        ''' element is therefore written in this class's namespace, while its children are written
        ''' in the other one.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' Uses the same CabeceraSiiBaja type as SuministroInformacionBaja.Cabecera, so one header
        ''' object can be assigned to both without conversion.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja
        
        ''' <summary>
        ''' EstadoEnvio records the state of the whole submission. Each line still carries its own
        ''' EstadoRegistro, which can differ from this value.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType
        
        ''' <summary>
        ''' XmlSerializer writes the members of this base class before the RespuestaLinea elements
        ''' added by a subclass. Reordering these four properties changes the element order of every
        ''' subclass at once.
        ''' </summary>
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
    
    ''' <summary>
    ''' Its XmlType namespace is SuministroInformacion.xsd rather than RespuestaSuministro.xsd. Its
    ''' child elements are qualified with that namespace, so changing the namespace would stop
    ''' XmlSerializer from matching NIFPresentador and TimestampPresentacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacionType
        
        Private nIFPresentadorField As String
        
        ''' <summary>
        ''' The timestamp is kept as text, with no DateTime parsing. Any format in the XML is kept
        ''' as it is, and a malformed value does not make deserialization fail.
        ''' </summary>
        Private timestampPresentacionField As String
        
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property
        
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header shared by RespuestaComunBajaType and SuministroInformacionBaja. It lives in the
    ''' SuministroInformacion.xsd namespace, so its children IDVersionSii and Titular are qualified
    ''' with that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSiiBaja
        
        ''' <summary>
        ''' IDVersionSii is typed with VersionSiiType, so whatever values that type allows are what
        ''' XmlSerializer accepts here.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        ''' <summary>
        ''' Titular uses the ES variant of the person type, which carries the NombreRazon,
        ''' NIFRepresentante and NIF fields declared below.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType
        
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
    End Class
    
    ''' <summary>
    ''' Identifies a party by name and NIF, with an optional representative NIF. It is a separate
    ''' type from PersonaFisicaJuridicaType, which the line types use for Contraparte.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaESType
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' NIFRepresentante is set independently of NIF. Nothing here links or checks the two, so
        ''' either one can be present without the other.
        ''' </summary>
        Private nIFRepresentanteField As String
        
        Private nIFField As String
        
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
    
    ''' <summary>
    ''' Subclass that adds only a RespuestaLinea array to the inherited members. Its element type is
    ''' RespuestaOperacionesSegurosBajaType, not the RespuestaOperacionesSegurosType declared near
    ''' the end of this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType
        
        ''' <summary>
        ''' The array field stays Nothing until it is set or until XmlSerializer fills it from the
        ''' XML.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType
        
        ''' <summary>
        ''' XmlElement on an array makes each item its own RespuestaLinea element directly inside
        ''' the parent, with no wrapping array element. For example, a three-item array gives three
        ''' sibling RespuestaLinea elements after the four inherited elements.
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
    
    ''' <summary>
    ''' Subclass whose RespuestaLinea items are RespuestaAgenciasViajesBajaType, the type whose
    ''' anonymous period class opens this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType
        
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
    
    ''' <summary>
    ''' Subclass whose RespuestaLinea items are RespuestaMetalicoBajaType. The setter stores the
    ''' array it is given without copying it, so later changes to that array show through
    ''' RespuestaLinea.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType
        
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
    
    ''' <summary>
    ''' Subclass whose RespuestaLinea items are RespuestaComunitariaBajaType, keyed by
    ''' IDFacturaComunitariaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType
        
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
    
    ''' <summary>
    ''' Subclass whose RespuestaLinea items are RespuestaBienBajaType. Each item carries both a
    ''' period and an invoice identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType
        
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
    
    ''' <summary>
    ''' Subclass whose RespuestaLinea items are RespuestaRecibidaBajaType. Its XmlInclude entry on
    ''' the base class is what lets it be read through a serializer built for the base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType
        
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
    
    ''' <summary>
    ''' Subclass whose RespuestaLinea items are RespuestaExpedidaBajaType, keyed by
    ''' IDFacturaExpedidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType
        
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
    
    ''' <summary>
    ''' Subclass whose RespuestaLinea items are RespuestaRecibidaPagoType. These items have no CSV
    ''' or RefExterna, unlike the lines of the other seven subclasses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType
        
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
    
    ''' <summary>
    ''' Holds only a CabeceraSiiBaja. It sits in the SuministroInformacion.xsd namespace alongside
    ''' the header type it wraps.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacionBaja
        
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
    
    ''' <summary>
    ''' Record type that, in addition to the usual period, counterpart and status fields, has
    ''' ClaveOperacion and a nested RegistroDuplicado. It is not used as the RespuestaLinea type of
    ''' any envelope in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosType
        
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' ClaveOperacion uses ClaveOperacionType. Of the record types in this file, only this one
        ''' has this member.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' RegistroDuplicado has its own status, code and description, separate from this record's
        ''' EstadoRegistro fields. Both sets can be present at the same time and are never merged
        ''' here.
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
    ''' Anonymous period content for RespuestaOperacionesSegurosType. It has the same shape as the
    ''' other three period classes and cannot be assigned to or from them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion
        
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
    ''' Groups status, error code and description for a duplicate record. It is in the
    ''' SuministroInformacion.xsd namespace, unlike the record that contains it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroDuplicadoType
        
        ''' <summary>
        ''' The state is typed with EstadoRegistroSIIType, not the EstadoRegistroType used on the
        ''' records, so a value of one type cannot be assigned to the other directly.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same integer DataType mapping as the record-level codes: the value is kept as text
        ''' and is never converted to a number here.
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
    
End Namespace
