' Defines the query filters used to look up registered records as plain property bags that the
' .NET XmlSerializer turns into XML and reads back. Five filter classes inherit RegistroSii. Each
' combines an invoice or counterparty identity, a RangoFechaPresentacionType date range, an
' optional modification value and a pagination key whose type differs per filter. No accessor
' validates or transforms anything. A caller fills the objects and sets the matching *Specified
' flag for each optional value it wants sent. The serializer then writes filter elements in the
' ConsultaLR.xsd namespace and the shared identity types in the SuministroInformacion.xsd
' namespace. Option Compare Text would make string comparisons in this file case-insensitive, but
' no accessor compares strings.
Option Compare Text

Namespace OpIntracomunitarias.bizkaia

    ''' <summary>
    ''' Invoice filter whose identity is IDFacturaConsulta1Type, which carries the issuer, and whose
    ''' pagination key is an IDFacturaComunitariaType. The XmlType attribute qualifies this class's
    ''' child elements with the ConsultaLR.xsd namespace.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    Global.System.SerializableAttribute(), _
    Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
    Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
    Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        ''' <summary>
        ''' While this is Nothing the IDFactura element is left out entirely, because XmlSerializer
        ''' skips reference members that are Nothing unless they are marked nullable.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Paired with FacturaModificada through the serializer's XSpecified naming rule. While
        ''' this is False, FacturaModificada is never written, whatever value it holds. Reading XML
        ''' that contains the element sets this flag to True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' The pagination key type is specific to this filter, so a key built for another filter
        ''' class cannot be assigned here.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        ''' <summary>
        ''' The accessor stores the reference as given. Caller and filter share one
        ''' IDFacturaConsulta1Type instance, so later edits to that instance appear in the
        ''' serialized output.
        ''' </summary>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' The same range type is reused for FechaCuadre in the Recibidas and Emitidas filters, so
        ''' all date ranges serialize with one child structure.
        ''' </summary>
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
        ''' XmlIgnore keeps the flag itself out of the XML; its only job is to gate
        ''' FacturaModificada. If a caller assigns FacturaModificada but leaves this False, the
        ''' filter value is silently dropped.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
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

    ''' <summary>
    ''' Invoice identity made of an issuer block, a series-and-number string and an issue date. It
    ''' is shared by the DetOperIntracomunitarias, BienInversion and Recibidas filters. Its own
    ''' namespace qualifies its children even when it is nested inside a ConsultaLR.xsd filter.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1Type

        ''' <summary>
        ''' The issuer is a separate nested class and not a plain string, so one field can carry
        ''' either a NIF or an IDOtroType through the choice declared on its Item property.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is held as a String, so no date format is checked at this level. Whatever
        ''' text is assigned goes into the XML unchanged.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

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

    ''' <summary>
    ''' AnonymousType:=True maps this class to an unnamed schema type declared inline inside its
    ''' parent's IDEmisorFactura element, so the XML carries no type name for it.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura

        Private nombreRazonField As String

        ''' <summary>
        ''' Typed As Object so this single field can hold either branch of the NIF/IDOtro choice
        ''' declared on Item.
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
        ''' The two XmlElement attributes form a choice. A String in Item is written as a NIF
        ''' element, and an IDOtroType is written as an IDOtro element. On reading, the element name
        ''' decides which type is created. Any other runtime type makes serialization throw
        ''' InvalidOperationException, and Nothing omits both.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         Global.System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same members as the intra-community filter plus IdentificacionBien. Its pagination key type
    ''' repeats the invoice identity and adds IdentificacionBien as well.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Plain string filter. Nothing omits the element, while an empty string is still written
        ''' as an empty element, so the two are not equivalent.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' Must be a ClavePaginacionBienType; the key types of the other filters do not fit here.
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

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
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

        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Mirrors IDFacturaConsulta1Type field for field, with IdentificacionBien added last. Its
    ''' issuer is a separate class, ClavePaginacionBienTypeIDEmisorFactura, so an issuer object from
    ''' IDFacturaConsulta1Type cannot be assigned to it directly.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienType

        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' Written last within the key because the serializer in practice follows declaration
        ''' order. Moving this property changes the element sequence the schema expects.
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

    ''' <summary>
    ''' Structurally identical to IDFacturaConsulta1TypeIDEmisorFactura, but neither inherits the
    ''' other. Values have to be copied member by member between them, including the Item choice.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienTypeIDEmisorFactura

        Private nombreRazonField As String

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
        ''' Same NIF/IDOtro choice as the other issuer class: the runtime type stored in Item
        ''' decides which element name is written.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         Global.System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter keyed by counterparty instead of invoice. It has no IDFactura, it reuses
    ''' FacturaModificadaType under the name CobroModificado, and its pagination key holds only a
    ''' counterparty.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' The element name comes from the property name CobroModificado, even though the value
        ''' type is the same FacturaModificadaType the invoice filters use.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' The serializer links this flag to CobroModificado purely by the name
        ''' CobroModificadoSpecified. Renaming either property breaks the link, and CobroModificado
        ''' would then always be written.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' The key class is nested and anonymous, so its only member is serialized directly inside
        ''' the ClavePaginacion element.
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

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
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

    ''' <summary>
    ''' Anonymous nested type in the ConsultaLR.xsd namespace, unlike ClavePaginacionBienType, which
    ''' sits in the SuministroInformacion.xsd namespace.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        ''' <summary>
        ''' The key's counterparty is a PersonaFisicaJuridicaType, whereas the filter's own
        ''' Contraparte is a ContraparteConsultaType. A value cannot be copied straight from one to
        ''' the other.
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

    ''' <summary>
    ''' Invoice filter that adds a second date range, FechaCuadre, and an optional EstadoCuadre.
    ''' Both ranges reuse RangoFechaPresentacionType and differ only in element name.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Setting only this range and leaving FechaPresentacion as Nothing sends just the
        ''' FechaCuadre element, since each Nothing member is omitted independently.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Like FacturaModificada, this value is only written when EstadoCuadreSpecified is True;
        ''' assigning it alone has no effect on the XML.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Without this flag the serializer cannot tell an unset EstadoCuadre from a chosen one, so
        ''' the flag alone decides whether the element appears. Deserialization sets it True when
        ''' the element is present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' The key type here is IDFacturaRecibidaNombreBCType, distinct from this filter's
        ''' IDFacturaConsulta1Type identity, so the two are filled separately.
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

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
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

    ''' <summary>
    ''' Identifies invoices through IDFacturaConsulta2Type, which has no issuer block, and adds a
    ''' Contraparte. In this filter the only party data sent is the Contraparte.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Unlike the other invoice filters, this identity carries only series-and-number and issue
        ''' date.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key of type IDFacturaExpedidaBCType, specific to this filter.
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

        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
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
        ''' Gates EstadoCuadre exactly as in the Recibidas filter; both flags must be set explicitly
        ''' after assigning their values.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlIgnoreAttribute()> _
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

    ''' <summary>
    ''' Invoice identity without an issuer: just series-and-number and issue date, both strings
    ''' written verbatim. In practice the elements come out in declaration order, so
    ''' NumSerieFacturaEmisor precedes FechaExpedicionFacturaEmisor.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     Global.System.SerializableAttribute(), _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(), _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
     Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta2Type

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Held as text like the issue dates in the other identity classes, so any formatting rules
        ''' are left to whoever fills the value.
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
