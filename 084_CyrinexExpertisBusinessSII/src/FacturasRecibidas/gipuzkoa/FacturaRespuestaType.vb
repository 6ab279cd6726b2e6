' Defines the members shared by invoice records in a ledger query response: invoice type,
' rectification data, grouped and rectified invoice ids, operation date, regime keys, amounts,
' description, references and several optional markers. The XmlInclude list names the received and
' issued types that inherit from it, plus two other types. This list lets XmlSerializer read and
' write those types through a FacturaRespuestaType reference by means of xsi:type. Optional
' members come in pairs with a Boolean Specified flag, and the flag must be set to True along with
' the value for the value to reach the XML.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace FacturasRecibidas.gipuzkoa
''' <summary>
''' Estructura de consulta
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType))> _
Partial Public Class FacturaRespuestaType

    ''' <summary>
    ''' Unlike TipoRectificativa, this member has no Specified flag, so the serializer writes
    ''' whatever it holds without checking a flag.
    ''' </summary>
    Private tipoFacturaField As ClaveTipoFacturaType

    Private tipoRectificativaField As ClaveTipoRectificativaType
    ''' <summary>
    ''' Presence flag for TipoRectificativa, which XmlSerializer finds by its name. While it is
    ''' False the rectification type is left out on writing, and it becomes True when reading finds
    ''' the element.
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
    ''' Defaults to False, so setting TipoRectificativa alone is not enough to emit it.
    ''' </summary>
    Private tipoRectificativaFieldSpecified As Boolean

    ''' <summary>
    ''' Grouped and rectified invoice ids both use IDFacturaARType; only the wrapper and item names
    ''' tell them apart in the XML.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType

    Private facturasRectificadasField() As IDFacturaARType

    ''' <summary>
    ''' Rectified amounts for a corrective invoice. No rule here ties whether it is present to
    ''' TipoRectificativa, so callers keep the two consistent themselves.
    ''' </summary>
    Private importeRectificacionField As DesgloseRectificacionType

    Private fechaOperacionField As String

    ''' <summary>
    ''' The main regime key has no Specified flag, while each of the two additional keys below has
    ''' one. An additional key is emitted only when its own flag is True.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
        End Set
    End Property

    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Checked separately from Adicional1's flag, so the second additional key can be written
    ''' without the first.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' Amount members are strings. A value such as 1210.00 is written exactly as the caller
    ''' formatted it, and nothing here checks it against the breakdown.
    ''' </summary>
    Private importeTotalField As String

    Private baseImponibleACosteField As String

    Private descripcionOperacionField As String

    ''' <summary>
    ''' Free-text reference copied to the XML unchanged.
    ''' </summary>
    Private refExternaField As String

    ''' <summary>
    ''' The XmlElement rename below gives this member an element name with dots, while its Specified
    ''' flag follows the .NET property name.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
        Get
            Return Me.facturaSimplificadaArticulos72_73FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaSimplificadaArticulos72_73FieldSpecified = value
        End Set
    End Property

    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

    ''' <summary>
    ''' Plain reference member: it is omitted when Nothing and has no Specified flag.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    ''' <summary>
    ''' Same presence-flag pattern: RegPrevioGGEEoREDEMEoCompetencia reaches the XML only when the
    ''' flag that follows this field is True.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
    End Property

    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    ''' <summary>
    ''' Same pairing for Macrodato; XmlIgnore on the flag keeps the flag from being written as an
    ''' element itself.
    ''' </summary>
    Private macrodatoField As MacrodatoType
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property MacrodatoSpecified() As Boolean
        Get
            Return Me.macrodatoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.macrodatoFieldSpecified = value
        End Set
    End Property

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
    ''' Each array entry becomes an IDFacturaAgrupada child inside a FacturasAgrupadas wrapper; a
    ''' Nothing array omits the wrapper.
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
    ''' Same layout with IDFacturaRectificada children; an empty array still produces an empty
    ''' wrapper element.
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

    ''' <summary>
    ''' Dates are strings as well, so no date format is imposed here.
    ''' </summary>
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

    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
        End Get
        Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
            Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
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
    ''' Renames the element to FacturaSimplificadaArticulos7.2_7.3, a name a .NET identifier cannot
    ''' hold; reading matches only this dotted name.
    ''' </summary>
    <XmlElement("FacturaSimplificadaArticulos7.2_7.3")> _
    Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
        Get
            Return Me.facturaSimplificadaArticulos72_73Field
        End Get
        Set(ByVal value As SimplificadaCualificadaType)
            Me.facturaSimplificadaArticulos72_73Field = value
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


    Public Property Macrodato() As MacrodatoType
        Get
            Return Me.macrodatoField
        End Get
        Set(ByVal value As MacrodatoType)
            Me.macrodatoField = value
        End Set
    End Property

End Class
End Namespace
