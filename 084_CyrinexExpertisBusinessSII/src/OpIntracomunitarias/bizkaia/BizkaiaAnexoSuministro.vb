' Maps the invoice data of the SuministroInformacion.xsd namespace onto classes for XmlSerializer.
' FacturaType holds the fields shared by invoices, and FacturaExpedidaType extends it with
' issued-invoice details, so a serialized issued invoice carries the base elements first and then
' its own. Optional enum-valued elements are each paired with a Boolean Specified property that
' the serializer consults but never writes, so a caller must set both the value and its flag for
' the element to appear. TipoDesglose wraps a choice between two breakdown types held in one
' Object-typed property, and the element name written depends on the runtime type stored there.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia


''' <summary>
''' XmlInclude registers the two derived invoice types, so a property or array typed as FacturaType
''' can hold either one; the serializer then marks the element with xsi:type, and on reading it uses
''' that marker to build the derived class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlInclude(GetType(FacturaExpedidaType)),  _
 System.Xml.Serialization.XmlInclude(GetType(FacturaRecibidaType)),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class FacturaType
    
    ''' <summary>
    ''' Enum field with no Specified companion, so the invoice type is written on every
    ''' serialization, even when left at its zero default.
    ''' </summary>
    Private tipoFacturaField As ClaveTipoFacturaType
    
    ''' <summary>
    ''' The XmlSerializer Specified pattern applies here: TipoRectificativa is emitted only while
    ''' tipoRectificativaFieldSpecified is True, and on reading the flag is set to True when the
    ''' element is present. Assigning the value alone leaves the element out.
    ''' </summary>
    Private tipoRectificativaField As ClaveTipoRectificativaType
    
    Private tipoRectificativaFieldSpecified As Boolean
    
    ''' <summary>
    ''' A Nothing array makes the serializer omit the whole wrapper element, while an empty array
    ''' writes the wrapper with no items.
    ''' </summary>
    Private facturasAgrupadasField() As IDFacturaARType
    
    Private facturasRectificadasField() As IDFacturaARType
    
    Private importeRectificacionField As DesgloseRectificacionType
    
    ''' <summary>
    ''' The date is kept as a string, so its format is whatever the caller supplies; no date parsing
    ''' or validation happens in this class.
    ''' </summary>
    Private fechaOperacionField As String
    
    Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
    
    Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
    
    Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
    
    Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
    
    Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
    
    Private numRegistroAcuerdoFacturacionField As String
    
    ''' <summary>
    ''' Amounts are strings, so the decimal separator and precision written are exactly those of the
    ''' string assigned, with no rounding or culture-dependent formatting applied here.
    ''' </summary>
    Private importeTotalField As String
    
    Private baseImponibleACosteField As String
    
    Private descripcionOperacionField As String
    
    Private refExternaField As String
    
    Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
    
    Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
    
    ''' <summary>
    ''' Reference types such as this one need no Specified flag, because leaving the field as
    ''' Nothing is enough to omit its element.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
    
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
    
    Private macrodatoField As MacrodatoType
    
    Private macrodatoFieldSpecified As Boolean
    
    ''' <summary>
    ''' The serializer writes the elements in the order it finds these properties, which follows
    ''' their declaration order. Moving a property can therefore change the element sequence that
    ''' the schema expects.
    ''' </summary>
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
    ''' XmlIgnore keeps the flag out of the XML itself, while the serializer still reads it to
    ''' decide whether TipoRectificativa is written.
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
    ''' The array is written as a FacturasAgrupadas wrapper containing one IDFacturaAgrupada element
    ''' per entry, and the items are declared non-nillable.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
    Public Property FacturasAgrupadas() As IDFacturaARType()
        Get
            Return Me.facturasAgrupadasField
        End Get
        Set
			Me.facturasAgrupadasField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Uses the same wrapper-and-item layout as FacturasAgrupadas, with IDFacturaRectificada as the
    ''' item name.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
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
    ''' Each additional key has its own flag, so the second can be emitted without the first;
    ''' nothing in this class enforces that they are used in order.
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
    
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
			Me.refExternaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The XML element name contains dots, which a VB identifier cannot, so the property name
    ''' differs and this attribute supplies the real name on both read and write.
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
    ''' Clearing this flag removes the element even if a value was assigned, and serializing again
    ''' without it also drops the value.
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
    
    ''' <summary>
    ''' Reading back a document that lacks Macrodato leaves MacrodatoSpecified False and the value
    ''' at its enum default, so the flag, not the value, shows whether the element was present.
    ''' </summary>
    Public Property Macrodato() As MacrodatoType
        Get
            Return Me.macrodatoField
        End Get
        Set
			Me.macrodatoField = value
        End Set
    End Property
    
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

''' <summary>
''' Because it derives from FacturaType, an instance carries every base element before these; when
''' the declared type is FacturaType, the XmlInclude on the base marks it with xsi:type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaType
    Inherits FacturaType
    
    ''' <summary>
    ''' Property details go out as a DatosInmueble wrapper with one DetalleInmueble child per array
    ''' entry; Nothing omits the wrapper.
    ''' </summary>
    Private datosInmuebleField() As DatosInmuebleType
    
    Private importeTransmisionInmueblesSujetoAIVAField As String
    
    Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
    
    ''' <summary>
    ''' This flag and the other four in this class follow the same rule as in the base class: the
    ''' paired enum appears only while its flag is True.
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
    
    ''' <summary>
    ''' Declared only on the issued-invoice class, so the counterparty is not part of the shared
    ''' base and does not appear in other derived invoices.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Holds the wrapper object; its inner Item decides which of the two breakdown elements appears
    ''' inside TipoDesglose.
    ''' </summary>
    Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose
    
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
    
    Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
        Get
            Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set
			Me.emitidaPorTercerosODestinatarioField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
            Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set
			Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
    End Property
    
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set
			Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
            Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set
			Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
    End Property
    
    Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
            Return Me.variosDestinatariosField
        End Get
        Set
			Me.variosDestinatariosField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property VariosDestinatariosSpecified() As Boolean
        Get
            Return Me.variosDestinatariosFieldSpecified
        End Get
        Set
			Me.variosDestinatariosFieldSpecified = value
        End Set
    End Property
    
    Public Property Cupon() As CuponType
        Get
            Return Me.cuponField
        End Get
        Set
			Me.cuponField = value
        End Set
    End Property
    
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
    ''' The element name contains dots and keeps the spelling used by the schema, so the attribute
    ''' supplies the exact name, which differs from the property.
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
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
            Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set
			Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
    End Property
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
			Me.contraparteField = value
        End Set
    End Property
    
    Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
        Get
            Return Me.tipoDesgloseField
        End Get
        Set
			Me.tipoDesgloseField = value
        End Set
    End Property
End Class

''' <summary>
''' Anonymous nested type that implements a schema choice: exactly one child element is written,
''' chosen from the runtime type of Item.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class FacturaExpedidaTypeTipoDesglose
    
    ''' <summary>
    ''' Typed as Object so it can hold either breakdown class; assigning any other type makes the
    ''' serializer throw when writing, because it has no element name for that type.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' The serializer maps types to element names: a TipoSinDesgloseType value is written as
    ''' DesgloseFactura and a TipoConDesgloseType value as DesgloseTipoOperacion. When reading, the
    ''' element name selects which class is created.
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

End Namespace
