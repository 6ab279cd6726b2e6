' Declares the data classes that XmlSerializer writes into, and reads back from, the filter part
' of ledger query messages; they hold values only and contain no logic beyond field-backed
' properties. Six of the classes derive from RegistroSii and act as top-level filters, and they
' are built from the helper classes below: pagination keys, invoice identifiers and emitter
' blocks. Optional members that have a Boolean companion marked XmlIgnore follow the serializer's
' Specified convention, so the caller must set the flag as well as the value for the element to
' appear. Members typed Object with two XmlElement attributes form an XML choice, and the runtime
' type of the value picks the element name. Callers fill the properties and then serialize, and
' nothing here validates or reformats strings such as dates.
Imports System.Xml.Serialization

Namespace OpIntracomunitarias

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii
        ''' <summary>
        ''' Counterparty criterion for the filter. When it is left as Nothing, the serializer writes
        ''' no Contraparte element, so the query is not narrowed by counterparty.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Presentation date range. It is a reference member with no Specified flag, so it is
        ''' written whenever it is set and left out when it is Nothing.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Paired with registroModificadoFieldSpecified below. The serializer writes this value
        ''' only while that flag is True, so assigning RegistroModificado alone leaves the element
        ''' out of the request.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Defaults to False. On deserialization the serializer sets it to True when a
        ''' RegistroModificado element is present, which lets a reader tell a missing element from a
        ''' default value.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key for this filter. It is an anonymous nested type, so it has no named
        ''' schema type of its own and appears only inside this filter's XML.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' Plain pass-through property. The serializer reads and writes through these accessors, so
        ''' any logic added to them would run during both serialization and deserialization.
        ''' </summary>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. The serializer still finds it by its name, the
        ''' member name followed by "Specified", and uses it to decide whether RegistroModificado is
        ''' emitted.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
       Public Property RegistroModificadoSpecified() As Boolean
            Get
                ' Returns the stored flag unchanged, and nothing here links it to the value.
                ' Setting RegistroModificado does not switch the flag on, and clearing the flag
                ' does not reset the value.
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A reference member with no Specified flag, so a Nothing value drops the pagination
        ''' element and any non-Nothing instance is written, even if its own Contraparte is empty.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion
        ''' <summary>
        ''' Uses PersonaFisicaJuridicaType rather than the ContraparteConsultaType of the outer
        ''' filter's Contraparte, so a filter counterparty cannot be copied into the pagination key
        ''' by plain assignment.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' The only member of this pagination key, so an instance with Contraparte left as Nothing
        ''' serializes as an element with no children.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii
        ''' <summary>
        ''' Counterparty criterion. It works like the one in LRFiltroAgenciasViajesType, and Nothing
        ''' omits the element.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Presentation date range. Nothing leaves the element out, and the values are only stored
        ''' here and never checked.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Written only when cobroModificadoFieldSpecified is True. This follows the same Specified
        ''' convention as the other optional members in this file.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' False by default, so a new instance never sends CobroModificado until the caller sets
        ''' this flag explicitly.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Has its own nested key type with the same shape as the one in
        ''' LRFiltroAgenciasViajesType. The two types are distinct, so an instance of one cannot be
        ''' assigned to the other.
        ''' </summary>
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.cobroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' Hidden from the XML by XmlIgnore. The serializer reads it before writing CobroModificado
        ''' and sets it when reading a response that contains that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
      Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
        ''' <summary>
        ''' PersonaFisicaJuridicaType again, unlike the ContraparteConsultaType used by the outer
        ''' filter's Contraparte.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii
        ''' <summary>
        ''' Identifies the invoice by emitter, series number and issue date through
        ''' IDFacturaConsulta1Type. This filter has no Contraparte member, unlike the two filters
        ''' above.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' Presentation date range. It is optional and written only when it is not Nothing.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Follows the Specified convention and is paired with facturaModificadaFieldSpecified.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Must be set to True for FacturaModificada to be serialized, and it is False by default.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' The pagination key here reuses IDFacturaComunitariaType directly instead of a nested
        ''' anonymous type.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore and found by the serializer through its name pattern.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
      Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaConsulta1Type
        ''' <summary>
        ''' Emitter block. It is an anonymous nested type whose Item member chooses between a NIF
        ''' element and an IDOtro element.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' Series and number text, stored and serialized exactly as assigned.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Issue date kept as a String rather than a Date, so whatever text the caller assigns is
        ''' written unchanged and no format is enforced here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' IDFacturaConsulta1Type carries an XmlType namespace that differs from the filter
        ''' classes. Its child elements, including this one, are therefore qualified with that other
        ''' namespace even when they sit inside a filter element.
        ''' </summary>
        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura
        ''' <summary>
        ''' Name or company name of the emitter. It is a plain string, and Nothing omits the
        ''' element.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String or an IDOtroType. Assigning an object of any other type makes
        ''' serialization fail, because no element name is mapped to that type.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' XML choice: a String value is written as a NIF element containing that text, and an
        ''' IDOtroType instance is written as an IDOtro element. When reading, the element name
        ''' decides which of the two types ends up in Item.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
        System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                ' Callers must check the runtime type, for example with TypeOf ... Is String,
                ' before casting, since either alternative may be stored here.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroBienInversionType
        Inherits RegistroSii
        ''' <summary>
        ''' Invoice identifier of the same type used by LRFiltroDetOperIntracomunitariasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Optional and written only while facturaModificadaFieldSpecified is True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Default False, so FacturaModificada stays out of the request until this flag is set.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Extra text criterion that only this filter has. It also appears in
        ''' ClavePaginacionBienType, so the key can carry the same value.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' Pagination key that combines invoice identity with IdentificacionBien. It is in the
        ''' other XML namespace, like IDFacturaConsulta1Type.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore and read by the serializer to decide whether
        ''' FacturaModificada is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
      Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Stored and serialized exactly as given, with no trimming or checks.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionBienType
        ''' <summary>
        ''' Has the same shape as IDFacturaConsulta1TypeIDEmisorFactura but is a separate class, so
        ''' values must be copied field by field between the two.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        ''' <summary>
        ''' Series and number of the invoice, in the same form as in IDFacturaConsulta1Type.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Date kept as free text, like the other dates in this file.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' The fourth key field, which IDFacturaConsulta1Type lacks. It lets the key identify a
        ''' specific item within an invoice.
        ''' </summary>
        Private identificacionBienField As String

        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionBienTypeIDEmisorFactura
        ''' <summary>
        ''' Emitter name for the key, written when it is not Nothing.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Same NIF or IDOtro choice as in IDFacturaConsulta1TypeIDEmisorFactura.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' The attributes are listed in the reverse order from
        ''' IDFacturaConsulta1TypeIDEmisorFactura. The mapping goes by type, not by attribute order,
        ''' so a String still becomes NIF and an IDOtroType becomes IDOtro.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
        System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroRecibidasType
        Inherits RegistroSii
        ''' <summary>
        ''' Invoice identifier that includes the emitter, since the invoices in this filter's ledger
        ''' come from other parties.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' Presentation date range. It is optional, and Nothing omits it.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Reuses the date-range type for a second, independent range, and both ranges may be set
        ''' at once.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        ''' <summary>
        ''' Follows the Specified convention and is paired with facturaModificadaFieldSpecified.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' First of two independent flags in this class. Each one gates only its own value.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Written only while estadoCuadreFieldSpecified is True, so a default value is never sent
        ''' by accident.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Second flag. Leaving it False sends no EstadoCuadre criterion, whatever is stored in the
        ''' value.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The pagination key type for this ledger is IDFacturaRecibidaNombreBCType.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore and gates FacturaModificada only.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
       Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore. On deserialization it becomes True when an
        ''' EstadoCuadre element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
       Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroEmitidasType
        Inherits RegistroSii
        ''' <summary>
        ''' Uses IDFacturaConsulta2Type, which has no emitter block and only the series number and
        ''' date. The other party is given through Contraparte instead.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        ''' <summary>
        ''' Counterparty criterion that this filter has alongside IDFactura, unlike
        ''' LRFiltroRecibidasType.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Second date range, independent of FechaPresentacion.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Must be True for FacturaModificada to be written, and it is False in a new instance.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Gates EstadoCuadre in the same way as in LRFiltroRecibidasType.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The pagination key for this ledger is IDFacturaExpedidaBCType.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
       Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore, and the serializer consults it before writing
        ''' EstadoCuadre.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
       Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaConsulta2Type
        ''' <summary>
        ''' Only the series number and issue date, without an IDEmisorFactura member, so any emitter
        ''' criterion has to come from elsewhere in the request.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Date stored as a plain String and written unchanged.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

End Namespace
