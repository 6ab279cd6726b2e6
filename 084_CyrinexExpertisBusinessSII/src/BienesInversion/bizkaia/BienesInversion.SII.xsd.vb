' Defines plain data classes that XmlSerializer maps to and from invoice records in query
' responses defined by the Bizkaia SII schemas, with one class per XML type. A base invoice record
' holds the fields shared by every kind of record. Its XmlInclude list lets the serializer create
' or write derived records through a base-typed reference, and the two derived classes here add
' supplier-side and customer-side detail. The nested classes describe the tax breakdown as a tree:
' a breakdown choice, then subject and non-subject parts, then exempt lines and VAT lines. Amounts
' and dates are stored as text and are never parsed. Several optional members are paired with an
' XmlIgnore'd Specified flag that the serializer reads on write and sets on read.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Schema

Namespace BienesInversion.bizkaia
    
    ''' <summary>
    ''' The XmlInclude entries register four derived types, so a member or array typed as
    ''' FacturaRespuestaType can hold any of them. On write the serializer tags such an object with
    ''' xsi:type, and on read that tag decides which class is created. A subclass missing from this
    ''' list cannot be serialized through a base reference. The XmlType namespace names this type in
    ''' the response-query schema, which differs from the SuministroInformacion namespace used by
    ''' the detail types below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType))>  _
    Public Class FacturaRespuestaType
        
        ''' <summary>
        ''' Invoice type key. It has no Specified companion, so the serializer decides from the
        ''' value alone whether the element is written.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType
        
        Private tipoRectificativaField As ClaveTipoRectificativaType
        
        ''' <summary>
        ''' Presence flag for tipoRectificativaField. While it is False, TipoRectificativa is left
        ''' out on write whatever the field holds, and on read the serializer sets it True only when
        ''' the element was present. It starts False, so assigning TipoRectificativa without also
        ''' setting TipoRectificativaSpecified writes nothing.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Grouped-invoice ids. Nothing writes no FacturasAgrupadas wrapper at all, while a
        ''' zero-length array writes an empty wrapper. Each item is written as IDFacturaAgrupada,
        ''' and null items are skipped rather than written as nil because IsNullable is false.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        
        ''' <summary>
        ''' Rectified-invoice ids, serialized like facturasAgrupadasField but with
        ''' IDFacturaRectificada items. The two arrays are independent, and no code in this class
        ''' checks them against the rectification type.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType
        
        ''' <summary>
        ''' Rectified amounts grouped in one object. A null reference writes no ImporteRectificacion
        ''' element, and the amounts inside are text, like every other amount here.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType
        
        ''' <summary>
        ''' Operation date kept as the element's raw text. This class does no date parsing or format
        ''' check, so the caller supplies exactly the text that goes into the XML, and on read the
        ''' same text comes back.
        ''' </summary>
        Private fechaOperacionField As String
        
        ''' <summary>
        ''' Main regime-or-significance key. Unlike the two additional keys below, it has no
        ''' Specified flag, so its presence on write depends only on its value.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Presence flag for the first additional key. The key is written only while this flag is
        ''' True, and on read it becomes True only if the element was present.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Same rule as the first additional key's flag, applied to the second key. The two flags
        ''' are independent, so the second key can be written without the first.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' Total amount as text. A value such as "121.00" is copied into the XML exactly as given,
        ''' with no rounding, culture conversion or range check, so a value like "121,00" would also
        ''' pass through unchanged.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Cost-based taxable amount, held as unparsed text. A null value leaves the element out,
        ''' because string members have no Specified flag here.
        ''' </summary>
        Private baseImponibleACosteField As String
        
        Private descripcionOperacionField As String
        
        ''' <summary>
        ''' External reference, free text. It is stored and returned exactly as given, and nothing
        ''' here enforces a length or character set.
        ''' </summary>
        Private refExternaField As String
        
        ''' <summary>
        ''' Backing field for the property declared directly below. The attribute on that property,
        ''' not this field, sets the XML element name.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
        
        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot, so this attribute maps
        ''' the property FacturaSimplificadaArticulos72_73 to the element
        ''' FacturaSimplificadaArticulos7.2_7.3. The property can be renamed without changing the
        ''' XML, but editing this string breaks both reading and writing of that element.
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
        ''' Presence flag for FacturaSimplificadaArticulos72_73. The serializer pairs the two by the
        ''' property name plus Specified, so the flag's property must keep exactly that name even
        ''' though it is declared far from the value.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
        
        ''' <summary>
        ''' Predecessor entity's identity. It is a reference with no flag, so a null value writes no
        ''' EntidadSucedida element.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        ''' <summary>
        ''' Presence flag for regPrevioGGEEoREDEMEoCompetenciaField. It follows the same
        ''' write-only-when-True and set-on-read rule as the other Specified flags.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        Private macrodatoField As MacrodatoType
        
        ''' <summary>
        ''' Presence flag for macrodatoField. If it stays False, a Macrodato value set by the caller
        ''' is silently dropped from the output.
        ''' </summary>
        Private macrodatoFieldSpecified As Boolean
        
        '''<comentarios/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                ' Accessors in this class only store and return their fields. Any consistency
                ' between related members, such as a value and its Specified flag, is up to the
                ' caller.
                Return Me.tipoFacturaField
            End Get
            Set
                Me.tipoFacturaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                ' XmlIgnore on this property keeps the flag itself out of the XML. The serializer
                ' uses it only to decide whether to write TipoRectificativa, and it sets the flag
                ' on read.
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                ' Returns the stored array itself, not a copy, so changing its elements through
                ' the returned reference changes this record.
                Return Me.facturasAgrupadasField
            End Get
            Set
                ' Keeps the caller's array reference, so later edits the caller makes to that
                ' array show up when this record is serialized.
                Me.facturasAgrupadasField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set
                Me.facturasRectificadasField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set
                Me.importeRectificacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property FechaOperacion() As String
            Get
                ' Returns the text exactly as read or assigned. A caller needing a date must parse
                ' it with the format the schema expects.
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ImporteTotal() As String
            Get
                ' Returns the raw amount text. Arithmetic on it needs an explicit parse with an
                ' invariant culture, or a decimal separator may be misread.
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set
                Me.baseImponibleACosteField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set
                Me.descripcionOperacionField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                ' The serializer consults this flag before writing the dotted element mapped by
                ' the property near the top of the class.
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property Macrodato() As MacrodatoType
            Get
                ' A Macrodato value is written only while MacrodatoSpecified is True, and the
                ' getter returns the stored value even when the flag is False.
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = value
            End Set
        End Property
        
        '''<comentarios/>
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
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaARType
        
        ''' <summary>
        ''' Invoice series and number as issued. Together with the issue date it identifies one
        ''' invoice in the grouped and rectified lists. Both members are strings without flags, so a
        ''' null value omits its element.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Issue date as text, unparsed. Because this type is declared in the SuministroInformacion
        ''' namespace, its child elements are qualified with that namespace rather than the response
        ''' namespace of the record that contains it.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<comentarios/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DesgloseRectificacionType
        
        ''' <summary>
        ''' Rectified taxable base as text. This class holds the three rectified amounts, and none
        ''' of them is checked or combined with the others.
        ''' </summary>
        Private baseRectificadaField As String
        
        Private cuotaRectificadaField As String
        
        ''' <summary>
        ''' Rectified surcharge amount. As a null string it simply leaves its element out, so the
        ''' record can carry the base and quota without it.
        ''' </summary>
        Private cuotaRecargoRectificadoField As String
        
        '''<comentarios/>
        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set
                Me.baseRectificadaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set
                Me.cuotaRectificadaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Property details. Each entry is written as a DetalleInmueble item inside a DatosInmueble
        ''' wrapper, and a null array writes no wrapper.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' Amount for property transfers subject to VAT, as text. It is independent of
        ''' datosInmuebleField, and no code here relates the two.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Presence flag for emitidaPorTercerosODestinatarioField. While it is False, the element
        ''' is omitted on write even if the value was assigned.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the same EmitidaPorTercerosType as the previous field, but serializes under its own
        ''' element name, with its own flag below.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Presence flag for the field above. It follows the same write-only-when-True and
        ''' set-on-read rule.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private variosDestinatariosField As VariosDestinatariosType
        
        ''' <summary>
        ''' Presence flag for variosDestinatariosField. Reading a record without that element leaves
        ''' the flag False.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean
        
        Private cuponField As CuponType
        
        ''' <summary>
        ''' Presence flag for cuponField. The flag and the value must be set together, or the value
        ''' is not written.
        ''' </summary>
        Private cuponFieldSpecified As Boolean
        
        ''' <summary>
        ''' Backing field for the property below, whose attribute supplies the dotted XML element
        ''' name.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        ''' <summary>
        ''' Maps this property to the element FacturaSinIdentifDestinatarioAritculo6.1.d, whose dots
        ''' are not legal in a VB name. The spelling of this string must match the XML exactly, or
        ''' the element is neither read nor written.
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
        ''' Presence flag for the dotted element above. Its property further down is matched to the
        ''' value by name, not by position.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holder for the breakdown choice. The object inside it, not a flag, tells which of the
        ''' two breakdown forms this invoice uses.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' Collection records attached to the supplier-side invoice. A null reference writes no
        ''' Cobros element.
        ''' </summary>
        Private cobrosField As FacturaARType
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' A single field carries either breakdown form. Its runtime type decides the element name
        ''' on write, and on read the element name decides which class is created.
        ''' </summary>
        Private itemField As Object
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                ' Only a TipoSinDesgloseType or a TipoConDesgloseType maps to an element, so any
                ' other object stored here makes serialization fail. For example, a
                ' TipoConDesgloseType is written as DesgloseTipoOperacion, and reading a
                ' DesgloseFactura element yields a TipoSinDesgloseType.
                Me.itemField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesgloseType
        
        ''' <summary>
        ''' Subject part of the breakdown. Both this part and the non-subject part may be set, and
        ''' this class does not require at least one of them.
        ''' </summary>
        Private sujetaField As SujetaType
        
        ''' <summary>
        ''' Non-subject amounts. A null reference writes no NoSujeta element.
        ''' </summary>
        Private noSujetaField As NoSujetaType
        
        '''<comentarios/>
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaType
        
        ''' <summary>
        ''' Exempt lines, each written as a DetalleExenta item. A null array omits the Exenta
        ''' wrapper, while an empty array writes it with no items.
        ''' </summary>
        Private exentaField() As DetalleExentaType
        
        ''' <summary>
        ''' Non-exempt portion, holding its type key and its VAT lines. It can coexist with
        ''' exentaField, and no code here forbids setting both.
        ''' </summary>
        Private noExentaField As SujetaTypeNoExenta
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleExentaType
        
        Private causaExencionField As CausaExencionType
        
        ''' <summary>
        ''' Presence flag for the exemption cause. A line can carry a base amount without a cause
        ''' when this flag is False.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Taxable base of the exempt line, as unparsed text.
        ''' </summary>
        Private baseImponibleField As String
        
        '''<comentarios/>
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set
                Me.causaExencionField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set
                Me.causaExencionFieldSpecified = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaTypeNoExenta
        
        ''' <summary>
        ''' Non-exempt operation type key. It has no Specified flag, so it is written according to
        ''' its value alone.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
        
        ''' <summary>
        ''' VAT lines, each written as DetalleIVA. Null items are skipped because IsNullable is
        ''' false.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaType
        
        '''<comentarios/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaType
        
        ''' <summary>
        ''' Tax rate as text. No member here derives one value from another: with a base of "100.00"
        ''' and a rate of "21", the quota stays whatever the caller assigned rather than becoming
        ''' "21.00".
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        ''' <summary>
        ''' Charged quota, supplied by the caller and never computed from the base and the rate.
        ''' </summary>
        Private cuotaRepercutidaField As String
        
        ''' <summary>
        ''' Equivalence surcharge rate. This field exists in the goods-line class but not in
        ''' DetalleIVAEmitidaPrestacionType, which is used for services.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String
        
        ''' <summary>
        ''' Equivalence surcharge quota, as text. A null value omits the element.
        ''' </summary>
        Private cuotaRecargoEquivalenciaField As String
        
        '''<comentarios/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class NoSujetaType
        
        ''' <summary>
        ''' Amount under the articles named in the element, as text. It is independent of the
        ''' localization-rules amount below.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String
        
        ''' <summary>
        ''' Amount not subject to tax because of localization rules, as text. A null value omits the
        ''' element.
        ''' </summary>
        Private importeTAIReglasLocalizacionField As String
        
        '''<comentarios/>
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoConDesgloseType
        
        ''' <summary>
        ''' Services branch of the per-operation breakdown. It uses the services tree, whose VAT
        ''' lines carry no surcharge fields.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType
        
        ''' <summary>
        ''' Deliveries branch. It reuses TipoSinDesgloseType, so deliveries get the same subject,
        ''' non-subject and VAT-line shape as the whole-invoice breakdown.
        ''' </summary>
        Private entregaField As TipoSinDesgloseType
        
        '''<comentarios/>
        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set
                Me.prestacionServiciosField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set
                Me.entregaField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesglosePrestacionType
        
        ''' <summary>
        ''' Subject part for services. It differs from TipoSinDesgloseType only in pointing to the
        ''' services-specific subject class.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType
        
        ''' <summary>
        ''' Non-subject amounts, sharing NoSujetaType with the goods tree.
        ''' </summary>
        Private noSujetaField As NoSujetaType
        
        '''<comentarios/>
        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionType
        
        ''' <summary>
        ''' Exempt service lines. These reuse DetalleExentaType and the same DetalleExenta item name
        ''' as the goods tree.
        ''' </summary>
        Private exentaField() As DetalleExentaType
        
        ''' <summary>
        ''' Non-exempt service portion, whose VAT lines use the three-field services line type.
        ''' </summary>
        Private noExentaField As SujetaPrestacionTypeNoExenta
        
        '''<comentarios/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SujetaPrestacionTypeNoExenta
        
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
        
        ''' <summary>
        ''' Service VAT lines, written as DetalleIVA items just like the goods lines. The XML item
        ''' name is the same, but the class read back is DetalleIVAEmitidaPrestacionType.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType
        
        '''<comentarios/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property
        
        '''<comentarios/>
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
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DetalleIVAEmitidaPrestacionType
        
        ''' <summary>
        ''' Service line rate, base and quota, all as text, with no surcharge members. Surcharge
        ''' data therefore cannot be carried on a services line.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        ''' <summary>
        ''' Charged quota for the service line, assigned by the caller and never derived from the
        ''' base and rate.
        ''' </summary>
        Private cuotaRepercutidaField As String
        
        '''<comentarios/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
        
    End Class
    
    '''<comentarios/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Customer-side breakdown. It is a different type from the supplier-side TipoDesglose
        ''' choice and carries no choice wrapper.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' Accounting registration date, kept as the element's raw text with no parsing.
        ''' </summary>
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' Payment records for the customer-side invoice. They share FacturaARType with Cobros on
        ''' the supplier side, and a null reference omits the element.
        ''' </summary>
        Private pagosField As FacturaARType
        
        '''<comentarios/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property
        
        '''<comentarios/>
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
        
    End Class
    
End Namespace
