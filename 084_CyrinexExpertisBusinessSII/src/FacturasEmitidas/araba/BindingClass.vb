' Maps XML reply and request documents onto plain property classes for XmlSerializer.
' RespuestaComunAltaType is the shared batch-reply base: it holds a submission CSV, presentation
' data, a CabeceraSii header and an overall send state. Seven subclasses each add a repeated
' RespuestaLinea array of one per-line result type. Every per-line result ends with the same tail
' of registration state, error code, error description, CSV and an optional RegistroDuplicadoType,
' while the identifying fields in front of that tail differ by type. No class here holds logic
' beyond field-backed properties. Option Compare Text makes any = or Like string comparison
' written in this file ignore case.
Option Compare Text

Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas.araba

Namespace FacturasEmitidas.araba

#Region " Respuesta "

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Backing array for the repeated RespuestaLinea elements. The getter returns this same
        ''' array, so changing an element through it changes this reply. When the array is Nothing,
        ''' no RespuestaLinea element is written on serialization.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType

        ''' <summary>
        ''' With XmlElement and no array wrapper, each item becomes a sibling RespuestaLinea element
        ''' directly under the reply. The serializer writes the base-class members first, so a reply
        ''' holding three insurance results serializes as CSV, DatosPresentacion, Cabecera and
        ''' EstadoEnvio, followed by three consecutive RespuestaLinea elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosType())
                ' Assignment stores the caller's array reference and takes no copy, so the caller
                ' and this reply then share the same items.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' The first of the fields that say which submitted record this result answers. None of
        ''' these properties carries an element-name attribute, so each XML element takes its
        ''' property's name. Reordering the properties would change the element sequence the
        ''' serializer writes and expects.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' The counterparty is typed PersonaFisicaJuridicaType, whereas the header's Titular uses
        ''' PersonaFisicaJuridicaESType. The two identities are therefore not interchangeable
        ''' objects.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' ClaveOperacion is the one field that sets this result apart from the travel-agency and
        ''' cash results, which otherwise carry the same period, counterparty and status members.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Per-record registration state. RegistroDuplicadoType below holds its own state typed
        ''' EstadoRegistroSIIType, not this EstadoRegistroType.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' The error code is held as text even though its XML type is integer, so this class
        ''' performs no numeric parsing. A caller that needs a number must convert it and handle an
        ''' absent code, which leaves the field Nothing.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' This CSV belongs to this single record. It is separate from the CSV on
        ''' RespuestaComunAltaType, which belongs to the whole submission.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Optional nested element whose type is reused by every per-line result class in this
        ''' file. It stays Nothing when the reply contains no RegistroDuplicado element.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' The period uses its own anonymous nested class, so its Ejercicio and Periodo children
        ''' are written inline under PeriodoLiquidacion rather than through a named schema type that
        ''' xsi:type could refer to.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType "integer" tells XmlSerializer that this String carries xs:integer content. The
        ''' property itself stays a String, so callers always receive text, never a numeric type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Free-text explanation that accompanies CodigoErrorRegistro. The two are independent
        ''' fields, and nothing here keeps them consistent with each other.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' A getter and setter over cSVField with no checks, so an empty string and Nothing are
        ''' both stored as given.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Exposes the shared duplicate-record element. Replacing it swaps the whole nested object
        ''' rather than updating its fields.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is a String rather than a number, so a year value round-trips exactly as
        ''' written. The same Ejercicio/Periodo pair is repeated in three other anonymous
        ''' PeriodoLiquidacion classes in this file.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Periodo is typed TipoPeriodoType. Together with Ejercicio it locates the settlement
        ''' period of the record.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain pass-through accessor. Neither Ejercicio nor Periodo is checked against the other.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroDuplicadoType

        ''' <summary>
        ''' Unlike the classes that contain it, this type is declared in the namespace also used by
        ''' SuministroInformacion and CabeceraSii. Its child elements are therefore qualified with
        ''' that namespace, not the response namespace around them.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' The state here is EstadoRegistroSIIType, a different type from the EstadoRegistroType
        ''' used at the RespuestaLinea level. Code reading both states must handle each type
        ''' separately.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same integer-as-text mapping as the per-line error code. The nested error code also
        ''' reaches callers as a String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Description paired with the nested error code above.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' Travel-agency result: the same members as the insurance result, minus ClaveOperacion. It
        ''' is keyed by settlement period and counterparty.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' Points to RespuestaAgenciasViajesTypePeriodoLiquidacion, a class distinct from the other
        ''' period classes even though its shape is identical. Instances cannot be shared across
        ''' result types.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Integer-typed XML content held as a String, as in the other result classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' The per-record CSV. It stays Nothing when the reply omits it for this line.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Year of the travel-agency settlement period, kept as text.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaMetalicoType

        ''' <summary>
        ''' Cash-operation result. Apart from its own period class, it has the same member set and
        ''' element order as the travel-agency result.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' The property type is RespuestaMetalicoTypePeriodoLiquidacion, so code that copies a
        ''' period from another result type must build a new object of this class.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Error code carried as text under an xs:integer mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional duplicate-record details for this cash operation.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Year field of the cash-operation period, kept as a String.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaComunitariaType

        ''' <summary>
        ''' Intra-community result. It is keyed by an IDFacturaComunitariaType invoice identifier
        ''' and a RefExterna string instead of a period and counterparty.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' RefExterna is a plain string echoed at line level. Nothing in this class enforces its
        ''' length or uniqueness.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' The invoice identifier type IDFacturaComunitariaType is shared with RespuestaBienType.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Error code as text, as in the other result classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaBienType

        ''' <summary>
        ''' The investment-goods result is the only line type here that combines a settlement period
        ''' with an invoice identifier. It adds IdentificacionBien between the two reference fields.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' IdentificacionBien is held as free text and serialized between IDFactura and RefExterna,
        ''' following property order.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' Its period class is separate from the other three, although it has the same two fields.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' A getter and setter over identificacionBienField with no validation, so an empty string
        ''' and Nothing are both stored as given.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Integer-typed XML content, held as a String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Year field of the investment-goods period, kept as text.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaRecibidaType

        ''' <summary>
        ''' Received-invoice result, keyed by IDFacturaRecibidaType plus RefExterna.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' The identifier type differs from the issued and intra-community variants, so these
        ''' identifiers are not interchangeable objects.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Error code as text.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaExpedidaType

        ''' <summary>
        ''' Issued-invoice result, keyed by IDFacturaExpedidaType plus RefExterna. It is the line
        ''' type carried by RespuestaLRFEmitidasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' The issued-invoice identifier of the record this line answers.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Error code as text. A caller that wants a number must convert it and handle Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional duplicate-record details for this issued invoice.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType))> _
    Partial Public Class RespuestaComunAltaType

        ''' <summary>
        ''' The XmlInclude list on this base lets a serializer built for RespuestaComunAltaType
        ''' write and read all seven subclasses through xsi:type. A new subclass not added to that
        ''' list fails with an unexpected-type error when serialized through the base type. This CSV
        ''' covers the whole submission.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Presentation data for the submission, typed DatosPresentacionType.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Echoes the CabeceraSii header. That same header class is also the only member of
        ''' SuministroInformacion.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        ''' <summary>
        ''' Overall send state of the batch, kept separate from the per-record EstadoRegistro of
        ''' each RespuestaLinea item. A batch state alone does not say which lines were accepted.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored header reference itself, so changes made through it affect this
        ''' reply.
        ''' </summary>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
                Me.cabeceraField = value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class CabeceraSii

        ''' <summary>
        ''' The three header fields appear in the same order as their properties. That order sets
        ''' the element sequence IDVersionSii, Titular, TipoComunicacion.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        ''' <summary>
        ''' Titular uses the ES variant of the identity type, unlike the Contraparte fields of the
        ''' result lines.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType
        ''' <summary>
        ''' Communication type of the submission, typed ClaveTipoComunicacionType.
        ''' </summary>
        Private tipoComunicacionField As ClaveTipoComunicacionType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property

        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set(ByVal value As ClaveTipoComunicacionType)
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Holds the travel-agency result lines. The batch-level fields come from
        ''' RespuestaComunAltaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

        ''' <summary>
        ''' Each RespuestaAgenciasViajesType item is written as its own RespuestaLinea element, with
        ''' no enclosing list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaAgenciasViajesType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Holds the cash-operation result lines, flattened like the other subclasses.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

        ''' <summary>
        ''' Uses the same element name as every sibling subclass, RespuestaLinea. The item type is
        ''' selected by the subclass, not by the element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Holds the intra-community result lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaComunitariaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Holds the investment-goods result lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaBienType

        ''' <summary>
        ''' For example, two RespuestaBienType items serialize as two RespuestaLinea elements after
        ''' the base-class elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaBienType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaBienType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Holds the received-invoice result lines.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Holds the issued-invoice result lines, each one a RespuestaExpedidaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

        ''' <summary>
        ''' Setting Nothing writes no lines. Setting an empty array also writes no RespuestaLinea
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaExpedidaType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

#End Region

#Region " Baja LR "

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SuministroInformacion

        ''' <summary>
        ''' Carries only the CabeceraSii header, in the same namespace as CabeceraSii itself.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Partial Public Class BajaLRFacturasEmitidas
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' Backing array of cancellation records. The class is an anonymous type in the
        ''' SuministroLR namespace, and it inherits the rest of its content from
        ''' SuministroInformacionBaja.
        ''' </summary>
        Private registroLRBajaExpedidasField() As LRBajaExpedidasType

        ''' <summary>
        ''' Each LRBajaExpedidasType item is written as a sibling RegistroLRBajaExpedidas element.
        ''' The getter returns the stored array without copying it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaExpedidas")> _
        Public Property RegistroLRBajaExpedidas() As LRBajaExpedidasType()
            Get
                Return Me.registroLRBajaExpedidasField
            End Get
            Set(ByVal value As LRBajaExpedidasType())
                Me.registroLRBajaExpedidasField = value
            End Set
        End Property
    End Class

#End Region

End Namespace
