' Holds the invoice fields common to every response record, which the serializer writes before any
' derived type's own elements. The XmlInclude list on the class tells XmlSerializer about four
' derived record types. An instance of one of them placed where FacturaRespuestaType is declared
' is therefore written with an xsi:type attribute and read back as that derived type. Optional
' members follow two patterns: references and arrays are omitted when Nothing, and members with a
' ...Specified partner are written only when that flag is True. Option Compare Text makes string
' comparisons in the file case-insensitive.
Option Compare Text

Namespace PagosRecibidos.araba

''' <summary>
''' A new derived record type needs another XmlInclude here. Without one, serializing an instance of
''' it through this base fails because the serializer does not expect that type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)), _
    System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType))> _
Public Class FacturaRespuestaType

    ''' <summary>
    ''' Has no ...Specified partner, unlike TipoRectificativa just below, so whether it is written
    ''' depends only on its value.
    ''' </summary>
    Private tipoFacturaField As ClaveTipoFacturaType

    ''' <summary>
    ''' TipoRectificativa is written only when TipoRectificativaSpecified is True. When building a
    ''' rectifying record, set both together. After reading, check the flag, since the value alone
    ''' cannot show whether the element was present.
    ''' </summary>
    Private tipoRectificativaField As ClaveTipoRectificativaType

    Private tipoRectificativaFieldSpecified As Boolean

    ''' <summary>
    ''' Each entry becomes an IDFacturaAgrupada child. Nothing omits the FacturasAgrupadas wrapper,
    ''' while an empty array writes the wrapper with no children.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType

    ''' <summary>
    ''' Same array pattern with IDFacturaRectificada items; the rectified amounts travel separately
    ''' in ImporteRectificacion.
    ''' </summary>
    Private facturasRectificadasField() As IDFacturaARType

    Private importeRectificacionField As DesgloseRectificacionType

    ''' <summary>
    ''' Operation date kept as text; no format is enforced here.
    ''' </summary>
    Private fechaOperacionField As String

    ''' <summary>
    ''' The main key has no Specified flag, whereas each of the two additional keys below has one.
    ''' Only the additional keys can therefore be switched off independently of their value.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' Amounts are strings, so the serializer writes the exact text set: "1210.00" stays "1210.00",
    ''' and a comma decimal would pass through unchanged.
    ''' </summary>
    Private importeTotalField As String

    Private baseImponibleACosteField As String

    Private descripcionOperacionField As String

    Private refExternaField As String

    ''' <summary>
    ''' Written under the dotted element name given in the attribute on its property, and only when
    ''' FacturaSimplificadaArticulos72_73Specified is True.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

    ''' <summary>
    ''' No Specified partner; Nothing omits the element.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    ''' <summary>
    ''' Uses the same value-and-flag pairing as TipoRectificativa, governed by
    ''' RegPrevioGGEEoREDEMEoCompetenciaSpecified.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    ''' <summary>
    ''' Last declared, so Macrodato is the last base element written, and only when
    ''' MacrodatoSpecified is True; derived-type elements follow it.
    ''' </summary>
    Private macrodatoField As MacrodatoType

    Private macrodatoFieldSpecified As Boolean

    '''<comentarios/>
    Public Property TipoFactura() As ClaveTipoFacturaType
        Get
            Return Me.tipoFacturaField
        End Get
        Set(ByVal value As ClaveTipoFacturaType)
            Me.tipoFacturaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property TipoRectificativa() As ClaveTipoRectificativaType
        Get
            Return Me.tipoRectificativaField
        End Get
        Set(ByVal value As ClaveTipoRectificativaType)
            Me.tipoRectificativaField = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property TipoRectificativaSpecified() As Boolean
        Get
            Return Me.tipoRectificativaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tipoRectificativaFieldSpecified = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
    Public Property FacturasAgrupadas() As IDFacturaARType()
        Get
            Return Me.facturasAgrupadasField
        End Get
        Set(ByVal value As IDFacturaARType())
            Me.facturasAgrupadasField = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
    Public Property FacturasRectificadas() As IDFacturaARType()
        Get
            Return Me.facturasRectificadasField
        End Get
        Set(ByVal value As IDFacturaARType())
            Me.facturasRectificadasField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property ImporteRectificacion() As DesgloseRectificacionType
        Get
            Return Me.importeRectificacionField
        End Get
        Set(ByVal value As DesgloseRectificacionType)
            Me.importeRectificacionField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property FechaOperacion() As String
        Get
            Return Me.fechaOperacionField
        End Get
        Set(ByVal value As String)
            Me.fechaOperacionField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaField
        End Get
        Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
            Me.claveRegimenEspecialOTrascendenciaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
        End Get
        Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
            Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
        End Set
    End Property

    '''<comentarios/>
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
        End Get
        Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
            Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
        End Set
    End Property

    '''<comentarios/>
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set(ByVal value As String)
            Me.numRegistroAcuerdoFacturacionField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property BaseImponibleACoste() As String
        Get
            Return Me.baseImponibleACosteField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleACosteField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property DescripcionOperacion() As String
        Get
            Return Me.descripcionOperacionField
        End Get
        Set(ByVal value As String)
            Me.descripcionOperacionField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
    Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
        Get
            Return Me.facturaSimplificadaArticulos72_73Field
        End Get
        Set(ByVal value As SimplificadaCualificadaType)
            Me.facturaSimplificadaArticulos72_73Field = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
        Get
            Return Me.facturaSimplificadaArticulos72_73FieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaSimplificadaArticulos72_73FieldSpecified = value
        End Set
    End Property

    '''<comentarios/>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.entidadSucedidaField = value
        End Set
    End Property

    '''<comentarios/>
    Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaField
        End Get
        Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
            Me.regPrevioGGEEoREDEMEoCompetenciaField = value
        End Set
    End Property

    '''<comentarios/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
    End Property

    '''<comentarios/>
    Public Property Macrodato() As MacrodatoType
        Get
            Return Me.macrodatoField
        End Get
        Set(ByVal value As MacrodatoType)
            Me.macrodatoField = value
        End Set
    End Property

    '''<comentarios/>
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

End Namespace
