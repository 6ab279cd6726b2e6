' Holds XML-serializable data classes that System.Xml.Serialization maps to and from response and
' request documents in several schema namespaces. RespuestaComunAltaType carries the batch-level
' fields (CSV, DatosPresentacion, Cabecera, EstadoEnvio), and seven subclasses each add a repeated
' RespuestaLinea element whose items are one of the seven per-line response classes. Every line
' class ends with the same status group (EstadoRegistro, CodigoErrorRegistro,
' DescripcionErrorRegistro, CSV, RegistroDuplicado), while its leading identification members
' differ by kind. No member runs logic: each property reads or writes one private backing field,
' so any checking is left to the serializer and to callers. Option Compare Text affects only VB's
' own string comparisons, none of which occur here, and not how the serializer matches element
' names.
Option Compare Text
Option Explicit On
Option Strict On
Imports System

Namespace FacturasRecibidas.bizkaia

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' Item type of RespuestaLROperacionesSegurosType.RespuestaLinea. Unlike the invoice-based
        ''' line classes, it is identified by PeriodoLiquidacion, Contraparte and ClaveOperacion
        ''' rather than by an IDFactura. This field starts as Nothing and stays so until a caller
        ''' assigns it or the serializer reads a PeriodoLiquidacion element.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Same PersonaFisicaJuridicaType as the Contraparte of the AgenciasViajes and Metalico
        ''' lines, so one object can be reused across those three kinds; when Nothing, the
        ''' serializer writes no Contraparte element.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Of all the line classes here, only this one carries ClaveOperacion.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Per-line status typed EstadoRegistroType. The nested RegistroDuplicado keeps its own
        ''' status as EstadoRegistroSIIType, a distinct type, so the two are read and set
        ''' separately.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Kept as String even though the property maps it to xs:integer, so a code of any length
        ''' passes through without being parsed into a .NET numeric type here; Nothing leaves the
        ''' element out.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Free text that accompanies CodigoErrorRegistro; nothing in this class ties the two, so
        ''' either can be set or absent on its own.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Line-level CSV, separate from the batch-level CSV on RespuestaComunAltaType; both are
        ''' plain strings with no format check in this code.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Nested status block; when Nothing, the whole RegistroDuplicado element is omitted, so
        ''' code reading a deserialized line has to test it before touching its members.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' Without explicit Order values, element order comes from the order in which the
        ''' serializer reflects these properties, which follows declaration order; moving properties
        ''' around can reorder the written XML.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RespuestaOperacionesSegurosTypePeriodoLiquidacion)
                ' Stores the reference as given, with no copy, so a PeriodoLiquidacion object
                ' assigned to several lines is shared by all of them.
                Me.periodoLiquidacionField = Value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = Value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' DataType integer makes the serializer treat this String as the schema's xs:integer type.
        ''' That type allows values wider than Integer or Long, which is why a string backs it;
        ''' switching the property to a numeric type would change that mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' Getter and setter pass the string straight through; an empty string is written as an
        ''' empty CSV element, while Nothing writes none.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored RegistroDuplicadoType instance itself, so changes a caller makes to
        ''' its members show up in this line object.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(value As RegistroDuplicadoType)
                Me.registroDuplicadoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio and Periodo form the nested PeriodoLiquidacion of the insurance line.
        ''' AnonymousType:=True keeps this class out of the named schema types. Its shape matches
        ''' the other three *PeriodoLiquidacion classes in this file, but as a separate class it
        ''' cannot be assigned across line kinds, so values must be copied member by member.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Holds TipoPeriodoType as given; this code does not relate it to Ejercicio.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Text with no range or digit check on assignment, so any string, including an empty one,
        ''' is stored and serialized unchanged.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(value As String)
                Me.ejercicioField = Value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class RegistroDuplicadoType

        ''' <summary>
        ''' Used for the RegistroDuplicado member of every line class in this file. Its XmlType sits
        ''' in the SuministroInformacion namespace rather than the response one, so its child
        ''' elements default to that other namespace when written, while the RegistroDuplicado
        ''' element itself takes the parent line's namespace.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        ''' <summary>
        ''' Same string-for-xs:integer arrangement as the line-level CodigoErrorRegistro, held
        ''' separately so the duplicate's error and the line's own error can differ.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' EstadoRegistroSIIType differs from the EstadoRegistroType on the line classes, so the
        ''' line status and the duplicate status are two independent values.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroSIIType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' Same integer mapping as on the line classes; a non-numeric string is still accepted by
        ''' this setter, because the property stores whatever it is given.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' Nothing omits the description element; an empty string writes it with no content.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' Same member layout as RespuestaOperacionesSegurosType without ClaveOperacion; item type
        ''' of RespuestaLRAgenciasViajesType.RespuestaLinea.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Shares PersonaFisicaJuridicaType with the insurance and Metalico lines; the setter keeps
        ''' the caller's instance, so later edits to that object change this line too.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Line status only; the batch-wide EstadoEnvio lives on the RespuestaComunAltaType parent
        ''' and is not derived from these values here.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Same RegistroDuplicadoType as every other line class, so code that inspects duplicates
        ''' can treat all line kinds alike through this member.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RespuestaAgenciasViajesTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = Value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' String mapped to xs:integer as in the other line classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property

        ''' <summary>
        ''' Nothing unless a RegistroDuplicado element was read or a caller assigned one.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(value As RegistroDuplicadoType)
                Me.registroDuplicadoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Anonymous PeriodoLiquidacion of the AgenciasViajes line, a separate class with the same
        ''' two members as its insurance, Metalico and Bien counterparts.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(value As String)
                Me.ejercicioField = Value
            End Set
        End Property

        ''' <summary>
        ''' Periodo is stored without reference to Ejercicio; any consistency between them is up to
        ''' the caller.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoType

        ''' <summary>
        ''' Same member set as RespuestaAgenciasViajesType but a separate class, so instances of the
        ''' two are not interchangeable; item type of RespuestaLRIMetalicoType.RespuestaLinea.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Contraparte is Nothing by default; the serializer omits it in that case, and code
        ''' reading it should allow for that.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Line-level CSV of a Metalico line, independent of the CSV on the enclosing
        ''' RespuestaLRIMetalicoType.
        ''' </summary>
        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RespuestaMetalicoTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = Value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' xs:integer mapping over a String backing field, as in the sibling line classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property

        ''' <summary>
        ''' Reference stored as assigned; no default object is created, so the getter can return
        ''' Nothing.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(value As RegistroDuplicadoType)
                Me.registroDuplicadoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' PeriodoLiquidacion of the Metalico line; anonymous and distinct from the other three
        ''' period classes despite matching members.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(value As String)
                Me.ejercicioField = Value
            End Set
        End Property

        ''' <summary>
        ''' Periodo defaults to whatever the TipoPeriodoType default is until set or deserialized.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaComunitariaType

        ''' <summary>
        ''' Identified by IDFactura of IDFacturaComunitariaType plus RefExterna instead of a period
        ''' and counterparty; item type of RespuestaLROComunitariasType.RespuestaLinea.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Plain string with no link to IDFactura enforced here; Nothing omits the RefExterna
        ''' element.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' Returns the stored identifier object itself; callers that modify it change this line.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = Value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' Error code kept as text mapped to xs:integer, matching every other line class.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when no RegistroDuplicado element was present in the read XML.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(value As RegistroDuplicadoType)
                Me.registroDuplicadoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienType

        ''' <summary>
        ''' Combines both identification styles: PeriodoLiquidacion, an IDFacturaComunitariaType
        ''' IDFactura, IdentificacionBien and RefExterna, followed by the shared status group; item
        ''' type of RespuestaLRBienesInversionType.RespuestaLinea.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Typed IDFacturaComunitariaType, the same type RespuestaComunitariaType uses, so one
        ''' identifier object can be placed on lines of both kinds unchanged.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free-form string; this class does no lookup or format check on it.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' RefExterna here is independent of IdentificacionBien and IDFactura; none of the three is
        ''' required by this code.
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
            Set(value As RespuestaBienTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = Value
            End Set
        End Property

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(value As String)
                Me.identificacionBienField = Value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = Value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' Same String-as-xs:integer mapping as the other line classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property

        ''' <summary>
        ''' Shared RegistroDuplicadoType; stays Nothing unless supplied.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(value As RegistroDuplicadoType)
                Me.registroDuplicadoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' PeriodoLiquidacion of the Bien line, the fourth anonymous period class in this file with
        ''' the same Ejercicio and Periodo pair.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(value As String)
                Me.ejercicioField = Value
            End Set
        End Property

        ''' <summary>
        ''' Stored as given; no relation to the enclosing line's IDFactura is checked.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaRecibidaType

        ''' <summary>
        ''' Invoice-based line whose IDFactura is IDFacturaRecibidaType, distinct from the
        ''' Comunitaria and Expedida identifier types; item type of
        ''' RespuestaLRFRecibidasType.RespuestaLinea.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' Optional text; Nothing means no RefExterna element.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' Only this line class uses IDFacturaRecibidaType, so an identifier from another line kind
        ''' cannot be assigned here without conversion.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = Value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' Error code as a String mapped to xs:integer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property

        ''' <summary>
        ''' Reference kept as assigned and returned without copying.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(value As RegistroDuplicadoType)
                Me.registroDuplicadoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaExpedidaType

        ''' <summary>
        ''' Counterpart of RespuestaRecibidaType with IDFactura typed IDFacturaExpedidaType; item
        ''' type of RespuestaLRFEmitidasType.RespuestaLinea.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' IDFacturaExpedidaType is used only by this line class in this file.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = Value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' Same xs:integer mapping as the other error-code properties.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property

        ''' <summary>
        ''' Stays Nothing unless a duplicate block was read or assigned.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(value As RegistroDuplicadoType)
                Me.registroDuplicadoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType))>  _
    Partial Public Class RespuestaComunAltaType

        ''' <summary>
        ''' Base of the seven RespuestaLR* batch responses. The XmlInclude list on this class lets a
        ''' serializer built for the base type read and write any of them, marking the real subclass
        ''' with xsi:type, so a new subclass only works through the base type if it is added to that
        ''' list. The serializer writes these base members before the subclass's RespuestaLinea
        ''' elements.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Passed through untouched; Nothing omits DatosPresentacion from the output.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Same CabeceraSii class that SuministroInformacion.Cabecera uses, so one header object
        ''' can be placed on both without conversion.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        ''' <summary>
        ''' Batch-wide status, held apart from each line's EstadoRegistro; nothing here derives one
        ''' from the other.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' Batch-level CSV; a subclass's lines carry their own CSV values in addition to this one.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacionType)
                Me.datosPresentacionField = Value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(value As CabeceraSii)
                Me.cabeceraField = Value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(value As EstadoEnvioType)
                Me.estadoEnvioField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraSii

        ''' <summary>
        ''' Header shared by requests and responses. Its XmlType is in the SuministroInformacion
        ''' namespace, so its child elements default to that namespace even when it sits inside a
        ''' response-namespace parent.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Titular uses PersonaFisicaJuridicaESType, not the PersonaFisicaJuridicaType used for
        ''' Contraparte on the line classes, so the two are not interchangeable.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Stored as given; this class does not check it against the line kinds in the batch.
        ''' </summary>
        Private tipoComunicacionField As ClaveTipoComunicacionType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(value As VersionSiiType)
                Me.iDVersionSiiField = Value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(value As PersonaFisicaJuridicaESType)
                Me.titularField = Value
            End Set
        End Property

        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set(value As ClaveTipoComunicacionType)
                Me.tipoComunicacionField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Array of the insurance line type. Nothing or an empty array yields no RespuestaLinea
        ''' elements.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType

        ''' <summary>
        ''' XmlElementAttribute on an array property writes each item as its own RespuestaLinea
        ''' element directly under the batch, with no wrapper element around the list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaOperacionesSegurosType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Lines of an AgenciasViajes batch; the getter returns this same array, so a caller that
        ''' edits items or slots changes the object in place.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

        ''' <summary>
        ''' Flattened into sibling RespuestaLinea elements placed after the inherited base members.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaAgenciasViajesType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Items are RespuestaMetalicoType; array length equals the number of RespuestaLinea
        ''' elements written.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaMetalicoType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Comunitaria lines; the stored array is the caller's own when set, not a copy.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaComunitariaType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Bien lines; a Nothing entry inside the array is a null reference the serializer has to
        ''' handle, since no item is checked here.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaBienType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Recibida lines for this batch; the setter replaces the whole array reference at once.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaRecibidaType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Partial Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Expedida lines; the same RespuestaLinea element name is reused across all seven
        ''' subclasses, and the item class is chosen by which subclass is being read.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaExpedidaType())
                Me.respuestaLineaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SuministroInformacion

        ''' <summary>
        ''' Carries only the shared CabeceraSii header, in the SuministroInformacion namespace.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(value As CabeceraSii)
                Me.cabeceraField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Partial Public Class BajaLRFacturasRecibidas
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' Anonymous type in the SuministroLR namespace that adds repeated RegistroLRBajaRecibidas
        ''' elements to the members it inherits from SuministroInformacionBaja. An array of Nothing
        ''' writes no such elements, and an empty array writes none either.
        ''' </summary>
        Private registroLRBajaRecibidasField() As LRBajaRecibidasType

        ''' <summary>
        ''' Flattened like the RespuestaLinea arrays: one RegistroLRBajaRecibidas element per item,
        ''' with no enclosing list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaRecibidas")>  _
        Public Property RegistroLRBajaRecibidas() As LRBajaRecibidasType()
            Get
                Return Me.registroLRBajaRecibidasField
            End Get
            Set(value As LRBajaRecibidasType())
                Me.registroLRBajaRecibidasField = Value
            End Set
        End Property
    End Class
End Namespace
