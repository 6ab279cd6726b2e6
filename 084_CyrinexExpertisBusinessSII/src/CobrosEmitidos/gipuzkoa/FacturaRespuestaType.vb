' Base XML model for one invoice record returned by a ledger query. It covers the invoice type,
' corrective details, the ids of grouped and rectified invoices, dates, regime keys, amounts and a
' set of optional markers. The XmlInclude list names four subtypes, which lets XmlSerializer
' accept any of them where this type is declared and tag each one with xsi:type. A new subtype
' must be added to that list, or writing it fails. Optional value fields are paired with a Boolean
' XxxSpecified flag that is hidden from the XML: the value is written only while its flag is True,
' and reading sets the flag when the element is present.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class FacturaRespuestaType
    
    Private tipoFacturaField As ClaveTipoFacturaType
    
    Private tipoRectificativaField As ClaveTipoRectificativaType
    
    ''' <summary>
    ''' Set this together with TipoRectificativa. If it is left False, the corrective type is
    ''' dropped on write. After reading, False means the element was missing and the field holds
    ''' only its default.
    ''' </summary>
    Private tipoRectificativaFieldSpecified As Boolean
    
    ''' <summary>
    ''' Both id arrays use IDFacturaARType, which holds the issuer's series number and issue date. A
    ''' null array omits its wrapper element.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType
    
    Private facturasRectificadasField() As IDFacturaARType
    
    ''' <summary>
    ''' Holds the rectified amounts for corrective invoices. Null leaves ImporteRectificacion out of
    ''' the XML.
    ''' </summary>
    Private importeRectificacionField As DesgloseRectificacionType
    
    ''' <summary>
    ''' The dates and amounts below are plain strings copied through unchanged. Nothing here
    ''' enforces a format or a range.
    ''' </summary>
    Private fechaOperacionField As String
    
    ''' <summary>
    ''' The main regime key has no flag, while the two additional keys do. Only the additional keys
    ''' can therefore be omitted by clearing a flag.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
    
    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
    
    ''' <summary>
    ''' For example, setting ClaveRegimenEspecialOTrascendenciaAdicional1 while leaving this flag
    ''' False writes only the main key.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
    
    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
    
    ''' <summary>
    ''' The second additional key follows the same rule as the first.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
    
    ''' <summary>
    ''' NumRegistroAcuerdoFacturacion is a plain string with no flag. Leaving it Nothing omits it.
    ''' </summary>
    Private numRegistroAcuerdoFacturacionField As String
    
    Private importeTotalField As String
    
    Private baseImponibleACosteField As String
    
    Private descripcionOperacionField As String
    
    Private refExternaField As String
    
    ''' <summary>
    ''' Holds the value for the element named FacturaSimplificadaArticulos7.2_7.3. The element name
    ''' is set by the rename on its property.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
    
    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
    
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
    
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
    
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
    ''' Hidden from the XML. It only controls, and after reading records, whether TipoRectificativa
    ''' is present.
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
    ''' Written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada child per entry. For
    ''' example, three grouped ids give three children.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>  _
    Public Property FacturasAgrupadas() As IDFacturaARType()
        Get
            Return Me.facturasAgrupadasField
        End Get
        Set
            Me.facturasAgrupadasField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same layout with IDFacturaRectificada children, listing the invoices named as
    ''' rectified.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>  _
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
    
    Public Property FechaOperacion() As String
        Get
            Return Me.fechaOperacionField
        End Get
        Set
            Me.fechaOperacionField = value
        End Set
    End Property
    
    Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaField
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaField = value
        End Set
    End Property
    
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlSerializer reads this hidden flag to decide whether
    ''' ClaveRegimenEspecialOTrascendenciaAdicional1 is emitted.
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
    
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden flag for the second additional regime key.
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
    ''' ImporteTotal and BaseImponibleACoste are independent strings. Nothing in this model ties
    ''' them to the other amounts.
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
    
    ''' <summary>
    ''' RefExterna is carried as free text with no length check.
    ''' </summary>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
            Me.refExternaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A VB name cannot contain dots, so the real element name is given here. Renaming the property
    ''' does not change the XML.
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
    ''' Flag for the simplified-invoice marker. False, the default, omits it.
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
    
    Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaField
        End Get
        Set
            Me.regPrevioGGEEoREDEMEoCompetenciaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden flag for RegPrevioGGEEoREDEMEoCompetencia. While it is False, the value above is
    ''' skipped on write even if it has been set.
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
    
    Public Property Macrodato() As MacrodatoType
        Get
            Return Me.macrodatoField
        End Get
        Set
            Me.macrodatoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Hidden flag for Macrodato. A value set without this flag never reaches the XML.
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

End Namespace
