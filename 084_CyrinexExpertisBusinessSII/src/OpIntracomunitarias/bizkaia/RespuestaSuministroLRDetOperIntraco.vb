' Holds the reply data returned by the remote service for several kinds of register line, plus the
' completion arguments for three asynchronous calls (Suministro, Anulacion and Consulta). Each
' Respuesta*Type class is one reply line. It names the record it answers, gives that line's
' EstadoRegistro, and may add an error code and text, a CSV value and duplicate-record details.
' RespuestaLRIMetalicoType stacks an array of RespuestaMetalicoType lines under the
' submission-level fields it inherits from RespuestaComunAltaType. XmlSerializer fills all of
' these through their public properties. The event-args classes expose the first element of the
' array passed to their constructor as the typed reply.
Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoType

        ''' <summary>
        ''' Reply line that identifies its record by PeriodoLiquidacion plus Contraparte instead of
        ''' an IDFactura. Unlike the invoice-based line classes below, it has no RefExterna field.
        ''' RespuestaLRIMetalicoType collects these lines.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Counterpart of this line, typed PersonaFisicaJuridicaType rather than the
        ''' PersonaFisicaJuridicaESType used for CabeceraSii.Titular.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Outcome for this single line, distinct from the EstadoEnvio that RespuestaComunAltaType
        ''' carries for the whole submission. Callers need both to tell an overall result from a
        ''' per-line one.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Backing text for CodigoErrorRegistro. It stays Nothing when the reply carries no such
        ''' element, since nothing here assigns a default.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Per-line CSV, kept apart from the submission-level CSV inherited from
        ''' RespuestaComunAltaType.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Filled only when the reply includes duplicate-record details; otherwise it is left as
        ''' Nothing.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                ' Every accessor in the Respuesta*Type classes just returns or stores its backing
                ' field with no checks. The getter therefore hands out the same object reference
                ' the setter received, and changes made through it are seen by every holder.
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoTypePeriodoLiquidacion)
                ' Accepts Nothing, and XmlSerializer then omits the PeriodoLiquidacion element
                ' when writing.
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                ' The schema type xs:integer has no fixed range, so the value is held as a String
                ' and read back exactly as written. No numeric check or conversion happens here,
                ' so convert it explicitly when a number is needed.
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                ' Free text that goes with CodigoErrorRegistro. The two are stored in separate
                ' fields and set independently, so either may be Nothing without the other.
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Nested period type mapped as an anonymous schema type. It serializes only inline inside
        ''' the PeriodoLiquidacion element of RespuestaMetalicoType and has no XML type name of its
        ''' own.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <remarks/>
        Public Property Ejercicio() As String
            Get
                ' Ejercicio is kept as text, so its digits and any leading zeros pass through
                ' unchanged instead of being normalised as a number.
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunitariaType

        ''' <summary>
        ''' Reply line keyed by an IDFacturaComunitariaType. RespuestaLROComunitariasType collects
        ''' these, and that is the Result type of
        ''' SuministroLRDetOperacionIntracomunitariaCompletedEventArgs.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' RefExterna is carried as plain text and is never read or interpreted by these classes.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                ' Each reply line class declares its own EstadoRegistro, CodigoErrorRegistro,
                ' DescripcionErrorRegistro, CSV and RegistroDuplicado fields with no shared line
                ' base class. A change to one of them must be repeated in the others by hand.
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Same xs:integer-as-String mapping as in RespuestaMetalicoType, so no numeric
                ' range applies to the stored text.
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienType

        ''' <summary>
        ''' Combines the period key of RespuestaMetalicoType with the invoice key of
        ''' RespuestaComunitariaType, and adds IdentificacionBien. RespuestaLRBienesInversionType
        ''' collects these lines.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Reuses IDFacturaComunitariaType, the same invoice-ID type that RespuestaComunitariaType
        ''' uses.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' IdentificacionBien is plain text with no format enforced by this class.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Same two fields as RespuestaMetalicoTypePeriodoLiquidacion but a distinct class, because
        ''' each anonymous type belongs to one parent element. Since neither class derives from the
        ''' other, a value of one cannot be assigned to a property typed as the other.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaType

        ''' <summary>
        ''' Reply line keyed by IDFacturaRecibidaType; RespuestaLRFRecibidasType holds an array of
        ''' these.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                ' IDFacturaRecibidaType differs from the ID types of the other line classes, so
                ' lines of different kinds share no common invoice-ID type.
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaExpedidaType

        ''' <summary>
        ''' Reply line keyed by IDFacturaExpedidaType; its container class is
        ''' RespuestaLRFEmitidasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Lines of this reply. XmlElementAttribute("RespuestaLinea") writes each array item as its
        ''' own repeated RespuestaLinea element directly under the reply, with no wrapping array
        ''' element. These come after the fields inherited from RespuestaComunAltaType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaMetalicoType())
                ' Stores the caller's array as given, so later edits to that array's items show up
                ' here too.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class SuministroLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Result array passed in on completion; only element 0 is ever read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Declared Friend, so only code in this assembly can create these. Exception and cancelled
        ''' go to the base class, which RaiseExceptionIfNecessary consults before any result is
        ''' read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <remarks/>
        Public ReadOnly Property Result() As RespuestaLROComunitariasType
            Get
                ' Throws a TargetInvocationException wrapping Error if the call failed, or an
                ' InvalidOperationException if it was cancelled. As a result, element 0 is read
                ' only after a successful call.
                Me.RaiseExceptionIfNecessary()
                ' CType throws InvalidCastException if element 0 holds some other type; a Nothing
                ' element comes back as Nothing.
                Return CType(Me.results(0), RespuestaLROComunitariasType)
            End Get
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same layout as the Suministro args, but the reply is cast to
        ''' RespuestaLRBajaOComunitariasType, a different type from the one the Suministro call
        ''' returns.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <remarks/>
        Public ReadOnly Property Result() As RespuestaLRBajaOComunitariasType
            Get
                ' Failure or cancellation is raised here before results(0) is touched.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), RespuestaLRBajaOComunitariasType)
            End Get
        End Property
    End Class

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Same pattern again; here the Consulta reply is cast to
        ''' RespuestaConsultaLRDetOperIntracomunitariasType.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <remarks/>
        Public ReadOnly Property Result() As RespuestaConsultaLRDetOperIntracomunitariasType
            Get
                Me.RaiseExceptionIfNecessary()
                ' Index 0 must hold the reply, because an empty results array makes this line
                ' throw IndexOutOfRangeException.
                Return CType(Me.results(0), RespuestaConsultaLRDetOperIntracomunitariasType)
            End Get
        End Property
    End Class

End Namespace
