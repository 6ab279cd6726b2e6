' Models the invoice part of a query-response record for XML binding. FacturaRespuestaType gathers
' the fields common to every returned invoice, and subclasses declared in this namespace add
' supplier-side or client-side fields. IDFacturaARType identifies an invoice by series number and
' issue date and fills the grouped and rectified invoice arrays. DesgloseRectificacionType carries
' the rectified base and quotas. XmlSerializer writes base-class elements before subclass ones, in
' property order, and writes an optional element only when its paired Specified flag is True.
' Amounts and dates stay strings, passed through with no parsing or range check.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision


Namespace FacturasEmitidas.bizkaia
    ''' <summary>
    ''' XmlInclude registers the listed classes so the serializer accepts them where a
    ''' FacturaRespuestaType is expected, writing an xsi:type attribute that names the actual class.
    ''' A new subclass must be added to this list, or serializing it through a base-typed member
    ''' throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)), _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaType

        Private tipoFacturaField As ClaveTipoFacturaType

        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Starts False, so assigning TipoRectificativa alone writes nothing until
        ''' TipoRectificativaSpecified is also set True. On reading, the serializer sets this flag
        ''' True when the element is present.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        Private facturasAgrupadasField() As IDFacturaARType

        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' Holds the rectified base and quotas; a Nothing reference leaves the ImporteRectificacion
        ''' element out of the XML.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' Date kept as raw text. Its format is not checked here, so the caller must supply exactly
        ''' the text the schema expects.
        ''' </summary>
        Private fechaOperacionField As String

        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' The two additional keys each have their own Specified flag, so they can appear
        ''' independently. For example, setting Adicional2 with Adicional2Specified True while
        ''' Adicional1Specified stays False writes the main key and Adicional2 only.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Total amount as text. A value like "1210.00" goes to the XML character for character, so
        ''' rounding and the decimal separator are up to the caller.
        ''' </summary>
        Private importeTotalField As String

        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        ''' <summary>
        ''' Reuses the party type of the client record, so a successor entity carries only a name
        ''' and an NIF; Nothing omits the element.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it through the
        ''' Specified name suffix and uses it to decide whether TipoRectificativa is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as a FacturasAgrupadas wrapper holding one IDFacturaAgrupada element per
        ''' entry. A Nothing array omits the wrapper, and because IsNullable is False a Nothing
        ''' entry is skipped rather than written as nil.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same array shape as FacturasAgrupadas, with IDFacturaRectificada as the item name. Both
        ''' arrays share IDFacturaARType, so only the wrapper and item names tell grouped invoices
        ''' from rectified ones in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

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

        ''' <summary>
        ''' Gates only ClaveRegimenEspecialOTrascendenciaAdicional1; the main key has no such flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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

        ''' <summary>
        ''' Gates only the second additional key, independently of the first.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
        ''' The XML element name contains dots, which a VB identifier cannot, so this attribute
        ''' supplies the real name. Renaming the property leaves the XML unchanged, but editing this
        ''' string changes which element is written and read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <summary>
        ''' Defaults to False, so FacturaSimplificadaArticulos72_73 is dropped from the output
        ''' unless this flag is set True as well.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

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
        ''' Leave False to omit RegPrevioGGEEoREDEMEoCompetencia from the XML, whatever its value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
        ''' Same pattern for Macrodato: only True lets that element be written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identifies one invoice by series number and issue date only, with no issuer field.
    ''' IDFacturaImputacionType holds the same two fields plus an issuer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaARType

        Private numSerieFacturaEmisorField As String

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

    ''' <summary>
    ''' Three rectification amounts, all strings written as given. Any left Nothing is omitted from
    ''' inside the ImporteRectificacion element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        Private cuotaRecargoRectificadoField As String

        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set(ByVal value As String)
                Me.baseRectificadaField = value
            End Set
        End Property

        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRectificadaField = value
            End Set
        End Property

        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class


End Namespace
