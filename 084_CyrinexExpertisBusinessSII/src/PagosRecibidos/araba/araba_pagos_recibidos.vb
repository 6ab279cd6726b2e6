' Defines data classes that XmlSerializer maps to and from XML elements in two schema namespaces;
' they hold no logic beyond storing each value in a private field and returning it unchanged.
' FacturaType carries the elements shared by FacturaRecibidaType and FacturaExpedidaType.
' RegistroSii carries PeriodoLiquidacion for the LRFiltro classes that inherit it, and XmlInclude
' on each base lets the serializer read and write those subclasses through a base-typed member.
' Many optional members are paired with a Boolean XxxSpecified flag that the serializer reads when
' writing and sets when reading, so a caller must set the flag along with the value. Nested
' anonymous classes map to inline schema types, and FacturaExpedidaTypeTipoDesglose picks one of
' two element names from the runtime type of its Item.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace PagosRecibidos.araba
    
    ''' <summary>
    ''' Base of FacturaExpedidaType and FacturaRecibidaType, both declared in this same namespace.
    ''' The two XmlInclude entries let a member declared as FacturaType hold either subclass: the
    ''' serializer then writes an xsi:type attribute naming it and reads it back as that subclass. A
    ''' subclass not listed here makes serialization throw InvalidOperationException. XmlSerializer
    ''' writes these base members before the members a subclass declares, in the order the
    ''' properties are declared, so moving a property changes the element order in the output.
    ''' DebuggerStepThrough makes the debugger step over every accessor in the class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
    Public Class FacturaType
        
        Private tipoFacturaField As ClaveTipoFacturaType
        
        Private tipoRectificativaField As ClaveTipoRectificativaType
        
        ''' <summary>
        ''' Starts False, so TipoRectificativa is left out of the XML until
        ''' TipoRectificativaSpecified is set to True, even if tipoRectificativaField has been given
        ''' a value.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Held by reference: the getter hands out this same array, so changing an entry through it
        ''' changes this object too.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        
        Private facturasRectificadasField() As IDFacturaARType
        
        Private importeRectificacionField As DesgloseRectificacionType
        
        ''' <summary>
        ''' Kept as text and written verbatim; nothing here parses or checks it, so the caller must
        ''' supply it already in the form the receiving schema requires. When Nothing, the element
        ''' is not written at all.
        ''' </summary>
        Private fechaOperacionField As String
        
        ''' <summary>
        ''' Unlike the two Adicional members that follow, this one has no Specified flag beside it.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Gates ClaveRegimenEspecialOTrascendenciaAdicional1 the same way
        ''' TipoRectificativaSpecified gates TipoRectificativa; it is independent of the Adicional2
        ''' flag, so either can be written without the other.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' Amounts are Strings, so precision and decimal separator are whatever the caller puts in;
        ''' for example "1210.00" is written exactly as "1210.00" and "1210" as "1210", with no
        ''' rounding or conversion in this class.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Same text handling as importeTotalField; nothing here relates this value to
        ''' ImporteTotal.
        ''' </summary>
        Private baseImponibleACosteField As String
        
        Private descripcionOperacionField As String
        
        Private refExternaField As String
        
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
        
        ''' <summary>
        ''' Gates FacturaSimplificadaArticulos72_73; while it is False the element is not written.
        ''' </summary>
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
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer pairs a property named
        ''' Name with NameSpecified: when serializing it writes Name only if the flag is True, and
        ''' when deserializing it sets the flag True for each Name element it reads. So a
        ''' read-then-write round trip keeps the element.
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
        ''' Serialized as a FacturasAgrupadas wrapper element holding one IDFacturaAgrupada element
        ''' per array entry. A Nothing array omits the wrapper entirely. With IsNullable false,
        ''' Nothing entries are not written as nil elements.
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
        ''' Same array layout as FacturasAgrupadas, but each entry is written under the item name
        ''' IDFacturaRectificada inside a FacturasRectificadas wrapper.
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
        ''' Must be set to True together with ClaveRegimenEspecialOTrascendenciaAdicional1, or that
        ''' value is dropped when the object is serialized.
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
        ''' Same pairing as the Adicional1 flag, for ClaveRegimenEspecialOTrascendenciaAdicional2.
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
        ''' The element name contains dots, which a VB identifier cannot, so the attribute supplies
        ''' it. The attribute text, not the property name, is what appears in the XML, and renaming
        ''' the property leaves the element name as it is.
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
        ''' Gates FacturaSimplificadaArticulos72_73 during serialization and is set by the
        ''' serializer when that element is read.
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
        ''' Gates RegPrevioGGEEoREDEMEoCompetencia; while it is False the element is left out
        ''' regardless of the stored value.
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
        ''' Gates Macrodato the same way; set it after assigning Macrodato, or the value is never
        ''' written.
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
    
    ''' <summary>
    ''' Inherits every FacturaType member, so its XML carries the base elements first, followed by
    ''' DesgloseFactura, Contraparte, FechaRegContable and CuotaDeducible in declaration order.
    ''' Because FacturaType lists it with XmlInclude, it can travel through a FacturaType-typed
    ''' member under xsi:type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaRecibidaType
        Inherits FacturaType
        
        ''' <summary>
        ''' Typed DesgloseFacturaRecibidasType, which differs from the choice holder that
        ''' FacturaExpedidaType uses for its TipoDesglose.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' FacturaType has no Contraparte, so this field is declared separately here and in
        ''' FacturaExpedidaType. Code holding only a FacturaType reference must cast to one of the
        ''' subclasses to reach it.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Text written as given, like FechaOperacion in the base class; it is stored in a separate
        ''' field, and nothing here compares the two.
        ''' </summary>
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' A String amount handled like ImporteTotal; this class does not derive it from, or check
        ''' it against, the DesgloseFactura values.
        ''' </summary>
        Private cuotaDeducibleField As String
        
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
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
        
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property
        
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Second FacturaType subclass. Its XML begins with the base elements, then adds its own,
    ''' ending with Contraparte and TipoDesglose. Most of its optional members have Specified flags,
    ''' and DatosInmueble is an array held by reference.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits FacturaType
        
        ''' <summary>
        ''' Same by-reference array handling as facturasAgrupadasField in the base class.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' Amount kept as text and written verbatim; it is independent of ImporteTotal in the base
        ''' class.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Starts False, so EmitidaPorTercerosODestinatario is omitted until a caller sets
        ''' EmitidaPorTercerosODestinatarioSpecified.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Shares the type EmitidaPorTercerosType with emitidaPorTercerosODestinatarioField, but
        ''' has its own element and its own Specified flag, so the two are written independently.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private variosDestinatariosField As VariosDestinatariosType
        
        Private variosDestinatariosFieldSpecified As Boolean
        
        Private cuponField As CuponType
        
        Private cuponFieldSpecified As Boolean
        
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Holds the FacturaExpedidaTypeTipoDesglose wrapper; the runtime type of its Item decides
        ''' which child element appears inside TipoDesglose. When Nothing, no TipoDesglose element
        ''' is written.
        ''' </summary>
        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Written as a DatosInmueble wrapper with one DetalleInmueble element per entry. A Nothing
        ''' array omits the wrapper, and Nothing entries are skipped because IsNullable is false.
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
        
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates EmitidaPorTercerosODestinatario during serialization and is set to True when that
        ''' element is read.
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
        
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas; it does not
        ''' depend on EmitidaPorTercerosODestinatarioSpecified.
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
        
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates VariosDestinatarios; while it is False the element is omitted.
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
        
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates Cupon; while it is False the element is omitted.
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
        ''' The element name comes from the attribute, so both the dots and the spelling Aritculo in
        ''' the XML are taken from this text, not from the property name.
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
        ''' Gates FacturaSinIdentifDestinatarioAritculo61d under the attribute's element name.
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
        ''' Separate from FacturaRecibidaType.Contraparte although it has the same type; assigning
        ''' one does not affect the other.
        ''' </summary>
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
    ''' AnonymousType true maps this class to an inline schema type with no name of its own, so it
    ''' is not written with an xsi:type of its own. It exists only to hold the single choice member
    ''' Item.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Typed Object because it holds one of two unrelated classes; which one it holds decides
        ''' the element name.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The runtime type of Item selects the element. A TipoSinDesgloseType instance is written
        ''' as DesgloseFactura, and a TipoConDesgloseType instance as DesgloseTipoOperacion; for
        ''' example, Item = New TipoConDesgloseType() yields a DesgloseTipoOperacion element. On
        ''' reading, Item receives an instance of the matching class, so callers test it with
        ''' TypeOf. Any other type makes Serialize throw InvalidOperationException, and Nothing
        ''' writes neither element.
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
    ''' Base of the LRFiltro classes below; the XmlInclude list names every subclass the serializer
    ''' must accept through a RegistroSii-typed member, writing xsi:type for it. The only member it
    ''' contributes is PeriodoLiquidacion, which is written before the members each subclass
    ''' declares.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType))>  _
    Public Class RegistroSii
        
        ''' <summary>
        ''' Refers to a class, so when it is Nothing the PeriodoLiquidacion element is simply not
        ''' written; there is no Specified flag for it.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
        
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline anonymous type holding the two values of PeriodoLiquidacion; it has no Specified
    ''' flags, so Periodo is written whenever the holder itself is written.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion
        
        ''' <summary>
        ''' Kept as a String and written verbatim, with no numeric or range check in this class.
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
    ''' Declares a namespace different from the one on RegistroSii, so its own elements and the
    ''' inherited PeriodoLiquidacion are qualified by different namespaces in the same XML element.
    ''' Its ClavePaginacion uses a nested class of its own rather than a shared type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Typed ContraparteConsultaType, unlike the PersonaFisicaJuridicaType Contraparte inside
        ''' LRFiltroAgenciasViajesTypeClavePaginacion; values of one cannot be assigned to the
        ''' other.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private registroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts False, so RegistroModificado is omitted until RegistroModificadoSpecified is set.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean
        
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates RegistroModificado through the XmlSerializer Specified pairing; it is set True
        ''' when that element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline anonymous holder nested inside LRFiltroAgenciasViajesType's ClavePaginacion element.
    ''' It has the same single member as LRFiltroCobrosMetalicoTypeClavePaginacion, but it is a
    ''' distinct class, so an instance of one cannot be assigned to the other's property.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as LRFiltroAgenciasViajesType, with CobroModificado taking the place of
    ''' RegistroModificado and a pagination class of its own. It shares that class's namespace,
    ''' which again differs from the one on RegistroSii.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii
        
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private cobroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts False, so CobroModificado is omitted until CobroModificadoSpecified is set to
        ''' True.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean
        
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set
                Me.cobroModificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates CobroModificado during serialization and is set when the element is read back.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline anonymous holder for the ClavePaginacion element of LRFiltroCobrosMetalicoType; it is
    ''' not interchangeable with the other pagination classes even where their members match.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds ClaveOperacion with its own Specified flag to the pattern used by the other filters.
    ''' ClaveOperacion is written between Contraparte and FechaPresentacion, following declaration
    ''' order.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii
        
        Private contraparteField As ContraparteConsultaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Starts False, so ClaveOperacion is omitted until ClaveOperacionSpecified is set.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private operacionModificadaField As FacturaModificadaType
        
        Private operacionModificadaFieldSpecified As Boolean
        
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates ClaveOperacion; this flag does not affect the ClaveOperacion held inside
        ''' ClavePaginacion.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                Me.operacionModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates OperacionModificada during serialization and is set True when that element is
        ''' read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline anonymous pagination holder with two members; its ClaveOperacion has no Specified
    ''' flag beside it, unlike the ClaveOperacion on LRFiltroOperacionesSegurosType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filters by IDFactura rather than by Contraparte. Its ClavePaginacion reuses
    ''' IDFacturaComunitariaType directly instead of a nested anonymous class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Starts False, so FacturaModificada is omitted until FacturaModificadaSpecified is set.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Typed IDFacturaComunitariaType, while the IDFactura filter uses IDFacturaConsulta1Type;
        ''' the two are separate types.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType
        
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates FacturaModificada during serialization and is set when that element is read back.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same IDFactura, FechaPresentacion and FacturaModificada members as
    ''' LRFiltroDetOperIntracomunitariasType, plus IdentificacionBien. Its ClavePaginacion uses
    ''' ClavePaginacionBienType.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Plain text written verbatim; when Nothing, no IdentificacionBien element is written.
        ''' </summary>
        Private identificacionBienField As String
        
        Private clavePaginacionField As ClavePaginacionBienType
        
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates FacturaModificada; it belongs to this class and is separate from the flag of the
        ''' same name on LRFiltroDetOperIntracomunitariasType.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
End Namespace
