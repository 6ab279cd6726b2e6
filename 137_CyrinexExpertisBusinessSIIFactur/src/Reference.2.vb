' Defines the object model that XmlSerializer uses to read and write one response record and its
' nested detail blocks. Each class maps its properties to child elements in one of two XML
' namespaces. Data runs from RegistroRespuestaConsultaFactInformadasProveedorType through
' IDFactura, PeriodoLiquidacion and DatosFacturaInformadaProveedor into the TipoDesglose choice.
' That choice holds a TipoSinDesgloseType or a TipoConDesgloseType, whose branches end in
' DetalleExentaType, NoSujetaType and the two DetalleIVA line types. No class holds logic, since
' every property only reads or writes its field, so all rules come from the serialization
' attributes, the Specified flags and declaration order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Top-level record of the response. Its child elements are qualified with the namespace named
''' here, while IDFacturaImputacionType's children use the other namespace, so one record mixes both
''' and changing either namespace stops existing XML from matching. DebuggerStepThrough makes the
''' debugger step over these accessors rather than into them.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class RegistroRespuestaConsultaFactInformadasProveedorType
    
    ''' <summary>
    ''' Backing field for IDFactura. The getter returns this same instance, so changes made through
    ''' the returned object alter the record directly.
    ''' </summary>
    Private iDFacturaField As IDFacturaImputacionType
    
    ''' <summary>
    ''' Holds the anonymous nested class, whose content sits directly inside the PeriodoLiquidacion
    ''' element rather than under a named schema type.
    ''' </summary>
    Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion
    
    Private datosFacturaInformadaProveedorField As FacturaRespuestaInformadaProveedorType
    
    Private proveedorField As PersonaFisicaJuridicaUnicaESType
    
    Private estadoFacturaField As EstadoFacturaImputacionType
    
    ''' <summary>
    ''' Like every property in the file, this accessor stores whatever it is given with no
    ''' validation. A Nothing value is accepted, and XmlSerializer then omits the IDFactura element
    ''' when writing.
    ''' </summary>
    Public Property IDFactura() As IDFacturaImputacionType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set
            Me.periodoLiquidacionField = value
        End Set
    End Property
    
    Public Property DatosFacturaInformadaProveedor() As FacturaRespuestaInformadaProveedorType
        Get
            Return Me.datosFacturaInformadaProveedorField
        End Get
        Set
            Me.datosFacturaInformadaProveedorField = value
        End Set
    End Property
    
    Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.proveedorField
        End Get
        Set
            Me.proveedorField = value
        End Set
    End Property
    
    Public Property EstadoFactura() As EstadoFacturaImputacionType
        Get
            Return Me.estadoFacturaField
        End Get
        Set
            Me.estadoFacturaField = value
        End Set
    End Property
End Class

''' <summary>
''' Identifier block whose XmlTypeAttribute names a different namespace from the record holding it.
''' Its IDEmisorFactura, NumSerieFacturaEmisor and FechaExpedicionFacturaEmisor children are
''' therefore written and matched in that namespace.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IDFacturaImputacionType
    
    Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' Kept as String, so the caller's date text is written unchanged and read back without
    ''' parsing. No format is checked here.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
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
''' AnonymousType:=true maps this class to a type declared inline inside IDEmisorFactura, so
''' XmlSerializer never names it with an xsi:type attribute.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IDFacturaImputacionTypeIDEmisorFactura
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' NIF travels as plain text, and this class applies no length or content rule to it.
    ''' </summary>
    Private nIFField As String
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class

