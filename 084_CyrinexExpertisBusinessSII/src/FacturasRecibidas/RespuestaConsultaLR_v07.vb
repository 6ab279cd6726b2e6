' Maps the XML of an invoice-register query response onto plain classes that XmlSerializer reads
' and writes. It mixes record types from the response namespace with invoice-detail types from the
' shared supply-information namespace. FacturaRespuestaType holds the members common to every
' returned invoice record. Its subclasses for received, client-reported and issued invoices add
' their own tax breakdowns, counterparties and payment or collection data, and the base type's
' XmlInclude list lets one deserializer choose the subclass from xsi:type. Every class is only
' private fields behind pass-through properties, so the XML shape comes entirely from the
' attributes, property names and declaration order. Optional value-typed members are paired with
' ignored Specified flags, and amounts and dates stay as strings exactly as the document carries
' them.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace FacturasRecibidas

    ''' <summary>
    ''' Groups the breakdown of a service invoice into a subject part and a not-subject part. Both
    ''' members are object references, so either may be Nothing: XmlSerializer writes no element for
    ''' a Nothing member and leaves the property Nothing when the element is absent on input. The
    ''' namespace in XmlType also qualifies this class's child elements, so children arriving in
    ''' another namespace would not bind and would leave both properties Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesglosePrestacionType

        ''' <summary>
        ''' Backing field for Sujeta; stays Nothing until a setter or the deserializer assigns it.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Splits the subject portion into an exempt list and a single non-exempt block. Exenta is an
    ''' array because its wrapper element may hold several DetalleExenta entries. NoExenta is one
    ''' object that carries its own rate-by-rate breakdown. Either part may be Nothing, and a
    ''' Nothing part produces no element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        ''' <summary>
        ''' XmlArrayItem turns this property into a wrapper element named Exenta whose children are
        ''' each named DetalleExenta. For example, an Exenta element with two DetalleExenta children
        ''' reads into a two-element array. A Nothing array writes no Exenta element at all, and
        ''' with IsNullable False an entry is never written as an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType True binds this class to the inline content of the NoExenta element instead of
    ''' a named schema type, so the serializer never writes an xsi:type naming it. Its two members
    ''' hold the non-exempt operation kind and the list of rate lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same wrapper pattern as Exenta: the DesgloseIVA element holds one DetalleIVA
        ''' child per rate line, each read into a DetalleIVAEmitidaPrestacionType. Renaming the
        ''' property renames the wrapper element, whereas the item name comes only from the
        ''' attribute string.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One tax-rate line of a service breakdown: rate, taxable base and charged quota. All three
    ''' are strings, so the serializer neither parses nor reformats them and a value such as 100.00
    ''' round-trips as exactly that text, trailing zeros included. Any arithmetic on them needs an
    ''' explicit parse by the caller, which must pick a culture matching the document's number
    ''' format instead of relying on the thread's culture.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaPrestacionType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base record for one invoice in a query response, holding the members shared by every
    ''' variant. The four XmlInclude attributes register the subclasses with the serializer. A
    ''' property or array typed as this class can then hold any of them: the writer adds an xsi:type
    ''' naming the subclass and the reader uses xsi:type to construct it. An instance of an
    ''' unregistered subclass makes serialization fail with InvalidOperationException. The
    ''' serializer emits these base members before any subclass members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType))>  _
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' Has no Specified companion, so, unlike TipoRectificativa, no presence flag is consulted
        ''' before this member is written.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Presence flag for TipoRectificativa. The value field cannot hold Nothing, so this flag
        ''' is what separates an absent element from one carrying the default value. XmlSerializer
        ''' sets it to True when it reads the element and writes the element only while the flag is
        ''' True. Code that fills TipoRectificativa for output must therefore also set the flag, or
        ''' the value is dropped without an error.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Identifiers of the invoices grouped into this one. The element type is shared with
        ''' facturasRectificadasField, and only the item names set on the two properties tell the
        ''' lists apart in XML.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' Rectified amounts; Nothing when the response carries no ImporteRectificacion element.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' Kept as raw text, so no date validation or time-zone conversion happens when the
        ''' response is read.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' The main key has no Specified flag, while each of the two additional keys below has one.
        ''' Only the additional keys can be marked absent independently of their value.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Controls whether ClaveRegimenEspecialOTrascendenciaAdicional1 is written. The serializer
        ''' sets it to True when reading finds the element, and it keeps its initial False
        ''' otherwise.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Same presence rule as the first additional key, applied to
        ''' ClaveRegimenEspecialOTrascendenciaAdicional2. The two flags are independent, so the
        ''' second key can be present while the first is absent.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' The total is a string, so a sum over ImporteTotal values needs each one parsed first,
        ''' and an empty or missing value has to be handled by the caller.
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' Backing field for the element whose XML name contains dots; the dots are legal in XML
        ''' names but not in a VB identifier, hence the underscore name.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        ''' <summary>
        ''' Reference-typed, so Nothing alone marks it absent and it needs no Specified companion.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Written only while macrodatoFieldSpecified is True, following the same pairing as the
        ''' other flagged members.
        ''' </summary>
        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean


        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set
                Me.tipoFacturaField = value
            End Set
        End Property


        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs it with
        ''' TipoRectificativa purely by the MemberNameSpecified naming pattern, so renaming either
        ''' property without the other breaks the pairing. After that break the value is always
        ''' written, and absence on input is no longer detectable.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapper element FacturasAgrupadas with one IDFacturaAgrupada child per grouped invoice.
        ''' An empty array still writes an empty wrapper, whereas Nothing writes none.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Wrapper element FacturasRectificadas with one IDFacturaRectificada child per rectified
        ''' invoice. It reuses IDFacturaARType, so a rectified identifier and a grouped identifier
        ''' have the same inner shape.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set
                Me.facturasRectificadasField = value
            End Set
        End Property

        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set
                Me.importeRectificacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Returned exactly as read. Converting it to a date is left to callers, who must know the
        ''' document's date format because nothing here enforces one.
        ''' </summary>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Always eligible for output because no flag gates it. Its value is whatever the document
        ''' carried, or the type's default when the element was missing.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property


        ''' <summary>
        ''' Meaningful only together with ClaveRegimenEspecialOTrascendenciaAdicional1Specified.
        ''' Reading the value while the flag is False returns the type's default rather than a value
        ''' from the document.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        ''' <summary>
        ''' Set True by the reader only when the first additional key element is present. Set it
        ''' before serializing any instance built in code that should emit the key.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Like Adicional1, read this value only after checking
        ''' ClaveRegimenEspecialOTrascendenciaAdicional2Specified.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for the second additional key, matched to it by name and excluded from the
        ''' XML by XmlIgnore.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        ''' <summary>
        ''' String amount: text such as 1210.00 passes through unchanged, and no numeric range or
        ''' sign check applies.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property

        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set
                Me.baseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set
                Me.descripcionOperacionField = value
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
        ''' The XML element name contains dots, which a VB identifier cannot hold, so the name is
        ''' given explicitly here. The property name can change freely, but the attribute string
        ''' must match the element character for character or the value never binds.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <summary>
        ''' Gates output of the dotted element above. Without it, an enum-like value would be
        ''' written even when the document never contained the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property

        ''' <summary>
        ''' Its value is meaningful only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for RegPrevioGGEEoREDEMEoCompetencia, following the same read-sets-true
        ''' and write-only-when-true rule as the other Specified members.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while MacrodatoSpecified is True. After reading, a False flag means the
        ''' element was absent, even though this property still returns a default.
        ''' </summary>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Presence flag for Macrodato. Because the getter and setter only pass the field through,
        ''' setting Macrodato does not set this flag by itself.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifies an invoice by the issuer's serial number and issue date, both kept as text. The
    ''' base record uses it for both the grouped and the rectified invoice lists.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaARType

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the rectified base, quota and surcharge quota, all as text. Attached through
    ''' FacturaRespuestaType.ImporteRectificacion, it is Nothing when the record has no
    ''' rectification amounts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        Private cuotaRecargoRectificadoField As String

        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set
                Me.baseRectificadaField = value
            End Set
        End Property

        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set
                Me.cuotaRectificadaField = value
            End Set
        End Property

        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record variant with a received-invoice breakdown, an accounting registration date and
    ''' payment data. It lacks the counterparty and deductible quota that
    ''' FacturaRespuestaRecibidaType adds. It can appear where the base type is expected only
    ''' because the base type lists it in XmlInclude.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' The breakdown type is shared with FacturaRespuestaRecibidaType, so both variants carry
        ''' the same two rate-line lists.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private fechaRegContableField As String

        ''' <summary>
        ''' Holds a single FacturaARType object rather than an array, so one Pagos element maps to
        ''' one instance.
        ''' </summary>
        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' A string like the other dates, passed through without parsing.
        ''' </summary>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds two lists of rate lines under different wrapper elements. Both use the item name
    ''' DetalleIVA, and the wrapper element tells the serializer which list, and therefore which
    ''' item class, a DetalleIVA child belongs to.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DesgloseFacturaRecibidasType

        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        Private desgloseIVAField() As DetalleIVARecibidaType

        ''' <summary>
        ''' Reverse-charge lines: each DetalleIVA under the InversionSujetoPasivo wrapper is read
        ''' into a DetalleIVARecibida2Type, which has no compensation fields.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        ''' <summary>
        ''' Ordinary rate lines: each DetalleIVA under the DesgloseIVA wrapper is read into a
        ''' DetalleIVARecibidaType, which adds the two compensation fields.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Rate line for the reverse-charge list, with rate, base, borne quota and equivalence
    ''' surcharge rate and quota. It has no REAGYP members. If a document places such elements here,
    ''' XmlSerializer raises its UnknownElement event and otherwise skips them, so those values
    ''' would not be kept.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibida2Type

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Rate line for the ordinary received list. It matches DetalleIVARecibida2Type member for
    ''' member and adds the REAGYP percentage and amount, all as unparsed strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibidaType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' Compensation percentage, kept as text; it is Nothing when the line has no such element.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String

        Private importeCompensacionREAGYPField As String

        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property

        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record variant for received invoices. Beyond the client-reported variant, it adds the
    ''' counterparty and the deductible quota. Base members serialize first, followed by these in
    ''' declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' The counterparty, whose identifier is either a NIF string or an IDOtro structure; see
        ''' PersonaFisicaJuridicaType.Item.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

        ''' <summary>
        ''' The deductible quota as text. Nothing here ties it to the borne quotas in
        ''' DesgloseFactura.
        ''' </summary>
        Private cuotaDeducibleField As String

        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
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

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes a person or entity by name, an optional representative NIF and one identifier. The
    ''' identifier is a choice between two XML elements, held in a single Object-typed member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        ''' <summary>
        ''' Holds either a String or an IDOtroType, depending on which element was read. Option
        ''' Strict Off lets code in this file use it late-bound.
        ''' </summary>
        Private itemField As Object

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

        ''' <summary>
        ''' Maps an XML choice onto one Object. Reading a NIF element stores a String, and reading
        ''' an IDOtro element stores an IDOtroType. On writing, the runtime type picks the element
        ''' name: a String becomes NIF and an IDOtroType becomes IDOtro. Nothing writes neither, and
        ''' any other type makes serialization throw InvalidOperationException. Callers should test
        ''' TypeOf before casting.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record variant for issued invoices: property data, third-party and recipient indicators,
    ''' counterparty, a breakdown choice and collections. Its five value-typed optional indicators
    ''' each have a Specified flag, so each one is written only when its flag is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Wrapper DatosInmueble with one DetalleInmueble child per property entry.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' Emitted only while emitidaPorTercerosODestinatarioFieldSpecified is True.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' Shares EmitidaPorTercerosType with the member above but binds to its own element and has
        ''' its own Specified flag.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        ''' <summary>
        ''' A value-typed indicator like the others, written only while cuponFieldSpecified is True.
        ''' </summary>
        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Same counterparty shape as on received invoices; Nothing means no Contraparte element.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Wraps the breakdown choice; the inner Item decides whether a per-operation or a
        ''' per-invoice breakdown is present.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Collection data for issued invoices, where received variants carry Pagos instead; it is
        ''' a single object, not an array.
        ''' </summary>
        Private cobrosField As FacturaARType

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property

        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        ''' <summary>
        ''' Check EmitidaPorTercerosODestinatarioSpecified before trusting this value after a read.
        ''' </summary>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Pair with VariosDestinatariosSpecified, since the getter returns a default when the
        ''' element was absent.
        ''' </summary>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' The element name contains dots, so it is set explicitly, and the attribute string must
        ''' match the element exactly for the value to bind.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        ''' <summary>
        ''' Gates the dotted element above. Like every Specified flag here, it is not set
        ''' automatically when the value property is assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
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

        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property

        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType inline content of the TipoDesglose element, with exactly one child: either a
    ''' per-operation breakdown or a per-invoice breakdown.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' Choice mapping: a DesgloseTipoOperacion element is read into a TipoConDesgloseType and a
        ''' DesgloseFactura element into a TipoSinDesgloseType. When writing, the runtime type of
        ''' Item picks the element name. Any other non-Nothing type makes serialization fail, and
        ''' Nothing writes an empty TipoDesglose.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

End Namespace
