' Maps the reply to a cancellation (Baja) submission to the Araba SII service onto plain classes
' that XmlSerializer fills from XML and writes back out. RespuestaComunBajaType holds the
' submission-level CSV, DatosPresentacion, Cabecera and EstadoEnvio. Each of its eight subclasses
' adds a RespuestaLinea array whose element type is one of the line classes declared above it. A
' line class carries an identifier (a period and counterparty, an invoice ID, or both), a per-line
' status with an error code and text, and in most cases a per-line CSV. Every property only stores
' or returns its backing field with no checks, so no call order matters, and any validation of
' values is left to the code that reads them.
Option Compare Text

Imports System
Imports System.Xml
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.araba


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' One reply line for a cancelled insurance-operations record, identified by its period,
        ''' counterparty and operation key. The class is Partial, so helper members can be added in
        ''' a separate file without touching these declarations.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' No constructor is declared, so XmlSerializer creates each line through the implicit
        ''' parameterless one. If a constructor with parameters is added here or in another part of
        ''' this Partial class, a parameterless one must be kept, or creating the serializer fails.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Only the insurance line type carries ClaveOperacion. The agency and cash line types are
        ''' otherwise the same shape.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' The serializer sets this independently of CodigoErrorRegistro and
        ''' DescripcionErrorRegistro, so none of the three is derived from the others here. Read all
        ''' three together to judge a line.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Holds the element text exactly as received. An absent element leaves Nothing and an
        ''' empty element gives an empty string, so String.IsNullOrEmpty covers both cases when
        ''' checking whether an error code came back.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' No code here ties this to CodigoErrorRegistro. Both may be present or either may be
        ''' missing, and setting one never updates the other.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Receipt code for this line only. The receipt code for the whole submission is
        ''' RespuestaComunBajaType.CSV.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' When serialized, elements are written in declaration order. Reordering these properties
        ''' therefore changes the element order produced.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
            Get
                ' Returns the stored object itself and not a copy, so changing Ejercicio or
                ' Periodo on the result changes this line's period as well.
                Return Me.periodoLiquidacionField
            End Get
            Set
                ' No check on assignment. Assigning Nothing makes the serializer leave the
                ' PeriodoLiquidacion element out of any XML written from this object.
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The element name comes from the property name, qualified in the RespuestaSuministro.xsd
        ''' namespace of the declaring class. Renaming this property changes the element it matches,
        ''' and a reply using the old name would then leave it Nothing.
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
        ''' None of the line classes in this file declares a shared base type or interface. Code
        ''' written over the three period-and-counterparty line types in common must therefore cast
        ''' to this class before it can read ClaveOperacion.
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
        ''' Kept apart from the submission-level EstadoEnvio on the reply object. A line's outcome
        ''' has to be read here, line by line, and not taken from the envelope.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer accepts DataType "integer" only on a String property, so the error code
        ''' stays text and is not converted to a number. To make it numeric, change or remove the
        ''' DataType in the same edit, or building the serializer for this type fails.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' The result is compared as text, so "0042" and "42" are different values. Parse
                ' with Integer.TryParse first when codes must match by number.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Comes straight from the reply XML with no mapping. Branch on CodigoErrorRegistro rather
        ''' than on the wording of this text.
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
        ''' Nothing here links this value to EstadoRegistro, so whether it is set says nothing, on
        ''' its own, about the line's status.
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' The period is declared inline in the schema (AnonymousType), so each line type gets its
        ''' own period class. The four period classes are identical in shape but are separate types,
        ''' so one cannot be assigned to another. Keep them separate so each still maps to its own
        ''' inline element.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Set independently of Ejercicio, and nothing here checks that both are present. A period
        ''' carrying only one of the two deserializes without error.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' The year is kept as text, so no numeric or range check is applied when it is read. Any
        ''' conversion, and any failure from a non-numeric value, happens in the caller.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                ' A value such as "X" comes back unchanged. Integer.Parse on it in the caller
                ' throws FormatException, while Integer.TryParse returns False and leaves the
                ' target at 0.
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property

        ''' <summary>
        ''' Returned as stored, with no range or consistency check against Ejercicio.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' One reply line for a cancelled travel-agency record. It has the same fields as the
        ''' insurance line except ClaveOperacion.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Same element name and type as the insurance line's Contraparte. Code that reads the
        ''' counterparty can be written once against PersonaFisicaJuridicaType and fed from either
        ''' line class.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' SerializableAttribute means runtime serialization keys on private field names such as
        ''' this one, while XmlSerializer keys on public property names. Renaming a field affects
        ''' only the first, and renaming a property only the second.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Typed to this class's own period class, so a period object taken from an insurance line
        ''' cannot be assigned here. Copy Ejercicio and Periodo across into a new
        ''' RespuestaAgenciasViajesBajaTypePeriodoLiquidacion instead.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                ' DebuggerStepThrough on the class makes the debugger step over this setter. To
                ' see a value arrive, break in the calling code or watch the field.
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

        ''' <summary>
        ''' Independent of Contraparte and PeriodoLiquidacion. A line can carry a status while
        ''' either identifier is missing, and no code here rejects that.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same rule as every CodigoErrorRegistro in this file: DataType "integer" requires a
        ''' String property.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Same handling as the insurance line's code: absent gives Nothing and empty gives
                ' "". Test for both before converting.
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
                ' Plain assignment. A long or multi-line description is stored in full, with no
                ' trimming or length limit.
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                ' Setting this affects only this line. The submission-level CSV on the reply
                ' object is a separate field and stays unchanged.
                Me.cSVField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' No initialiser, so Nothing until the Ejercicio element is read. An empty Ejercicio
        ''' element yields an empty string instead of Nothing.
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
                ' Returns the stored value as is. Nothing here reconciles it with Ejercicio.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoBajaType

        ''' <summary>
        ''' One reply line for a cancelled cash record. It has the same fields as the travel-agency
        ''' line and its own period class.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Same type as the counterparty on the insurance and travel-agency lines, so one helper
        ''' taking PersonaFisicaJuridicaType serves all three.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Returns the shared period object. If code assigns one instance to two lines, editing it
        ''' through either line changes both.
        ''' </summary>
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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Example: element text "123" is returned as the string "123", and CInt gives 123.
                ' CInt on Nothing gives 0, so test for Nothing first, or a missing code looks the
                ' same as code 0.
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
                ' Stored exactly as given. Assigning an empty string writes an empty element,
                ' while Nothing omits the element when serialized.
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                ' Independent of EstadoRegistro and of the error pair on this line. Nothing here
                ' clears it when an error code is set.
                Me.cSVField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion

        Private ejercicioField As String

        ''' <summary>
        ''' Same field and type as the other period classes, but reached only through
        ''' RespuestaMetalicoBajaType.PeriodoLiquidacion.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                ' No check is made here, so values that do not form a number are accepted until a
                ' caller converts them.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaBajaType

        ''' <summary>
        ''' One reply line for a cancelled intra-community record. The line is identified by invoice
        ''' ID and RefExterna rather than by period and counterparty.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' External reference carried by the reply line, as plain text with no format or length
        ''' check. Nothing when the element is absent.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Returns the stored IDFacturaComunitariaType reference itself. This getter makes no copy.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Because there is no period or counterparty on this class, this and IDFactura are the
        ''' only values on the line that can match it to the record it answers.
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
                ' Plain assignment with no notification, so nothing else in the reply is updated
                ' when the status changes.
                Me.estadoRegistroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Returned as raw text for the same reason as every other CodigoErrorRegistro: the
                ' property is declared String.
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
                ' Read only from this line's CSV element. The reply-level CSV is never copied down
                ' into it.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaType

        ''' <summary>
        ''' One reply line for a cancelled asset record. This is the only line type that carries
        ''' both a period and an invoice ID, plus IdentificacionBien.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Uses the same invoice ID type as the intra-community line, not the received or issued
        ''' invoice ID types.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Plain text with no format check. It is set independently of IDFactura, so after
        ''' deserialization a line may carry either one, both or neither.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Declared first, so the serializer writes PeriodoLiquidacion before IDFactura,
        ''' IdentificacionBien and RefExterna on this line.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Shares its type with RespuestaComunitariaBajaType.IDFactura, so one invoice ID object
        ''' can be assigned to lines of both classes. Both then refer to the same object.
        ''' </summary>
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

        ''' <summary>
        ''' Nothing when the element is absent and "" when it is empty, which lets a caller tell an
        ''' omitted reference from a blank one.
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
                ' Same handling as on every other line class: check for Nothing or "" before
                ' converting to a number.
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
                ' Absent from the payment line class, but present here, so a per-line receipt code
                ' can be read for asset lines.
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienBajaTypePeriodoLiquidacion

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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaBajaType

        ''' <summary>
        ''' One reply line for a cancelled received invoice. Its ID type is shared with the payment
        ''' line below, not with the issued invoice line.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Plain text. It is not checked against the values inside IDFactura, so the two may refer
        ''' to different records without any error here.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Same type as RespuestaRecibidaPagoType.IDFactura, so a received-invoice line and a
        ''' payment line can be matched by comparing the members of this object.
        ''' </summary>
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

        ''' <summary>
        ''' Read together with CodigoErrorRegistro below. Neither property checks that the two
        ''' agree.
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
                ' Nothing when the reply line carries no CSV element. Callers that log receipt
                ' codes have to handle that case.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaBajaType

        ''' <summary>
        ''' One reply line for a cancelled issued invoice, identified by IDFacturaExpedidaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Typed IDFacturaExpedidaType, so an ID taken from a received-invoice or payment line
        ''' cannot be assigned here without building a new object of this type.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared after IDFactura, so the serializer writes it after the invoice ID on the line.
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
                ' An empty element yields "" here. Converting "" with CInt throws
                ' InvalidCastException, so check it before converting.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' A payment line has no CSV and no RefExterna, unlike the other cancellation line types in
        ''' this file. Code that reads a per-line receipt code or external reference cannot treat
        ''' this type like the rest.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' With no CSV on this class, EstadoRegistro and the error code and text are the only
        ''' per-line results a payment line returns.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Returns the shared ID object. Changing its members through this getter changes this
        ''' payment line too.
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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Same raw-text handling as the other lines. An absent element leaves Nothing,
                ' which CInt turns into 0.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType))>  _
    Partial Public Class RespuestaComunBajaType

        ''' <summary>
        ''' Base class for the eight per-book cancellation replies. The XmlInclude list on this
        ''' class is how the serializer recognises those subclasses when a reply names its type
        ''' through xsi:type, or when an object of a subclass is serialized through a base-typed
        ''' member. A new reply subclass must be added to that list as well, or the serializer fails
        ''' at runtime with an unexpected-type error. This CSV belongs to the whole submission, and
        ''' each line also carries its own.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' The DatosPresentacion element itself is matched in this class's RespuestaSuministro.xsd
        ''' namespace, while its children are matched in the namespace of DatosPresentacionType.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' No line class in this file carries a holder of its own, so the holder is reachable only
        ''' through this header's Titular.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        ''' <summary>
        ''' State of the submission as a whole. For the result of each line, read that line's
        ''' EstadoRegistro, CodigoErrorRegistro and DescripcionErrorRegistro.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' Inherited by all eight reply classes. As a base-class member, it is written before their
        ''' RespuestaLinea elements.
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
                ' Returns the stored DatosPresentacionType instance, so edits through it change
                ' this reply.
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSiiBaja
            Get
                ' Nothing when the reply has no Cabecera element. Check it before reading
                ' Cabecera.Titular or Cabecera.IDVersionSii.
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                ' Set only from the EstadoEnvio element. Nothing here computes it from the lines'
                ' EstadoRegistro values, so the two can disagree.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacionType

        ''' <summary>
        ''' This type, CabeceraSiiBaja and PersonaFisicaJuridicaESType are bound to the
        ''' SuministroInformacion.xsd namespace, not RespuestaSuministro.xsd. Their child elements
        ''' are matched in that namespace. Elements that arrive in another namespace are skipped as
        ''' unknown nodes without an exception, and the fields stay Nothing.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' No parsing is done, so any text, including an empty string, is stored as received.
        ''' </summary>
        Private timestampPresentacionField As String

        ''' <summary>
        ''' A separate field from Cabecera.Titular.NIF. Nothing here compares the two values or
        ''' keeps them equal.
        ''' </summary>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set
                Me.nIFPresentadorField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as the text received and not parsed into a date here. Format handling and parse
        ''' errors belong to whoever reads this value.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSiiBaja

        ''' <summary>
        ''' Header of the cancellation submission as carried in the reply. Its child elements are
        ''' read in the SuministroInformacion.xsd namespace.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Nothing when the Titular element is absent or arrives in another namespace. Check it
        ''' before reading NIF or NombreRazon.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                ' Returned as stored. Nothing here checks the version against any expected value.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Holder identification used by CabeceraSiiBaja. These are plain strings: no NIF format
        ''' check is made when the reply is read.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Nothing here requires it. An absent element leaves Nothing, and an empty one leaves "".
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
                ' Returned exactly as received, including any spaces or letter case in the text.
                ' Trim or normalise it before comparing with a stored identifier.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' The other RespuestaLinea arrays in this file follow the same pattern: repeated elements
        ''' with no wrapper, and Nothing until set.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' A named XmlElement on an array, with no XmlArray wrapper, means each line arrives as a
        ''' repeated RespuestaLinea element directly under the reply, not inside a container
        ''' element. Nothing in this class initialises the array, so check it for Nothing before
        ''' looping over the lines.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                ' Returns the stored array itself, not a copy, so assigning to an element of the
                ' result changes this reply. Three RespuestaLinea elements give Length 3 and
                ' indexes 0 to 2, in document order.
                Return Me.respuestaLineaField
            End Get
            Set
                ' Replaces the whole array. To add a line, build a longer array, for example with
                ' ReDim Preserve on a local copy, and assign it back.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' The base members CSV, DatosPresentacion, Cabecera and EstadoEnvio are serialized before
        ''' this array, so the RespuestaLinea elements come last in the reply.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' Switching this to XmlArray would make the serializer expect a wrapper element, and it
        ''' would then no longer match bare RespuestaLinea elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                ' Each entry can still be Nothing if code has put Nothing into the array, so check
                ' entries as well as the array when looping.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaMetalicoBajaType

        ''' <summary>
        ''' The element name is the same in all eight reply classes. The subclass used, and so the
        ''' line type, decides how each RespuestaLinea is read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                ' Returns the shared array. Sorting it in place reorders the lines held by this
                ' reply.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Typed to the intra-community line, so its entries carry IDFactura and RefExterna instead
        ''' of a period and counterparty.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                ' Returns the array as stored. Match an entry to its record through IDFactura and
                ' RefExterna.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each entry may hold a period, an invoice ID and an asset identifier at once, so matching
        ''' lines to records can use any of the three.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                ' Returns the array as stored. No copy is made, and no filtering is applied to it.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Entries share their invoice ID type with the payment reply's lines. Only this class's
        ''' lines have CSV and RefExterna.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                ' Loop with For Each only after checking the array for Nothing. A For Each over
                ' Nothing throws NullReferenceException.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Entries use IDFacturaExpedidaType, so invoice-matching code written for the
        ''' received-invoice reply cannot be reused here unchanged.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaBajaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                ' Returns the stored array. Assigning a new array through the setter does not
                ' affect arrays already handed out by this getter.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Payment lines use RespuestaRecibidaPagoType, which has no per-line CSV.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

        ''' <summary>
        ''' Same flat RespuestaLinea mapping as the other reply classes. Only the line type differs.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                ' Code that collects per-line receipt codes from every reply type must skip this
                ' one, since its entries have no CSV property.
                Return Me.respuestaLineaField
            End Get
            Set
                ' Plain replacement with no check on contents. An array holding Nothing entries is
                ' accepted as is.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

End Namespace