''' <summary>
''' Inline type for the PeriodoLiquidacion element, in the same namespace as the record that owns
''' it.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion
    
    ''' <summary>
    ''' Ejercicio is text rather than a number, so it keeps leading zeros and is never
    ''' range-checked.
    ''' </summary>
    Private ejercicioField As String
    
    Private periodoField As TipoPeriodoType
    
    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set
            Me.ejercicioField = value
        End Set
    End Property
    
    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set
            Me.periodoField = value
        End Set
    End Property
End Class

''' <summary>
''' XmlSerializer writes the inherited FacturaRespuestaType members before the ones declared here,
''' so base-class elements come first inside DatosFacturaInformadaProveedor. Below that, element
''' order follows the order in which the properties are declared, so moving one changes the XML
''' sequence and can make output fail validation against the schema.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class FacturaRespuestaInformadaProveedorType
    Inherits FacturaRespuestaType
    
    ''' <summary>
    ''' Each array entry becomes one DetalleInmueble element inside a DatosInmueble wrapper, as set
    ''' by the attribute on the property.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType
    
    ''' <summary>
    ''' Amount held as text, with no decimal format enforced, so the caller's string goes out
    ''' exactly as written.
    ''' </summary>
    Private importeTransmisionInmueblesSujetoAIVAField As String
    
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
    
    ''' <summary>
    ''' Presence flag paired with the field above; the Specified property below shows how the two
    ''' interact.
    ''' </summary>
    Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
    
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
    
    Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
    
    Private variosDestinatariosField As VariosDestinatariosType
    
    Private variosDestinatariosFieldSpecified As Boolean
    
    Private cuponField As CuponType
    
    Private cuponFieldSpecified As Boolean
    
    Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
    
    Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
    
    Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
    
    Private cobrosField As FacturaARType
    
    ''' <summary>
    ''' For example, an array of two DatosInmuebleType produces a DatosInmueble element holding two
    ''' DetalleInmueble children. IsNullable:=false means Nothing entries are skipped instead of
    ''' being written as xsi:nil, and a Nothing array drops the wrapper entirely.
    ''' </summary>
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
    ''' Written only when EmitidaPorTercerosODestinatarioSpecified is True; otherwise this value is
    ''' ignored on output.
    ''' </summary>
    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
        Get
            Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set
            Me.emitidaPorTercerosODestinatarioField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Follows XmlSerializer's Specified convention: XmlIgnore keeps the flag itself out of the
    ''' XML, and it acts as a presence switch for EmitidaPorTercerosODestinatario. When writing,
    ''' False suppresses the element even if a value was assigned. When reading, the serializer sets
    ''' it True only if the element was present, so False after deserialization means absent, not a
    ''' default value.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set
            Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same pairing as above: this value reaches the XML only while the matching Specified flag
    ''' below is True.
    ''' </summary>
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set
            Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning the value alone does not emit the element; callers must also set this flag to
    ''' True. After a read it is True only when the element existed.
    ''' </summary>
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
    ''' Emitted only when VariosDestinatariosSpecified is also True.
    ''' </summary>
    Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set
            Me.variosDestinatariosField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Presence flag for VariosDestinatarios under the same XmlSerializer convention. Leaving it
    ''' False drops the element on output.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set
            Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' For example, assigning Cupon while CuponSpecified stays False yields XML with no Cupon
    ''' element at all.
    ''' </summary>
    Public Property Cupon() As CuponType
        Get
            Return Me.cuponField
        End Get
        Set
            Me.cuponField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Presence switch that XmlSerializer reads and sets for Cupon. Set it True in the same step
    ''' that assigns the value.
    ''' </summary>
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
    ''' The XML element name contains dots, which a VB identifier cannot hold, so this attribute
    ''' carries the real name. If the string differs from the schema, the element is neither written
    ''' under the expected name nor recognised when read.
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
    ''' Presence flag for the dotted element above; False keeps that element out of the output.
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
    
    ''' <summary>
    ''' Wrapper whose single Item holds one of two alternative detail shapes, chosen by the runtime
    ''' type of the object stored there.
    ''' </summary>
    Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set
            Me.tipoDesgloseField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Declared last, so its element follows TipoDesglose among this class's own members.
    ''' </summary>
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
''' Each instance becomes one DetalleInmueble entry in the DatosInmueble list of
''' FacturaRespuestaInformadaProveedorType.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class DatosInmuebleType
    
    Private situacionInmuebleField As SituacionInmuebleType
    
    ''' <summary>
    ''' Stored as text with no validation.
    ''' </summary>
    Private referenciaCatastralField As String
    
    Public Property SituacionInmueble() As SituacionInmuebleType
        Get
            Return Me.situacionInmuebleField
        End Get
        Set
            Me.situacionInmuebleField = value
        End Set
    End Property
    
    Public Property ReferenciaCatastral() As String
        Get
            Return Me.referenciaCatastralField
        End Get
        Set
            Me.referenciaCatastralField = value
        End Set
    End Property
End Class

''' <summary>
''' Models an XML choice: the element name found under TipoDesglose decides which class Item holds.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose
    
    ''' <summary>
    ''' Typed as Object because it must hold either of two unrelated classes. The attributes on Item
    ''' limit which classes are allowed.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' XmlSerializer picks the element name from the runtime type of Item: a TipoSinDesgloseType is
    ''' written as DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion, and reading
    ''' reverses this mapping. Assigning any other type makes serialization fail with an
    ''' InvalidOperationException. After a read, callers must test Item with TypeOf ... Is before
    ''' casting.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
     System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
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
''' Used both as the DesgloseFactura choice and as TipoConDesgloseType.Entrega, so any change here
''' reshapes both places.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class TipoSinDesgloseType
    
    ''' <summary>
    ''' Sujeta and NoSujeta are independent, so either, both or neither may be set. Each is omitted
    ''' from the XML while it is Nothing.
    ''' </summary>
    Private sujetaField As SujetaType
    
    Private noSujetaField As NoSujetaType
    
    Public Property Sujeta() As SujetaType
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
''' Holds an Exenta list and a NoExenta block. Unlike SujetaPrestacionType, its NoExenta uses
''' DetalleIVAEmitidaType lines, which carry the two RecargoEquivalencia fields.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class SujetaType
    
    Private exentaField() As DetalleExentaType
    
    Private noExentaField As SujetaTypeNoExenta
    
    ''' <summary>
    ''' Written as an Exenta wrapper with one DetalleExenta child for each entry that is not
    ''' Nothing.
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
    
    Public Property NoExenta() As SujetaTypeNoExenta
        Get
            Return Me.noExentaField
        End Get
        Set
            Me.noExentaField = value
        End Set
    End Property
