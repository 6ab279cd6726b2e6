' Maps XML from three schema namespaces onto plain classes that XmlSerializer reads and writes,
' with no logic beyond field-backed properties. Each response envelope derives from
' RespuestaComunAltaType, which holds the shared CSV, presentation data, header and send state,
' and adds a flat RespuestaLinea array of one per-record result type. Every per-record result
' carries a state, an error code and text, a CSV and an optional RegistroDuplicadoType. On the
' outgoing side, SuministroInformacion supplies the CabeceraSii header that derived classes extend
' with record arrays, and the header class is shared with the responses. Instances keep no state
' beyond their own fields.
Namespace Expertis.Business.SII.OpTrascendenciaTributaria.araba
    
    ''' <summary>
    ''' The schema declares this shape inline, with no type name of its own, so AnonymousType keeps
    ''' the class name out of the XML. Only the element name of the property that refers to it,
    ''' PeriodoLiquidacion, appears on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The period year is held as text and passed through unchanged, so any format checking
        ''' must happen before assignment or after reading. Nothing here parses it.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Holds whatever TipoPeriodoType value the serializer reads or the caller sets. No range
        ''' check happens in this class.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        ''' <summary>
        ''' The setter stores the string as given. A Nothing value makes XmlSerializer leave the
        ''' element out on write, and a missing element leaves it Nothing on read.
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
        ''' Plain pass-through to periodoField, with no validation or defaulting.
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
    
    ''' <summary>
    ''' This type is mapped under the SuministroInformacion.xsd namespace rather than
    ''' RespuestaSuministro.xsd, although each per-record response class below refers to it.
    ''' Changing either URI would stop incoming elements from matching these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroDuplicadoType
        
        ''' <summary>
        ''' The type is EstadoRegistroSIIType, not the EstadoRegistroType used by the per-record
        ''' responses. A state read from one cannot be assigned to the other without an explicit
        ''' conversion.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType
        
        ''' <summary>
        ''' The error code is stored as text even though the element is numeric in the schema; see
        ''' the DataType on its property.
        ''' </summary>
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
        ''' xs:integer has no fixed size, so XmlSerializer maps it to a String instead of a bounded
        ''' numeric type. Callers must compare it as text or parse it themselves, and the setter
        ''' does not reject non-numeric input.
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
        ''' Free-text description paired with CodigoErrorRegistro. Both stay Nothing whenever the
        ''' XML carries no error elements.
        ''' </summary>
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
    ''' One result line inside RespuestaLRAgenciasViajesType.RespuestaLinea. The line is identified
    ''' by its liquidation period and counterparty rather than by an invoice id, unlike the
    ''' invoice-based result classes further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesType
        
        ''' <summary>
        ''' The period uses the nested RespuestaAgenciasViajesTypePeriodoLiquidacion class. Although
        ''' it has the same two members as the other PeriodoLiquidacion classes, it is a distinct
        ''' type, so copying between them means copying Ejercicio and Periodo one by one.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The counterparty is a PersonaFisicaJuridicaType. It is the same member type that
        ''' RespuestaMetalicoType uses, so code handling counterparties can serve both.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The per-line state, separate from the envelope-wide EstadoEnvio on
        ''' RespuestaComunAltaType. A batch can therefore carry one overall state while its lines
        ''' each report their own.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' The numeric error code kept as text, with the same xs:integer mapping as in
        ''' RegistroDuplicadoType.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        ''' <summary>
        ''' The error description for this line. It stays Nothing when the response omits it.
        ''' </summary>
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' The per-line CSV, distinct from the CSV held once on the envelope base class. Reading
        ''' one does not fill the other.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Set only when the response includes a RegistroDuplicado element. Code must test it for
        ''' Nothing before reading its state or error fields.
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
        ''' The same text-for-integer mapping as the other CodigoErrorRegistro properties. Assigning
        ''' something like "abc" is not rejected here.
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
        ''' Returns the stored reference itself, so changes made through it alter this object's
        ''' nested data.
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
    
    ''' <summary>
    ''' Same two members as the other PeriodoLiquidacion classes. It stays a separate anonymous type
    ''' so each parent class's element maps to its own nested schema definition.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion
        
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
    ''' One result line inside RespuestaLRIMetalicoType.RespuestaLinea. Its members and their order
    ''' match RespuestaAgenciasViajesType exactly, but the classes share no base type, so common
    ''' handling has to be written against each class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoType
        
        ''' <summary>
        ''' Typed to RespuestaMetalicoTypePeriodoLiquidacion, so a period object taken from another
        ''' result class cannot be assigned here directly.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The line-level state, with the same type as the other per-record results. Only
        ''' RegistroDuplicadoType uses a different state type.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' The per-line CSV. It stays Nothing when the response does not include one for this line.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' The optional duplicate detail. It stays Nothing unless the XML supplies that element.
        ''' </summary>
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
        ''' The error code is held as text for an unbounded xs:integer. Parse it explicitly if
        ''' numeric comparison is needed.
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
    ''' The anonymous nested period type for RespuestaMetalicoType. The attributes match its sibling
    ''' period classes, so element naming comes from the parent's PeriodoLiquidacion property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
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
    ''' One result line inside RespuestaLROComunitariasType.RespuestaLinea. It is keyed by an
    ''' invoice identifier and an external reference, and carries no period or counterparty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaType
        
        ''' <summary>
        ''' An IDFacturaComunitariaType. RespuestaBienType also uses this type, so the invoice key
        ''' read from either class has the same type.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' RefExterna is kept as text and returned as received. Nothing here checks that it matches
        ''' any value sent.
        ''' </summary>
        Private refExternaField As String
        
        ''' <summary>
        ''' The state for this line alone. It is independent of the envelope's EstadoEnvio.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Nothing unless the response includes duplicate detail for this line.
        ''' </summary>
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
        ''' The integer-typed schema element is mapped to String, so leading zeros or very long
        ''' values survive unchanged.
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
    ''' One result line inside RespuestaLRBienesInversionType.RespuestaLinea. It is the only result
    ''' class that combines a liquidation period with an invoice id, and it adds IdentificacionBien.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienType
        
        ''' <summary>
        ''' Uses its own anonymous RespuestaBienTypePeriodoLiquidacion. It is not interchangeable
        ''' with the period classes of the other results.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The invoice key shares IDFacturaComunitariaType with RespuestaComunitariaType, so one
        ''' helper can handle both.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Plain text identifying the item on this line, with no format enforced here.
        ''' </summary>
        Private identificacionBienField As String
        
        ''' <summary>
        ''' Text stored and returned unchanged, and omitted on write when Nothing.
        ''' </summary>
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
        ''' As in the other result classes, the error code stays as text. Check it for Nothing
        ''' before parsing.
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
        ''' The optional nested duplicate report. Setting it to Nothing drops the element on write.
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
    
    ''' <summary>
    ''' Same layout as the other nested period classes: Ejercicio as text and Periodo as
    ''' TipoPeriodoType, both without validation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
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
    ''' One result line inside RespuestaLRFRecibidasType.RespuestaLinea. It has the same members as
    ''' RespuestaExpedidaType, except that the invoice key is IDFacturaRecibidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaType
        
        ''' <summary>
        ''' The key type differs from the expedida and comunitaria results. Matching a line back to
        ''' its record must use this class's id type.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' This line's CSV. It stays Nothing when the line carries none.
        ''' </summary>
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
        ''' The error code is kept as text for the unbounded integer schema type.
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
        ''' The nested duplicate detail. It is present only when the XML provides it.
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
    
    ''' <summary>
    ''' One result line inside RespuestaLRFEmitidasType.RespuestaLinea. Its member layout mirrors
    ''' RespuestaRecibidaType, with IDFacturaExpedidaType as the invoice key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaType
        
        ''' <summary>
        ''' The invoice key type sets the result apart from the received-invoice variant. The two
        ''' ids cannot be assigned to each other.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        ''' <summary>
        ''' Nothing unless a RegistroDuplicado element is present for this line.
        ''' </summary>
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
        ''' String-held integer code, written back exactly as stored.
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
    ''' The common base of every response envelope here. Each XmlInclude lists one of the seven
    ''' derived envelope classes so the serializer can read or write them through a base-typed
    ''' reference, using xsi:type. A new envelope class must be added to this list, or serializing
    ''' it as the base type fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType))>  _
    Public Class RespuestaComunAltaType
        
        ''' <summary>
        ''' The envelope-level CSV, separate from the CSV on each RespuestaLinea item.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' The presentation details of the whole submission, shared by all lines of the derived
        ''' envelope.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' Uses the same CabeceraSii class as SuministroInformacion, so a header read from a
        ''' response can be compared with the one sent, member by member.
        ''' </summary>
        Private cabeceraField As CabeceraSii
        
        ''' <summary>
        ''' The state of the submission as a whole. Each line's own EstadoRegistro still has to be
        ''' checked, since they are separate values.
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
    ''' The header shape shared by the outgoing SuministroInformacion and the response base class.
    ''' It is mapped under the SuministroInformacion.xsd namespace, so changing it affects both
    ''' directions at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSii
        
        ''' <summary>
        ''' Holds the version marker as a VersionSiiType. It is stored and returned without checks.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        ''' <summary>
        ''' The header's holder, typed as PersonaFisicaJuridicaESType rather than the
        ''' PersonaFisicaJuridicaType used for counterparties in the result lines.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType
        
        ''' <summary>
        ''' The communication type key, passed through unchanged in both directions.
        ''' </summary>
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
    ''' An envelope whose lines are RespuestaOperacionesSegurosType. XmlSerializer writes base-class
    ''' members before derived ones, so the four shared envelope fields precede the RespuestaLinea
    ''' items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Starts as Nothing and changes only through the setter. Test for Nothing before looping
        ''' over the lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' Naming the element on an array makes each item a repeated RespuestaLinea element
        ''' directly under the envelope, with no wrapping list element. Removing the attribute would
        ''' introduce a wrapper and break matching with the schema.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                ' Returns the stored array itself, not a copy, so editing its items edits this
                ' envelope.
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' An envelope whose repeated RespuestaLinea items are RespuestaAgenciasViajesType, each
    ''' identified by period and counterparty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType
        
        ''' <summary>
        ''' Nothing until the serializer or a caller assigns it.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType
        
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
    ''' An envelope whose lines are RespuestaMetalicoType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaMetalicoType
        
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
    ''' An envelope whose lines are RespuestaComunitariaType, identified by invoice id and external
    ''' reference.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaComunitariaType
        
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
    ''' An envelope whose lines are RespuestaBienType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaBienType
        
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
    ''' An envelope whose lines are RespuestaRecibidaType. Its flat RespuestaLinea mapping matches
    ''' the sibling envelopes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaRecibidaType
        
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
    ''' An envelope whose lines are RespuestaExpedidaType, keyed by IDFacturaExpedidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaExpedidaType
        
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
    ''' The base of the outgoing request classes below that derive from it. It holds only the
    ''' header, so every derived request gets Cabecera from here, written before its own record
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacion
        
        ''' <summary>
        ''' The same CabeceraSii type as in responses. It is Nothing until assigned, and when it is
        ''' Nothing the serializer omits the header element.
        ''' </summary>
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
    ''' A request class in the SuministroLR.xsd namespace. Unlike the Suministro classes, it derives
    ''' from SuministroInformacionBaja rather than SuministroInformacion, and it is anonymous, so it
    ''' maps to an element-level schema definition.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class BajaLRCobrosMetalico
        Inherits SuministroInformacionBaja
        
        ''' <summary>
        ''' Nothing until assigned, so an unfilled request writes no record elements.
        ''' </summary>
        Private registroLRBajaCobrosMetalicoField() As LRBajaCobrosMetalicoType
        
        ''' <summary>
        ''' Each array item becomes a repeated RegistroLRBajaCobrosMetalico element with no wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaCobrosMetalico")>  _
        Public Property RegistroLRBajaCobrosMetalico() As LRBajaCobrosMetalicoType()
            Get
                Return Me.registroLRBajaCobrosMetalicoField
            End Get
            Set
                Me.registroLRBajaCobrosMetalicoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A request for LRAgenciasViajesType records, built on SuministroInformacion. Its header comes
    ''' from the base class and is written before the records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLRAgenciasViajes
        Inherits SuministroInformacion
        
        Private registroLRAgenciasViajesField() As LRAgenciasViajesType
        
        ''' <summary>
        ''' Items are written as repeated RegistroLRAgenciasViajes elements directly under this
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRAgenciasViajes")>  _
        Public Property RegistroLRAgenciasViajes() As LRAgenciasViajesType()
            Get
                ' Returns the stored array instance, so later changes to it show up in what gets
                ' serialized.
                Return Me.registroLRAgenciasViajesField
            End Get
            Set
                Me.registroLRAgenciasViajesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Like BajaLRCobrosMetalico, this class derives from SuministroInformacionBaja and carries
    ''' LRBajaAgenciasViajesType records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class BajaLRAgenciasViajes
        Inherits SuministroInformacionBaja
        
        Private registroLRBajaAgenciasViajesField() As LRBajaAgenciasViajesType
        
        ''' <summary>
        ''' Each item is written as its own RegistroLRBajaAgenciasViajes element, with no
        ''' surrounding list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaAgenciasViajes")>  _
        Public Property RegistroLRBajaAgenciasViajes() As LRBajaAgenciasViajesType()
            Get
                Return Me.registroLRBajaAgenciasViajesField
            End Get
            Set
                Me.registroLRBajaAgenciasViajesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A request for LROperacionesSegurosType records, with the header inherited from
    ''' SuministroInformacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class SuministroLROperacionesSeguros
        Inherits SuministroInformacion
        
        ''' <summary>
        ''' Nothing by default. Assign an array, even an empty one, before adding records through
        ''' other code.
        ''' </summary>
        Private registroLROperacionesSegurosField() As LROperacionesSegurosType
        
        ''' <summary>
        ''' Each item is written as its own RegistroLROperacionesSeguros element, in array order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLROperacionesSeguros")>  _
        Public Property RegistroLROperacionesSeguros() As LROperacionesSegurosType()
            Get
                Return Me.registroLROperacionesSegurosField
            End Get
            Set
                Me.registroLROperacionesSegurosField = value
            End Set
        End Property
    End Class
End Namespace
