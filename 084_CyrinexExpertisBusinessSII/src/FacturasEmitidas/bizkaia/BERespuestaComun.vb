' Declares the data classes that XmlSerializer maps to and from XML in the SuministroInformacion,
' RespuestaSuministro and SuministroLR schema namespaces. RespuestaComunAltaType holds the
' batch-level values, and each of its seven subclasses adds a flat RespuestaLinea array whose
' element type is one of the per-entry classes declared here. The XmlInclude list on that base
' lets the serializer choose the subclass from xsi:type when only a base-typed reference is known.
' The per-entry classes repeat the same status, error, CSV and RegistroDuplicado members without
' sharing a base type. Every property only stores and returns its backing field, so null, empty or
' malformed values surface only when the XML is written or read.
Option Compare Text
Option Strict On
Option Explicit On

Namespace FacturasEmitidas.bizkaia

    ''' <summary>
    ''' Holds only a Cabecera. XmlTypeAttribute gives a namespace but no TypeName, so the class name
    ''' is the XML type name, and renaming the class changes the XML it matches. Serializable allows
    ''' runtime serialization of instances, which also needs every referenced field type to be
    ''' serializable. DebuggerStepThrough makes the debugger step over these accessors.
    ''' DesignerCategory "code" makes designers open the class as code rather than as a design
    ''' surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class SuministroInformacion

        ''' <summary>
        ''' Starts as Nothing. While it is Nothing, XmlSerializer writes no Cabecera element,
        ''' because the member is not marked nullable.
        ''' </summary>
        Private cabeceraField As CabeceraSii

        ''' <summary>
        ''' The setter keeps the caller's reference rather than a copy. One CabeceraSii can
        ''' therefore be shared with a RespuestaComunAltaType, and a change made through either
        ''' owner shows in both.
        ''' </summary>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Header type reused by SuministroInformacion and RespuestaComunAltaType. XmlSerializer
    ''' qualifies each member with the namespace of the type that declares it. So the children of a
    ''' Cabecera are always written in the SuministroInformacion namespace, even when the Cabecera
    ''' element itself sits in the RespuestaSuministro namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraSii

        ''' <summary>
        ''' VersionSiiType, PersonaFisicaJuridicaESType and ClaveTipoComunicacionType are declared
        ''' outside this file. Any of them that is a value type is always written with its current
        ''' or default value, because no matching Specified flag exists here to suppress it.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' The header uses the ES variant of the person type, while the entry classes below use
        ''' PersonaFisicaJuridicaType. The two are distinct types and cannot be assigned across.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        Private tipoComunicacionField As ClaveTipoComunicacionType

        ''' <summary>
        ''' XmlSerializer writes members in declaration order. Keeping IDVersionSii, Titular and
        ''' TipoComunicacion in this sequence keeps the present element order of the header.
        ''' </summary>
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

    ''' <summary>
    ''' Each XmlInclude names one of the seven subclasses declared below. XmlSerializer accepts only
    ''' derived types it has been told about. A new subclass left out of this list fails to
    ''' serialize through a RespuestaComunAltaType reference, and its xsi:type is not recognised
    ''' when reading. When a subclass instance sits in a base-typed member, the output carries an
    ''' xsi:type attribute naming that subclass.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)) _
    , System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunAltaType

        ''' <summary>
        ''' Nothing omits the CSV element, while an empty string writes an empty element. The two
        ''' cases therefore look different in the XML.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' DatosPresentacionType and EstadoEnvioType are declared outside this file. Only
        ''' references are kept, with no defaulting or copying.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSii

        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' Members of the base class are written before members added by a subclass. These four
        ''' members therefore appear as CSV, DatosPresentacion, Cabecera, EstadoEnvio, ahead of
        ''' every RespuestaLinea element.
        ''' </summary>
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
        ''' This is the same CabeceraSii type that SuministroInformacion uses. Here, though, the
        ''' Cabecera element is qualified with this class's RespuestaSuministro namespace, while its
        ''' children keep the SuministroInformacion namespace.
        ''' </summary>
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSii)
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' The batch-level EstadoEnvio is held separately from each entry's EstadoRegistro. Nothing
        ''' in these classes derives one from the other.
        ''' </summary>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Registered in the XmlInclude list of RespuestaComunAltaType. It adds only the
    ''' RespuestaComunitariaType entries; the batch values come from the base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' The setter stores the caller's array reference, not a copy. Later edits to that array
        ''' show through RespuestaLinea.
        ''' </summary>
        Private respuestaLineaField() As RespuestaComunitariaType

        ''' <summary>
        ''' A named XmlElement on an array member with no XmlArray makes the list flat: each entry
        ''' is its own RespuestaLinea element directly under the parent, with no wrapper. For
        ''' example, three entries give three sibling RespuestaLinea elements right after
        ''' EstadoEnvio. A Nothing array writes none.
        ''' </summary>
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

    ''' <summary>
    ''' Per-entry result keyed by an IDFacturaComunitariaType. It shares its status, error, CSV and
    ''' RegistroDuplicado members with the other entry classes but has no common base with them.
    ''' Code that reads those members must handle each entry class on its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunitariaType

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Plain text passed through unchanged. Nothing in this class links it to IDFactura or
        ''' checks its length.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' EstadoRegistroType is a different type from the EstadoRegistroSIIType used in
        ''' RegistroDuplicadoType. Values cannot be assigned between the two without conversion.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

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
        ''' DataType integer marks the element as xs:integer while keeping the value as a String.
        ''' The text has no Integer range limit in this class. XmlSerializer maps xs:integer to
        ''' String, so changing the member to a numeric type also means changing or removing this
        ''' DataType.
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
        ''' Nothing omits the element. When it is present, it carries its own status and error pair,
        ''' separate from this entry's EstadoRegistro and CodigoErrorRegistro.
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

    ''' <summary>
    ''' Another registered subclass of RespuestaComunAltaType. Its RespuestaLinea entries are
    ''' RespuestaBienType objects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType

        Private respuestaLineaField() As RespuestaBienType

        ''' <summary>
        ''' The element name matches the one used by the other subclasses. Only the declared array
        ''' type decides which entry class is read back under RespuestaLinea.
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

    ''' <summary>
    ''' This entry class combines both ways of identifying an entry used in this file. It has a
    ''' PeriodoLiquidacion like the Seguros, Metalico and AgenciasViajes entries, plus an
    ''' IDFacturaComunitariaType like RespuestaComunitariaType, and adds IdentificacionBien text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienType

        ''' <summary>
        ''' RespuestaBienTypePeriodoLiquidacion is its own class, although it has the same two
        ''' members as the other three PeriodoLiquidacion classes. Copying a period between entry
        ''' types means copying Ejercicio and Periodo one by one.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' Output follows declaration order: PeriodoLiquidacion, IDFactura, IdentificacionBien,
        ''' RefExterna, then the status, error, CSV and duplicate members.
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
        ''' Free text with no length or format check here. Whatever is assigned is written as is.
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
        ''' Same xs:integer-as-String mapping as the other CodigoErrorRegistro members. Both the
        ''' member type and the DataType must change together.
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
        ''' Nothing omits the element.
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

    ''' <summary>
    ''' AnonymousType True means no named XML type is produced for this class. It appears only as
    ''' the nested PeriodoLiquidacion element of RespuestaBienType and is never referred to by its
    ''' own xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
    Public Class RespuestaBienTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as a String, so no digit or length check happens before it is written.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' TipoPeriodoType is declared outside this file. If it is a value type, it is always
        ''' written, since no Specified flag exists.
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

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Entry identified by PeriodoLiquidacion, Contraparte and ClaveOperacion instead of an
    ''' IDFactura. It has no RefExterna member, unlike the invoice-keyed entry classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaOperacionesSegurosType

        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Uses PersonaFisicaJuridicaType, not the ES variant held by CabeceraSii.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' ClaveOperacion appears only in this entry class among those in the file.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' Output order: PeriodoLiquidacion, Contraparte, ClaveOperacion, then the shared status,
        ''' error, CSV and duplicate members.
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
        ''' String member mapped to xs:integer. No numeric parsing happens in this class.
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
        ''' Nothing omits the element.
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

    ''' <summary>
    ''' Anonymous type nested under RespuestaOperacionesSegurosType. It has the same members as the
    ''' other PeriodoLiquidacion classes but is not interchangeable with them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
    Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as text and written unchanged.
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

    ''' <summary>
    ''' Registered subclass whose RespuestaLinea entries are RespuestaOperacionesSegurosType
    ''' objects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' The setter keeps the given array reference; no copy is made.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosType

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Registered subclass whose entries are RespuestaExpedidaType objects. It adds nothing beyond
    ''' the RespuestaLinea array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Stored by reference like the other RespuestaLinea fields.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaType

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

    ''' <summary>
    ''' Entry keyed by IDFacturaExpedidaType. Apart from that key type, it has the same members in
    ''' the same order as RespuestaComunitariaType and RespuestaRecibidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaExpedidaType

        ''' <summary>
        ''' IDFacturaExpedidaType differs from the comunitaria and recibida ID types, so an
        ''' IDFactura cannot be moved between these entry classes directly.
        ''' </summary>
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
        ''' String member mapped to xs:integer. Changing its type needs a matching change to the
        ''' DataType.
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
        ''' Nothing omits the element.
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

    ''' <summary>
    ''' Registered subclass whose entries are RespuestaRecibidaType objects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Flat array field, held by reference.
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

    ''' <summary>
    ''' Entry keyed by IDFacturaRecibidaType. Otherwise it mirrors RespuestaExpedidaType member for
    ''' member, so a change to the shared members usually has to be repeated in each entry class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaType

        ''' <summary>
        ''' IDFacturaRecibidaType is declared outside this file and only referenced here.
        ''' </summary>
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
        ''' String member mapped to xs:integer, with no parsing in this class.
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
        ''' Nothing omits the element.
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

    ''' <summary>
    ''' Registered subclass whose entries are RespuestaMetalicoType objects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' Array field stored by reference.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoType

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

    ''' <summary>
    ''' Entry identified by PeriodoLiquidacion and Contraparte. It has no ClaveOperacion, IDFactura
    ''' or RefExterna.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoType

        ''' <summary>
        ''' RespuestaMetalicoTypePeriodoLiquidacion has the same shape as the other period classes
        ''' but is a separate type.
        ''' </summary>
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
        ''' String member mapped to xs:integer.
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
        ''' Nothing omits the element.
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

    ''' <summary>
    ''' Anonymous type nested only under RespuestaMetalicoType. It gets no XML type name of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion

        ''' <summary>
        ''' Written as given; there is no check here.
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

    ''' <summary>
    ''' Same member list and order as RespuestaMetalicoType, but a distinct class. An instance of
    ''' one cannot be placed in the other's RespuestaLinea array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaAgenciasViajesType

        ''' <summary>
        ''' Period class specific to this entry type, with the same shape as the others.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Private registroDuplicadoField As RegistroDuplicadoType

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
        ''' String member mapped to xs:integer.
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
        ''' Nothing omits the element.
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

    ''' <summary>
    ''' Anonymous type nested only under RespuestaAgenciasViajesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
    Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as text with no validation.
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

    ''' <summary>
    ''' The last of the seven subclasses named in the XmlInclude list of RespuestaComunAltaType. Its
    ''' entries are RespuestaAgenciasViajesType objects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType

        ''' <summary>
        ''' The setter keeps the caller's array reference.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesType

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

    ''' <summary>
    ''' Declared in the SuministroInformacion namespace, unlike the entry classes that hold it. The
    ''' RegistroDuplicado element is qualified by the entry class's namespace, while the three
    ''' members inside it are written in the SuministroInformacion namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class RegistroDuplicadoType

        ''' <summary>
        ''' EstadoRegistroSIIType, not the EstadoRegistroType used by the entry classes. The two
        ''' states are separate values held in separate objects.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' String member mapped to xs:integer, like the entry-level CodigoErrorRegistro.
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
        ''' Free text with no length check.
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

    ''' <summary>
    ''' Unlike the other classes in this file, it inherits SuministroInformacionBaja. The members of
    ''' that base are written before RegistroLRBajaExpedidas. AnonymousType True in the SuministroLR
    ''' namespace means the class has no named XML type of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd", AnonymousType:=True)> _
    Public Class BajaLRFacturasEmitidas
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' The setter stores the array reference without copying it.
        ''' </summary>
        Private registroLRBajaExpedidasField() As LRBajaExpedidasType

        ''' <summary>
        ''' Flat list: each LRBajaExpedidasType entry becomes a RegistroLRBajaExpedidas element
        ''' directly under this element. A Nothing array writes none.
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
End Namespace