End Class

''' <summary>
''' Shared by SujetaType and SujetaPrestacionType, so any change affects both branches.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class DetalleExentaType
    
    Private causaExencionField As CausaExencionType
    
    ''' <summary>
    ''' Whether CausaExencion is emitted depends on this flag, not on the field's value.
    ''' </summary>
    Private causaExencionFieldSpecified As Boolean
    
    Private baseImponibleField As String
    
    Public Property CausaExencion() As CausaExencionType
        Get
            Return Me.causaExencionField
        End Get
        Set
            Me.causaExencionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' For example, a DetalleExentaType with only BaseImponible set and this flag False produces a
    ''' DetalleExenta element holding BaseImponible alone. Setting it True adds CausaExencion, which
    ''' is written before BaseImponible because it is declared first.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CausaExencionSpecified() As Boolean
        Get
            Return Me.causaExencionFieldSpecified
        End Get
        Set
            Me.causaExencionFieldSpecified = value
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
End Class

''' <summary>
''' Inline type for the NoExenta element of SujetaType.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class SujetaTypeNoExenta
    
    Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
    
    Private desgloseIVAField() As DetalleIVAEmitidaType
    
    Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
        Get
            Return Me.tipoNoExentaField
        End Get
        Set
            Me.tipoNoExentaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as a DesgloseIVA wrapper with one DetalleIVA element per entry. For example,
    ''' three entries give three DetalleIVA children in array order.
    ''' </summary>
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

''' <summary>
''' Line type for DesgloseIVA under SujetaTypeNoExenta. Every value is a String, so rates and
''' amounts are neither parsed nor rounded here, and no totals across lines are computed.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class DetalleIVAEmitidaType
    
    Private tipoImpositivoField As String
    
    Private baseImponibleField As String
    
    Private cuotaRepercutidaField As String
    
    ''' <summary>
    ''' Only this line type has the two RecargoEquivalencia fields; DetalleIVAEmitidaPrestacionType
    ''' lacks them. When they are Nothing, they are left out of the DetalleIVA element.
    ''' </summary>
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
    
    Public Property CuotaRepercutida() As String
        Get
            Return Me.cuotaRepercutidaField
        End Get
        Set
            Me.cuotaRepercutidaField = value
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
''' Shared by TipoSinDesgloseType and TipoSinDesglosePrestacionType.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class NoSujetaType
    
    ''' <summary>
    ''' Both amounts are optional strings, and a Nothing value leaves its element out.
    ''' </summary>
    Private importePorArticulos7_14_OtrosField As String
    
    Private importeTAIReglasLocalizacionField As String
    
    Public Property ImportePorArticulos7_14_Otros() As String
        Get
            Return Me.importePorArticulos7_14_OtrosField
        End Get
        Set
            Me.importePorArticulos7_14_OtrosField = value
        End Set
    End Property
    
    Public Property ImporteTAIReglasLocalizacion() As String
        Get
            Return Me.importeTAIReglasLocalizacionField
        End Get
        Set
            Me.importeTAIReglasLocalizacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Alternative to TipoSinDesgloseType in the TipoDesglose choice. It separates PrestacionServicios
''' from Entrega, and the Entrega side reuses TipoSinDesgloseType unchanged.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class TipoConDesgloseType
    
    Private prestacionServiciosField As TipoSinDesglosePrestacionType
    
    ''' <summary>
    ''' Same class as the DesgloseFactura branch, so its Sujeta side ends in DetalleIVAEmitidaType
    ''' lines.
    ''' </summary>
    Private entregaField As TipoSinDesgloseType
    
    Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
        Get
            Return Me.prestacionServiciosField
        End Get
        Set
            Me.prestacionServiciosField = value
        End Set
    End Property
    
    Public Property Entrega() As TipoSinDesgloseType
        Get
            Return Me.entregaField
        End Get
        Set
            Me.entregaField = value
        End Set
    End Property
End Class

''' <summary>
''' Same layout as TipoSinDesgloseType, except that its Sujeta branch is SujetaPrestacionType.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class TipoSinDesglosePrestacionType
    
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
''' Same layout as SujetaType, differing only in the NoExenta class it holds.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class SujetaPrestacionType
    
    Private exentaField() As DetalleExentaType
    
    Private noExentaField As SujetaPrestacionTypeNoExenta
    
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
''' Inline NoExenta type for the PrestacionServicios branch.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
    ''' Uses the same DesgloseIVA/DetalleIVA wrapping as SujetaTypeNoExenta, but its entries are
    ''' DetalleIVAEmitidaPrestacionType.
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
''' Line type with three of the five fields of DetalleIVAEmitidaType. Copying lines from the other
''' branch into this one drops any RecargoEquivalencia values, since this class has nowhere to hold
''' them.
''' </summary>
<Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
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
