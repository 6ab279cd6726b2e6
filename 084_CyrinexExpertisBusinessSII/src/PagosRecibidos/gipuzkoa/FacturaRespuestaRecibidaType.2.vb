' Defines the common part of an invoice in a ledger query response, together with the key used to
' identify invoices inside it. The XmlInclude attributes register the response types that extend
' FacturaRespuestaType, so XmlSerializer can read and write them through a base-typed member using
' xsi:type. Members are serialized in declaration order, ahead of any subclass members, so moving
' a property changes the element sequence. Optional value-typed members each carry an XmlIgnore
' Specified flag that must be True for the element to be emitted. IDFacturaARType supplies the
' series/number and issue-date pairs listed in the grouped and rectified invoice arrays.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType))>  _
Public Class FacturaRespuestaType

    ''' <summary>
    ''' This member has no Specified companion, so the serializer writes the invoice type without
    ''' consulting any flag.
    ''' </summary>
    Private tipoFacturaField As ClaveTipoFacturaType

    Private tipoRectificativaField As ClaveTipoRectificativaType

    ''' <summary>
    ''' Set this True together with TipoRectificativa, or the rectification type is left out.
    ''' Reading sets it when the element is present.
    ''' </summary>
    Private tipoRectificativaFieldSpecified As Boolean

    ''' <summary>
    ''' Written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada item per entry. A Nothing
    ''' array omits the wrapper, and Nothing entries are skipped.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType

    ''' <summary>
    ''' Uses the same layout with IDFacturaRectificada items. Both arrays share IDFacturaARType, so
    ''' each item carries a series/number and an issue date.
    ''' </summary>
    Private facturasRectificadasField() As IDFacturaARType

    ''' <summary>
    ''' This is a reference member: Nothing omits it, and no flag is involved.
    ''' </summary>
    Private importeRectificacionField As DesgloseRectificacionType

    ''' <summary>
    ''' Dates are text here, and this class does no parsing or format checking.
    ''' </summary>
    Private fechaOperacionField As String

    ''' <summary>
    ''' Unlike the two additional keys below, the main key has no Specified flag.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

    ''' <summary>
    ''' The first additional key is written only while this is True. For example, assigning
    ''' Adicional1 but leaving the flag False yields XML with only the main key.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

    ''' <summary>
    ''' This flag is independent of the first one: setting only this one emits Adicional2 without
    ''' Adicional1.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

    ''' <summary>
    ''' A Nothing value omits the agreement registration number.
    ''' </summary>
    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' Totals and bases are strings, so the serializer neither rounds nor reformats them. The text
    ''' must already be in its final form when assigned.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' The cost-based taxable base is also plain text, and this class never compares it with
    ''' ImporteTotal.
    ''' </summary>
    Private baseImponibleACosteField As String

    ''' <summary>
    ''' A Nothing value drops the element, and no length limit is applied here.
    ''' </summary>
    Private descripcionOperacionField As String

    Private refExternaField As String

    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

    ''' <summary>
    ''' Gates the simplified-invoice element that follows.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

    ''' <summary>
    ''' A Nothing value omits the successor entity element.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    ''' <summary>
    ''' This is a value-typed optional member, hence the Specified flag that follows it.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

    ''' <summary>
    ''' Gates RegPrevioGGEEoREDEMEoCompetencia in the same way.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

    Private macrodatoField As MacrodatoType

    ''' <summary>
    ''' Gates Macrodato. As the last declared member, Macrodato is also the last base-class element
    ''' written.
    ''' </summary>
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TipoRectificativaSpecified() As Boolean
        Get
            Return Me.tipoRectificativaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.tipoRectificativaFieldSpecified = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
    Public Property FacturasAgrupadas() As IDFacturaARType()
        Get
            Return Me.facturasAgrupadasField
        End Get
        Set(ByVal value() As IDFacturaARType)
            Me.facturasAgrupadasField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
    Public Property FacturasRectificadas() As IDFacturaARType()
        Get
            Return Me.facturasRectificadasField
        End Get
        Set(ByVal value() As IDFacturaARType)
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' The XML name contains dots and cannot be a VB identifier, so the attribute spells it out.
    ''' The property name has no effect on the output.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
    Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
        Get
            Return Me.facturaSimplificadaArticulos72_73Field
        End Get
        Set(ByVal value As SimplificadaCualificadaType)
            Me.facturaSimplificadaArticulos72_73Field = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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

    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
''' Identifies one invoice by the issuer's series/number and issue date, both strings. This type
''' sits in the SuministroInformacion namespace even though the response type above uses it.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaARType

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' The date is kept as text with no format check, and Nothing omits the element.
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
