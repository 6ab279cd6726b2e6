' Defines the classes that XmlSerializer maps to and from the XML of a tax-record submission
' response, plus the shared request header, a removal request and the argument objects returned by
' asynchronous web-service calls. A response is read as one of the RespuestaLR… classes. Each
' inherits the batch-level fields (CSV, DatosPresentacion, Cabecera, EstadoEnvio) from
' RespuestaComunAltaType and adds a RespuestaLinea array with one entry per submitted record. Each
' line class carries its own EstadoRegistro, error code, error text, CSV and RegistroDuplicado,
' next to the keys that identify the record. The classes hold no logic of their own: every
' property reads or writes a private backing field, so the serializer decides what gets filled in.
' The Completed argument classes take the raw results array from the calling proxy and give back
' its first element, typed, only after the base class has had the chance to rethrow an error or
' cancellation.
Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.gipuzkoa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesType
        
        ''' <summary>
        ''' Travel-agency lines hold a settlement period and a counterparty instead of an IDFactura.
        ''' The period type is a nested class that belongs only to this line type.
        ''' DebuggerStepThrough on every class here makes the debugger step over these plain
        ''' accessors.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Counterparty of the reported operation. It stays Nothing when the response omits the
        ''' element, because only elements that are present are assigned during deserialization.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Outcome of this one record. It is held apart from the batch-wide EstadoEnvio on
        ''' RespuestaComunAltaType, so read both rather than inferring one from the other.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Kept as String even though the property tells the serializer the schema type is integer.
        ''' The text is held exactly as it arrived, and no numeric range applies to it in memory.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' Per-line CSV. It is distinct from the CSV on the response envelope, which lives in
        ''' RespuestaComunAltaType.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Stays Nothing unless the response carries a RegistroDuplicado element for this line.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                ' Returns the stored reference itself. Changing Ejercicio or Periodo on the
                ' returned object changes this line's data without calling the setter.
                Return Me.periodoLiquidacionField
            End Get
            Set
                ' Stored without any check. Assigning Nothing makes XmlSerializer leave the
                ' element out when writing, because the property is not marked nullable.
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Callers that need a number must parse the text themselves. For example,
                ' Integer.TryParse(CodigoErrorRegistro, n) returns False and leaves n at 0 when
                ' the element was absent and the value is Nothing.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                ' Nothing in this setter checks that the text is numeric. The integer DataType on
                ' the property only describes the XML schema type to the serializer.
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                ' Free text that goes with CodigoErrorRegistro. Both are Nothing on lines whose
                ' response carried no error elements.
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                ' RegistroDuplicadoType is a separate object, so replacing it here does not touch
                ' the EstadoRegistro or CSV of this line.
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The fiscal year is held as text, so a value read from XML is never converted or
        ''' range-checked here.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' TipoPeriodoType pairs with Ejercicio to locate the settlement period. The two values are
        ''' set independently, and neither setter checks the other.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoType
        
        ''' <summary>
        ''' Cash-payment lines have the same shape as travel-agency lines, but their period is a
        ''' separate class. A RespuestaAgenciasViajesTypePeriodoLiquidacion cannot be assigned here;
        ''' copy Ejercicio and Periodo across instead.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' Per-line CSV for a cash-payment record. An empty or missing value here says nothing
        ''' about the envelope CSV.
        ''' </summary>
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Same two members as the other period classes in this file, but there is no shared base
        ''' type. Code handling periods generically has to treat each nested class on its own.
        ''' </summary>
        Private ejercicioField As String
        
        Private periodoField As TipoPeriodoType
        
        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaType
        
        ''' <summary>
        ''' Intra-community lines are keyed by invoice identity rather than by period.
        ''' RespuestaBienType uses the same IDFacturaComunitariaType, so an id can be compared
        ''' across the two line kinds.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Text reference carried next to the invoice id. Only the invoice-keyed line classes
        ''' (Comunitaria, Bien, Recibida, Expedida) have this field.
        ''' </summary>
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Nothing unless the response marks this intra-community line with a RegistroDuplicado
        ''' element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienType
        
        ''' <summary>
        ''' Investment-asset lines are the only line class that holds a settlement period, an
        ''' invoice id and an asset identifier all together.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Asset identifier held as plain text. It is the field that separates two asset lines
        ''' sharing one invoice id.
        ''' </summary>
        Private identificacionBienField As String
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                ' Returns the nested period object by reference. It is Nothing when the response
                ' line had no PeriodoLiquidacion element.
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienTypePeriodoLiquidacion
        
        ''' <summary>
        ''' A third distinct period class, specific to asset lines. It is not assignment-compatible
        ''' with the cash or travel-agency period classes.
        ''' </summary>
        Private ejercicioField As String
        
        Private periodoField As TipoPeriodoType
        
        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaType
        
        ''' <summary>
        ''' Received-invoice lines use IDFacturaRecibidaType, not the intra-community or issued id
        ''' types. Matching a response line back to its submitted record needs the id type of the
        ''' same book.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaType
        
        ''' <summary>
        ''' Issued-invoice lines are keyed by IDFacturaExpedidaType. Apart from that key, the fields
        ''' match RespuestaRecibidaType one for one.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType))>  _
    Partial Public Class RespuestaComunAltaType
        
        ''' <summary>
        ''' XmlInclude lists the seven derived response classes. This lets XmlSerializer write or
        ''' read an instance through a member typed as this base, marking the concrete class with
        ''' xsi:type. A new derived response class needs its own XmlInclude here for that to keep
        ''' working. This CSV belongs to the whole submission, apart from the CSV on each line.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Presentation data of the submission as a whole, shared by every derived response class.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' Uses CabeceraSii from the SuministroInformacion schema namespace. It is the same class
        ''' that SuministroInformacion.Cabecera uses, so request and response headers share one
        ''' type.
        ''' </summary>
        Private cabeceraField As CabeceraSii
        
        ''' <summary>
        ''' Batch-level status. Individual lines carry their own EstadoRegistro, which can be read
        ''' separately from this value.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
    System.SerializableAttribute(),  _
    System.Diagnostics.DebuggerStepThroughAttribute(),  _
    System.ComponentModel.DesignerCategoryAttribute("code"),  _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSii
        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                ' Here the backing fields come after their properties. XmlSerializer only handles
                ' the public properties, and the element order it writes follows the order those
                ' properties are declared in. Moving the fields changes nothing, but reordering
                ' the properties changes the output.
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property

        Private iDVersionSiiField As VersionSiiType

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                ' Holder identity for the header, typed as PersonaFisicaJuridicaESType rather than
                ' the PersonaFisicaJuridicaType used for line counterparties.
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property

        Private titularField As PersonaFisicaJuridicaESType

        '''<remarks/>
        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                ' Communication type key sent in the header. The setter stores whatever value it
                ' is given without checking it against the other header fields.
                Return Me.tipoComunicacionField
            End Get
            Set
                Me.tipoComunicacionField = value
            End Set
        End Property

        Private tipoComunicacionField As ClaveTipoComunicacionType
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLROperacionesSegurosType
        Inherits Gipuzkoa.RespuestaComunAltaType
        
        ''' <summary>
        ''' With XmlElement("RespuestaLinea") on an array property, each item becomes a sibling
        ''' RespuestaLinea element directly inside the response, with no wrapping element. When no
        ''' line elements are present, the array stays Nothing rather than empty, so test for
        ''' Nothing before For Each.
        ''' </summary>
        Private respuestaLineaField() As Gipuzkoa.RespuestaOperacionesSegurosType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As Gipuzkoa.RespuestaOperacionesSegurosType()
            Get
                ' Returns the array itself, not a copy. Replacing an element through the returned
                ' array changes this response object.
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRAgenciasViajesType
        Inherits Gipuzkoa.RespuestaComunAltaType
        
        ''' <summary>
        ''' Lines come back in document order. A response with three RespuestaLinea elements yields
        ''' an array of length 3, with indices 0 to 2 matching their order in the XML.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                ' Each RespuestaAgenciasViajesType in this array is read by its period and
                ' counterparty, since travel-agency lines carry no invoice id.
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRIMetalicoType
        Inherits Gipuzkoa.RespuestaComunAltaType
        
        ''' <summary>
        ''' Cash-payment response lines. Their count comes only from the RespuestaLinea elements
        ''' present, so it can differ from the number of records sent.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLROComunitariasType
        Inherits Gipuzkoa.RespuestaComunAltaType
        
        ''' <summary>
        ''' Intra-community submission results, returned as the Result of
        ''' SuministroLRDetOperacionIntracomunitariaCompletedEventArgs.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                ' Match each RespuestaComunitariaType back to a submitted record through its
                ' IDFactura or RefExterna, not through its position in the array.
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBienesInversionType
        Inherits Gipuzkoa.RespuestaComunAltaType
        
        ''' <summary>
        ''' Investment-asset results. Each entry holds period, invoice id and asset identifier
        ''' together.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRFRecibidasType
        Inherits Gipuzkoa.RespuestaComunAltaType
        
        ''' <summary>
        ''' Received-invoice results. They follow the same per-line pattern but use
        ''' IDFacturaRecibidaType as the key.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRFEmitidasType
        Inherits Gipuzkoa.RespuestaComunAltaType
        
        ''' <summary>
        ''' Issued-invoice results, keyed by IDFacturaExpedidaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SuministroInformacion
        
        ''' <summary>
        ''' Request-side root that carries only the header. BajaLRDetOperacionIntracomunitaria
        ''' builds on a separate SuministroInformacionBaja base.
        ''' </summary>
        Private cabeceraField As CabeceraSii
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Partial Public Class BajaLRDetOperacionIntracomunitaria
        Inherits Gipuzkoa.SuministroInformacionBaja
        
        ''' <summary>
        ''' Removal entries are written as repeated RegistroLRBajaDetOperacionIntracomunitaria
        ''' elements with no wrapper. Leaving the array Nothing writes no entries at all.
        ''' </summary>
        Private registroLRBajaDetOperacionIntracomunitariaField() As LRBajaOperacionIntracomunitariaType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaDetOperacionIntracomunitaria")>  _
        Public Property RegistroLRBajaDetOperacionIntracomunitaria() As LRBajaOperacionIntracomunitariaType()
            Get
                ' Returns the stored array. Adding entries requires assigning a new, larger array,
                ' because VB arrays do not grow in place.
                Return Me.registroLRBajaDetOperacionIntracomunitariaField
            End Get
            Set
                Me.registroLRBajaDetOperacionIntracomunitariaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SuministroLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The proxy's completion path fills this array with the web method's outputs. Result reads
        ''' only slot 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend limits construction to this assembly. Passing exception, cancelled and userState
        ''' to the base makes Error, Cancelled and UserState available to the event handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reference it was given. Later changes to the caller's array are visible
            ' through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RespuestaLROComunitariasType
            Get
                ' RaiseExceptionIfNecessary rethrows before any cast happens. If Error is set, it
                ' throws a TargetInvocationException with Error as the inner exception; if the
                ' call was cancelled, it throws InvalidOperationException. Check e.Error and
                ' e.Cancelled in the handler before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Option Strict On requires this explicit CType from Object. A slot 0 holding any
                ' other type raises InvalidCastException here.
                Return CType(Me.results(0),RespuestaLROComunitariasType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same construction path as the submission arguments. Only the type that Result casts to
        ''' differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RespuestaLRBajaOComunitariasType
            Get
                ' Accessing Result on a failed or cancelled removal call throws instead of
                ' returning Nothing.
                Me.RaiseExceptionIfNecessary
                ' A removal returns RespuestaLRBajaOComunitariasType. This is a different class
                ' from the RespuestaLROComunitariasType returned by a submission, so handlers for
                ' the two calls cannot share one result variable.
                Return CType(Me.results(0),RespuestaLRBajaOComunitariasType)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Query-call arguments, built the same way as the other two by the proxy's completion
        ''' path.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RespuestaConsultaLRDetOperIntracomunitariasType
            Get
                ' The same rethrow rule applies to queries: a failed or cancelled call surfaces as
                ' an exception here.
                Me.RaiseExceptionIfNecessary
                ' The query result type comes from outside this file. Only slot 0 is cast, so any
                ' further outputs in the results array are ignored.
                Return CType(Me.results(0),RespuestaConsultaLRDetOperIntracomunitariasType)
            End Get
        End Property
    End Class
    
End Namespace
