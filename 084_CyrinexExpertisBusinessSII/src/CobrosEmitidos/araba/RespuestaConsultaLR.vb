' Maps the invoice part of a query response to and from XML through XmlSerializer. The serializer
' reads and writes only the public properties and their attributes; the private fields just back
' them. FacturaRespuestaType holds the members common to every returned invoice. The supplier and
' customer subclasses add their own members, which are written after the inherited ones because
' the serializer handles base-class members first. Optional value members are paired with Boolean
' Specified properties that the serializer checks when writing and sets when reading, so callers
' must keep each pair in step. Option Strict Off lets implicit narrowing conversions and
' late-bound calls compile, so some type mistakes in this file surface only at run time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CobrosEmitidos.araba
    
    ''' <summary>
    ''' Common part of an invoice returned by a query. The XmlInclude attributes let the serializer
    ''' read and write the four derived types through members declared as this base type, using
    ''' xsi:type. If one is removed, serializing that subtype through a base-typed member throws
    ''' InvalidOperationException. On reading, the object created is the type named by xsi:type, so
    ''' callers must cast. This class uses the RespuestaConsultaLR namespace, while its nested types
    ''' use the SuministroInformacion namespace; each must match its schema. Keep the property order
    ''' as declared, because the serializer writes elements in that order.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaType
        
        ''' <summary>
        ''' TipoFactura and ClaveRegimenEspecialOTrascendencia have no Specified flag, so they are
        ''' always written. An unassigned one goes out as its enum's first member instead of being
        ''' left out.
        ''' </summary>
        Private _tipoFactura As ClaveTipoFacturaType
        
        ''' <summary>
        ''' Read this value only when TipoRectificativaSpecified is True. After reading a response
        ''' without this element the flag stays False and the field keeps its default, so the flag
        ''' is the only way to tell whether the response carried it.
        ''' </summary>
        Private _tipoRectificativa As ClaveTipoRectificativaType
        
        ''' <summary>
        ''' Paired with TipoRectificativa only by the naming rule, in which a Boolean property named
        ''' after another property plus Specified controls it. If either property is renamed alone,
        ''' the link is lost and the element is then always written.
        ''' </summary>
        Private _tipoRectificativaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The XML serializer never looks at private fields, so renaming them leaves the XML
        ''' unchanged. They are, however, what binary serialization stores under the Serializable
        ''' attribute.
        ''' </summary>
        Private _facturasAgrupadas() As IDFacturaARType
        
        Private _facturasRectificadas() As IDFacturaARType
        
        Private _importeRectificacion As DesgloseRectificacionType
        
        ''' <summary>
        ''' Dates are held as text and written exactly as stored. Nothing in this type parses or
        ''' checks their format, and a Nothing value leaves the element out.
        ''' </summary>
        Private _fechaOperacion As String
        
        ''' <summary>
        ''' This main key has no Specified flag. After reading, a missing element leaves the default
        ''' value, which cannot be told apart from a value the response actually sent.
        ''' </summary>
        Private _claveRegimenEspecialOTrascendencia As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Example: with ClaveRegimenEspecialOTrascendencia and this key both assigned but
        ''' ClaveRegimenEspecialOTrascendenciaAdicional1Specified left False, only the main key is
        ''' written. Setting the flag to True adds this element right after the main key and before
        ''' the second extra key.
        ''' </summary>
        Private _claveRegimenEspecialOTrascendenciaAdicional1 As IdOperacionesTrascendenciaTributariaType
        
        Private _claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        
        ''' <summary>
        ''' Governed by its own flag, independently of the first extra key, so it can be written
        ''' even when the first one is not.
        ''' </summary>
        Private _claveRegimenEspecialOTrascendenciaAdicional2 As IdOperacionesTrascendenciaTributariaType
        
        Private _claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        
        ''' <summary>
        ''' String members need no Specified flag: a Nothing value leaves the element out, while an
        ''' empty string writes an empty element.
        ''' </summary>
        Private _numRegistroAcuerdoFacturacion As String
        
        Private _importeTotal As String
        
        Private _baseImponibleACoste As String
        
        ''' <summary>
        ''' Free text with no length or content check in this type. Nothing leaves the element out.
        ''' </summary>
        Private _descripcionOperacion As String
        
        Private _refExterna As String
        
        Private _facturaSimplificadaArticulos72_73 As SimplificadaCualificadaType
        
        Private _facturaSimplificadaArticulos72_73FieldSpecified As Boolean
        
        Private _entidadSucedida As PersonaFisicaJuridicaUnicaESType
        
        Private _regPrevioGGEEoREDEMEoCompetencia As RegPrevioGGEEoREDEMEoCompetenciaType
        
        Private _regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Macrodato is the last element of the base type. In either subclass, the subclass's own
        ''' elements follow it.
        ''' </summary>
        Private _macrodato As MacrodatoType
        
        Private _macrodatoFieldSpecified As Boolean
        
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me._tipoFactura
            End Get
            Set
                ' Every setter in these types stores the value as given, with no checks. Whether a
                ' value fits the schema is not tested in these accessors.
                Me._tipoFactura = Value
            End Set
        End Property
        
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me._tipoRectificativa
            End Get
            Set
                Me._tipoRectificativa = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Several optional enum elements in this class are written only while their Specified flag
        ''' is True: TipoRectificativa, both additional keys, FacturaSimplificadaArticulos72_73,
        ''' RegPrevioGGEEoREDEMEoCompetencia and Macrodato. Assigning the value alone does nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me._tipoRectificativaFieldSpecified
            End Get
            Set
                Me._tipoRectificativaFieldSpecified = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a FacturasAgrupadas wrapper of IDFacturaAgrupada items. A Nothing array omits
        ''' the wrapper, and an empty array writes it empty.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me._facturasAgrupadas
            End Get
            Set
                Me._facturasAgrupadas = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper rules, with IDFacturaRectificada items.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me._facturasRectificadas
            End Get
            Set
                Me._facturasRectificadas = Value
            End Set
        End Property
        
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me._importeRectificacion
            End Get
            Set
                Me._importeRectificacion = Value
            End Set
        End Property
        
        Public Property FechaOperacion() As String
            Get
                Return Me._fechaOperacion
            End Get
            Set
                Me._fechaOperacion = Value
            End Set
        End Property
        
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me._claveRegimenEspecialOTrascendencia
            End Get
            Set
                Me._claveRegimenEspecialOTrascendencia = Value
            End Set
        End Property
        
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me._claveRegimenEspecialOTrascendenciaAdicional1
            End Get
            Set
                Me._claveRegimenEspecialOTrascendenciaAdicional1 = Value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer sets this to True whenever the element is present in the document being
        ''' read. After deserialization it therefore reports whether the response carried this extra
        ''' key.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me._claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me._claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = Value
            End Set
        End Property
        
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me._claveRegimenEspecialOTrascendenciaAdicional2
            End Get
            Set
                Me._claveRegimenEspecialOTrascendenciaAdicional2 = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Same write and read rule as the first flag, applied to
        ''' ClaveRegimenEspecialOTrascendenciaAdicional2.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me._claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me._claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = Value
            End Set
        End Property
        
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me._numRegistroAcuerdoFacturacion
            End Get
            Set
                Me._numRegistroAcuerdoFacturacion = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Amounts here are text, like all amounts in these types, so the caller supplies the final
        ''' formatting.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me._importeTotal
            End Get
            Set
                Me._importeTotal = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Another amount held as text. Leaving it Nothing is the only way to keep this element out
        ''' of the XML.
        ''' </summary>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me._baseImponibleACoste
            End Get
            Set
                Me._baseImponibleACoste = Value
            End Set
        End Property
        
        Public Property DescripcionOperacion() As String
            Get
                Return Me._descripcionOperacion
            End Get
            Set
                Me._descripcionOperacion = Value
            End Set
        End Property
        
        Public Property RefExterna() As String
            Get
                Return Me._refExterna
            End Get
            Set
                Me._refExterna = Value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name contains dots, which a property name cannot, so the attribute carries
        ''' the real name. Renaming the property leaves the XML unchanged, but editing the string
        ''' breaks the mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me._facturaSimplificadaArticulos72_73
            End Get
            Set
                Me._facturaSimplificadaArticulos72_73 = Value
            End Set
        End Property
        
        ''' <summary>
        ''' While this is False, the dotted element is not written, whatever
        ''' FacturaSimplificadaArticulos72_73 holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me._facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me._facturaSimplificadaArticulos72_73FieldSpecified = Value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me._entidadSucedida
            End Get
            Set
                Me._entidadSucedida = Value
            End Set
        End Property
        
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me._regPrevioGGEEoREDEMEoCompetencia
            End Get
            Set
                Me._regPrevioGGEEoREDEMEoCompetencia = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving this True while RegPrevioGGEEoREDEMEoCompetencia is unassigned writes that
        ''' type's default value rather than omitting the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me._regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me._regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = Value
            End Set
        End Property
        
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me._macrodato
            End Get
            Set
                Me._macrodato = Value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me._macrodatoFieldSpecified
            End Get
            Set
                Me._macrodatoFieldSpecified = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Supplier's view of a reported invoice. It adds property data, third-party and recipient
    ''' flags, the breakdown, and Cobros.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' As with the base-class arrays, the items are declared non-nullable, so a Nothing entry
        ''' inside this array produces no DetalleInmueble element. Example: an array holding one
        ''' item and one Nothing writes a DatosInmueble wrapper with a single child.
        ''' </summary>
        Private _datosInmueble() As DatosInmuebleType
        
        ''' <summary>
        ''' Amount held as text and written only when it is not Nothing.
        ''' </summary>
        Private _importeTransmisionInmueblesSujetoAIVA As String
        
        ''' <summary>
        ''' The Specified rule of the base class applies to this subclass too.
        ''' EmitidaPorTercerosODestinatario,
        ''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas, VariosDestinatarios,
        ''' Cupon and FacturaSinIdentifDestinatarioAritculo61d each appear only while their own flag
        ''' is True.
        ''' </summary>
        Private _emitidaPorTercerosODestinatario As EmitidaPorTercerosType
        
        Private _emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Shares EmitidaPorTercerosType with EmitidaPorTercerosODestinatario, so both accept the
        ''' same values, but each has its own element and its own flag.
        ''' </summary>
        Private _facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas As EmitidaPorTercerosType
        
        Private _facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private _variosDestinatarios As VariosDestinatariosType
        
        Private _variosDestinatariosFieldSpecified As Boolean
        
        Private _cupon As CuponType
        
        Private _cuponFieldSpecified As Boolean
        
        Private _facturaSinIdentifDestinatarioAritculo61d As CompletaSinDestinatarioType
        
        Private _facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds the breakdown wrapper. Nothing leaves out the TipoDesglose element, and with it
        ''' the whole breakdown of the invoice.
        ''' </summary>
        Private _tipoDesglose As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' Cobros is the last element this type writes, after the breakdown and after all inherited
        ''' members.
        ''' </summary>
        Private _cobros As FacturaARType
        
        ''' <summary>
        ''' Written as a DatosInmueble wrapper of DetalleInmueble items, with the same Nothing and
        ''' empty-array rules.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me._datosInmueble
            End Get
            Set
                Me._datosInmueble = Value
            End Set
        End Property
        
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me._importeTransmisionInmueblesSujetoAIVA
            End Get
            Set
                Me._importeTransmisionInmueblesSujetoAIVA = Value
            End Set
        End Property
        
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me._emitidaPorTercerosODestinatario
            End Get
            Set
                Me._emitidaPorTercerosODestinatario = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: assigning EmitidaPorTercerosODestinatario while this flag is False writes
        ''' nothing. After reading a response that holds the element, this flag comes back True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me._emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me._emitidaPorTercerosODestinatarioFieldSpecified = Value
            End Set
        End Property
        
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me._facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas
            End Get
            Set
                Me._facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of EmitidaPorTercerosODestinatarioSpecified, even though both values share
        ''' one type.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me._facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me._facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = Value
            End Set
        End Property
        
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me._variosDestinatarios
            End Get
            Set
                Me._variosDestinatarios = Value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me._variosDestinatariosFieldSpecified
            End Get
            Set
                Me._variosDestinatariosFieldSpecified = Value
            End Set
        End Property
        
        Public Property Cupon() As CuponType
            Get
                Return Me._cupon
            End Get
            Set
                Me._cupon = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set together with Cupon. Leaving it True while Cupon is unassigned writes the
        ''' default value of CuponType.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me._cuponFieldSpecified
            End Get
            Set
                Me._cuponFieldSpecified = Value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name sits in the attribute because it contains dots. The string must match
        ''' the schema character for character, spelling included.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me._facturaSinIdentifDestinatarioAritculo61d
            End Get
            Set
                Me._facturaSinIdentifDestinatarioAritculo61d = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Linked to its property by the property name, not by the dotted element name, so changing
        ''' only the element string keeps this link intact.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me._facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me._facturaSinIdentifDestinatarioAritculo61dFieldSpecified = Value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds exactly one breakdown form, either for the whole invoice or per operation.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me._tipoDesglose
            End Get
            Set
                Me._tipoDesglose = Value
            End Set
        End Property
        
        Public Property Cobros() As FacturaARType
            Get
                Return Me._cobros
            End Get
            Set
                Me._cobros = Value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Choice between two breakdown forms. The runtime type of Item picks the element name:
    ''' TipoSinDesgloseType is written as DesgloseFactura, and TipoConDesgloseType as
    ''' DesgloseTipoOperacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' After reading, the element name found decides which object is stored here:
        ''' DesgloseFactura yields a TipoSinDesgloseType and DesgloseTipoOperacion a
        ''' TipoConDesgloseType. Callers test it with TypeOf before casting.
        ''' </summary>
        Private _item As Object
        
        ''' <summary>
        ''' Item is Object, so assigning any other type compiles but makes serialization throw. A
        ''' Nothing value writes no breakdown element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me._item
            End Get
            Set
                ' Differs from the other setters only in the case of value. Visual Basic names are
                ' case-insensitive, so this is the same implicit parameter.
                Me._item = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Customer's view of a reported invoice. It carries the received-invoice breakdown, the
    ''' accounting registration date as text, and Pagos.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Unlike the supplier view, the breakdown here is a direct member with no choice wrapper,
        ''' so its element name is fixed as DesgloseFactura. It shares that element name with one of
        ''' the supplier choices but has a different content type.
        ''' </summary>
        Private _desgloseFactura As DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' Accounting registration date held as text and passed through unchanged. Nothing leaves
        ''' the element out.
        ''' </summary>
        Private _fechaRegContable As String
        
        ''' <summary>
        ''' Pagos takes the place that Cobros has in the supplier view and has the same
        ''' FacturaARType. It is written after the inherited members and the two members above it.
        ''' </summary>
        Private _pagos As FacturaARType
        
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me._desgloseFactura
            End Get
            Set
                Me._desgloseFactura = Value
            End Set
        End Property
        
        Public Property FechaRegContable() As String
            Get
                Return Me._fechaRegContable
            End Get
            Set
                Me._fechaRegContable = Value
            End Set
        End Property
        
        Public Property Pagos() As FacturaARType
            Get
                Return Me._pagos
            End Get
            Set
                Me._pagos = Value
            End Set
        End Property
    End Class
End Namespace
