' Defines the base invoice shape shared by the four response subclasses named in its XmlInclude
' attributes: type codes, two arrays of IDFacturaARType, string values such as ImporteTotal and
' FechaOperacion, and several optional objects. XmlSerializer maps each public property to an
' element of the same name in declaration order, except where an attribute supplies a different
' name. The class holds no logic, so amounts and dates stored as strings pass through unchanged.
' Six members are optional through Boolean Specified companions that decide whether their element
' is written at all.
Option Compare Text

Imports System.Xml.Serialization

Namespace OpIntracomunitarias

    ''' <summary>
    ''' Each XmlInclude registers one subclass with the serializer. A subclass left off this list
    ''' cannot be written or read through a member typed as FacturaRespuestaType; the serializer
    ''' rejects it as an unexpected type.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"), _
     XmlInclude(GetType(FacturaRespuestaExpedidaType)), _
     XmlInclude(GetType(FacturaRespuestaInformadaClienteType)), _
     XmlInclude(GetType(FacturaRespuestaInformadaProveedorType)), _
     XmlInclude(GetType(FacturaRespuestaRecibidaType))> _
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' Unlike TipoRectificativa, it has no Specified companion, so no flag gates whether it is
        ''' written.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' False by default. A TipoRectificativa value set without also setting this flag is left
        ''' out of the XML, and after reading, the flag is True only if the element was present.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Nothing omits the FacturasAgrupadas wrapper, while an empty array writes the wrapper
        ''' with no IDFacturaAgrupada children; a caller checking for absence must test for both.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' Holds the same IDFacturaARType items as FacturasAgrupadas; the two arrays differ in the
        ''' XML only by their wrapper and item element names.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' Stored as a string and copied verbatim; no date format is enforced in this class.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' The main key has no presence flag, while the two additional keys each have their own.
        ''' This class therefore allows Adicional2 to be written without Adicional1; any rule about
        ''' their combination has to be applied by the caller.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Held as text, so a value such as "1210.00" is written exactly as given. Nothing here
        ''' parses, rounds or checks it against the other amounts.
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' Written under the dotted element name given on the property below, not under the field
        ''' or property name.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

        ''' <summary>
        ''' Property declaration order sets the element order in the XML, and these base members are
        ''' written before any subclass members, so moving a property changes the sequence of
        ''' elements produced.
        ''' </summary>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer ties it to TipoRectificativa by
        ''' name alone, so both properties must be renamed together.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' With IsNullable False, a Nothing entry is skipped rather than written as an xsi:nil
        ''' IDFacturaAgrupada element; for example, a three-entry array with one Nothing writes two
        ''' items.
        ''' </summary>
        <XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        <XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        ''' <summary>
        ''' It has no Specified flag, so a Nothing value simply leaves the ImporteRectificacion
        ''' element out.
        ''' </summary>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        <XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.descripcionOperacionField = value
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

        ''' <summary>
        ''' The element name contains dots, which no VB identifier can hold, so this attribute
        ''' supplies the exact XML name while the property keeps a dot-free one.
        ''' </summary>
        <XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set True together with FacturaSimplificadaArticulos72_73; otherwise that value
        ''' is dropped when the object is written.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' A reference-type member with no presence flag: a Nothing value writes no EntidadSucedida
        ''' element, and any object set here is written.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Gates RegPrevioGGEEoREDEMEoCompetencia in the same way as the other Specified flags,
        ''' matched by name and kept out of the XML itself.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Left False, it suppresses Macrodato even when a value has been assigned. After reading,
        ''' it shows whether the element was actually present.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
