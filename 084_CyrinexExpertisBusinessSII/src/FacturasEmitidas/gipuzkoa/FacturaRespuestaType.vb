' Base type for the invoice records returned by a ledger query in the RespuestaConsultaLR
' namespace, holding the fields shared by the response variants. The XmlInclude attributes list
' four types so that XmlSerializer can write them where this type is declared, marking the element
' with xsi:type, and can rebuild the matching subclass on read. A new subclass needs its own
' XmlInclude entry here. Optional values come in pairs with a Boolean Specified flag that the
' serializer checks on write and sets on read, and this class's elements precede those a subclass
' adds.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class FacturaRespuestaType
    
    ''' <summary>
    ''' No Specified flag accompanies TipoFactura, unlike TipoRectificativa below, so no flag
    ''' controls whether it is written.
    ''' </summary>
    Private tipoFacturaField As ClaveTipoFacturaType
    
    Private tipoRectificativaField As ClaveTipoRectificativaType
    
    ''' <summary>
    ''' Writing TipoRectificativa requires this flag to be True. A caller that sets
    ''' TipoRectificativa but leaves the flag False gets XML with no TipoRectificativa element, and
    ''' reading a record that has one sets the flag back to True.
    ''' </summary>
    Private tipoRectificativaFieldSpecified As Boolean
    
    ''' <summary>
    ''' Each entry is written as IDFacturaAgrupada inside a FacturasAgrupadas wrapper, so two
    ''' entries give two child elements. Nothing omits the wrapper, and Nothing entries are dropped
    ''' because IsNullable is False.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType
    
    ''' <summary>
    ''' Follows the same wrapper pattern under FacturasRectificadas with IDFacturaRectificada items
    ''' and the same IDFacturaARType. Only the element names tell the two lists apart in the XML.
    ''' </summary>
    Private facturasRectificadasField() As IDFacturaARType
    
    ''' <summary>
    ''' This is a DesgloseRectificacionType object rather than a single amount. It is omitted when
    ''' Nothing and is otherwise written as a nested element holding its corrected values.
    ''' </summary>
    Private importeRectificacionField As DesgloseRectificacionType
    
    ''' <summary>
    ''' Dates and amounts in this class are strings that pass to and from the XML text with no
    ''' parsing, rounding or range check.
    ''' </summary>
    Private fechaOperacionField As String
    
    ''' <summary>
    ''' The main key has no flag, while each of the two additional keys below has one. Up to three
    ''' keys of the same type can be held, and only the flagged extras appear in the output.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
    
    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
    
    ''' <summary>
    ''' Set this True to emit ClaveRegimenEspecialOTrascendenciaAdicional1. It is independent of the
    ''' second flag, so Adicional2 can be written while Adicional1 is not.
    ''' </summary>
    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
    
    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
    
    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
    
    ''' <summary>
    ''' This text value is written as set and omitted when Nothing.
    ''' </summary>
    Private numRegistroAcuerdoFacturacionField As String
    
    ''' <summary>
    ''' Holds the total as text; nothing here sums the breakdown or compares it with
    ''' BaseImponibleACoste.
    ''' </summary>
    Private importeTotalField As String
    
    Private baseImponibleACosteField As String
    
    Private descripcionOperacionField As String
    
    ''' <summary>
    ''' Plain text, with no length or format check in this class.
    ''' </summary>
    Private refExternaField As String
    
    ''' <summary>
    ''' The XML element name contains dots and an underscore that differ from the property name, and
    ''' the XmlElement attribute on the property supplies it. Keep that string unchanged when
    ''' renaming the property.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
    
    ''' <summary>
    ''' Gates FacturaSimplificadaArticulos72_73, which is written only while this flag is True.
    ''' </summary>
    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
    
    ''' <summary>
    ''' This field is reference-typed with no flag, so it is left out only when Nothing. It reuses
    ''' PersonaFisicaJuridicaUnicaESType, the same name-and-NIF pair used for clients.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
    
    ''' <summary>
    ''' Gates RegPrevioGGEEoREDEMEoCompetencia under the same Specified rule.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
    
    Private macrodatoField As MacrodatoType
    
    ''' <summary>
    ''' This is the last flag-gated element of the base type; any elements a subclass adds are
    ''' written after Macrodato.
    ''' </summary>
    Private macrodatoFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property TipoFactura() As ClaveTipoFacturaType
        Get
            Return Me.tipoFacturaField
        End Get
        Set
            Me.tipoFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TipoRectificativa() As ClaveTipoRectificativaType
        Get
            Return Me.tipoRectificativaField
        End Get
        Set
            Me.tipoRectificativaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property TipoRectificativaSpecified() As Boolean
        Get
            Return Me.tipoRectificativaFieldSpecified
        End Get
        Set
            Me.tipoRectificativaFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
    Public Property FacturasAgrupadas() As IDFacturaARType()
        Get
            Return Me.facturasAgrupadasField
        End Get
        Set
            Me.facturasAgrupadasField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
    Public Property FacturasRectificadas() As IDFacturaARType()
        Get
            Return Me.facturasRectificadasField
        End Get
        Set
            Me.facturasRectificadasField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ImporteRectificacion() As DesgloseRectificacionType
        Get
            Return Me.importeRectificacionField
        End Get
        Set
            Me.importeRectificacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaOperacion() As String
        Get
            Return Me.fechaOperacionField
        End Get
        Set
            Me.fechaOperacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaField
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
        End Get
        Set
            ' Clearing this flag does not clear the stored key, so setting it back to True writes
            ' the old value again.
            Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
        Get
            Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
        End Get
        Set
            Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set
            Me.numRegistroAcuerdoFacturacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set
            Me.importeTotalField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property BaseImponibleACoste() As String
        Get
            Return Me.baseImponibleACosteField
        End Get
        Set
            Me.baseImponibleACosteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DescripcionOperacion() As String
        Get
            Return Me.descripcionOperacionField
        End Get
        Set
            Me.descripcionOperacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
            Me.refExternaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
    Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
        Get
            Return Me.facturaSimplificadaArticulos72_73Field
        End Get
        Set
            Me.facturaSimplificadaArticulos72_73Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
        Get
            Return Me.facturaSimplificadaArticulos72_73FieldSpecified
        End Get
        Set
            Me.facturaSimplificadaArticulos72_73FieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set
            Me.entidadSucedidaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaField
        End Get
        Set
            Me.regPrevioGGEEoREDEMEoCompetenciaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
        Get
            Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set
            Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Macrodato() As MacrodatoType
        Get
            Return Me.macrodatoField
        End Get
        Set
            Me.macrodatoField = value
        End Set
    End Property
    
    '''<remarks/>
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
