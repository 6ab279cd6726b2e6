' Declares the XML-serializable data classes for invoice records sent to the tax information
' supply service, plus the query and response records that go with them. Each class holds private
' fields behind plain properties, and XmlSerializer maps those properties to schema elements.
' Element names come from the property names unless an attribute overrides them, and element order
' follows property order. Optional value members are written only when their companion
' XxxSpecified flag is True. FacturaType is the shared invoice body, FacturaExpedidaType extends
' it for issued invoices, the LR classes wrap bodies or filters into submitted records, and the
' Respuesta classes carry the per-record answers.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion.gipuzkoa
    
    ''' <summary>
    ''' Common invoice body, placed in the information-supply schema namespace. The two XmlInclude
    ''' attributes let the serializer accept FacturaExpedidaType or FacturaRecibidaType wherever a
    ''' FacturaType is declared, writing an xsi:type marker so the reader rebuilds the right
    ''' subclass. A new subclass needs its own XmlInclude here, or serializing it through a
    ''' FacturaType reference fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
    Public Class FacturaType
        
        ''' <summary>
        ''' No Specified flag goes with this field, so its presence in the XML depends only on its
        ''' own value. If its type is a value type, it is always written, even when never set, using
        ''' that type's default.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType
        
        Private tipoRectificativaField As ClaveTipoRectificativaType
        
        ''' <summary>
        ''' Companion flag for tipoRectificativaField. XmlSerializer writes the TipoRectificativa
        ''' element only while this is True, and sets it True when the element is read. Assigning
        ''' TipoRectificativa alone leaves the element out of the output.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written as a FacturasAgrupadas wrapper element with one IDFacturaAgrupada child per
        ''' entry. A Nothing array drops the wrapper entirely, while an empty array writes an empty
        ''' wrapper.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        
        ''' <summary>
        ''' Same wrapper layout as facturasAgrupadasField, with IDFacturaRectificada children. It is
        ''' independent of tipoRectificativaField; nothing here keeps the two consistent.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType
        
        ''' <summary>
        ''' Has no Specified flag, so its presence in the output is decided by whether it holds a
        ''' value.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType
        
        ''' <summary>
        ''' Kept as text, so the serializer copies it verbatim. Any date formatting the schema
        ''' expects has to be done by whoever fills it.
        ''' </summary>
        Private fechaOperacionField As String
        
        ''' <summary>
        ''' The main special-regime key has no Specified flag, unlike the two additional keys below,
        ''' so it takes part in every serialized invoice as far as its own type allows.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' First optional extra key. It uses the same type as the main key but is controlled by its
        ''' own flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Must be set True together with the value above, or the additional key is silently
        ''' dropped from the output.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Flag for the second additional key. It works independently of the first, so the second
        ''' key can be sent without the first.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' Amounts are strings, so no numeric conversion or rounding happens here. A value such as
        ''' 1210.00 goes out exactly as given, and the decimal separator and digit count are the
        ''' caller's choice.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Also free text, carried unchanged into the XML in the same way as ImporteTotal.
        ''' </summary>
        Private baseImponibleACosteField As String
        
        Private descripcionOperacionField As String
        
        Private refExternaField As String
        
        ''' <summary>
        ''' Maps to an element whose XML name differs from the property name (see the attribute on
        ''' the property).
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
        
        ''' <summary>
        ''' Without this flag set True, FacturaSimplificadaArticulos72_73 never reaches the XML,
        ''' whatever value it holds.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Optional member, emitted only while the flag on the next field is True.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paired with macrodatoFieldSpecified below, following the same optional-element rule.
        ''' </summary>
        Private macrodatoField As MacrodatoType
        
        Private macrodatoFieldSpecified As Boolean
        
        ''' <summary>
        ''' The property name is also the XML element name, because no XmlElement attribute
        ''' overrides it.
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
        ''' XmlIgnore keeps the flag itself out of the XML. Without it, the serializer would try to
        ''' write a TipoRectificativaSpecified element that the schema does not define.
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
        ''' IsNullable false means Nothing entries inside the array are skipped instead of being
        ''' written as xsi:nil elements.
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
        ''' The item name IDFacturaRectificada only sets the child element name. The wrapper name
        ''' still comes from the property name FacturasRectificadas.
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
        ''' The same XmlIgnore rule applies to every XxxSpecified property in this file. Removing it
        ''' adds a stray element to the output.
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
        ''' The XML name contains dots, which a VB identifier cannot hold, so the attribute supplies
        ''' it. The property can be renamed freely, but the string must keep matching the schema
        ''' element exactly.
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
        ''' The flag is ignored by the XML but decides whether the element above is written.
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
        
        ''' <summary>
        ''' Has no Specified flag, so it appears in the output whenever a value is set.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Optional. Written only together with RegPrevioGGEEoREDEMEoCompetenciaSpecified.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        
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
        ''' Being the last property, this is the last element of the base invoice body. Subclass
        ''' elements are written after it, because the serializer emits base class members first.
        ''' </summary>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set to True when assigning Macrodato, or the element is left out of the output.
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
    ''' Issued-invoice body. Its own elements follow all FacturaType elements in the XML, because
    ''' base members are written first. Properties should therefore stay in schema order relative to
    ''' the base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits FacturaType
        
        ''' <summary>
        ''' Serialized as a DatosInmueble wrapper holding DetalleInmueble children, with Nothing
        ''' entries skipped.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' Free-text amount, passed through unchanged like the amounts in the base class.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        ''' <summary>
        ''' Optional member controlled by the flag below. It shares EmitidaPorTercerosType with the
        ''' gas-market field, but the two are flagged and written separately.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Second member of EmitidaPorTercerosType. It is independent of
        ''' emitidaPorTercerosODestinatarioField, and its own flag decides whether it is written.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Optional, written only while variosDestinatariosFieldSpecified is True.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType
        
        Private variosDestinatariosFieldSpecified As Boolean
        
        ''' <summary>
        ''' Follows the same value-plus-flag pattern as the optional fields above.
        ''' </summary>
        Private cuponField As CuponType
        
        Private cuponFieldSpecified As Boolean
        
        ''' <summary>
        ''' The property for this field carries an explicit XML element name. That name must be kept
        ''' exactly as written, including its spelling, to match the schema.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' No Specified flag, so only its own value controls whether a counterparty element
        ''' appears.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Wraps the choice between the two breakdown shapes. See FacturaExpedidaTypeTipoDesglose.
        ''' </summary>
        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' The item name differs from the wrapper name, so each entry is written as DetalleInmueble
        ''' inside a DatosInmueble wrapper.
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
        ''' The long property name is used verbatim as the XML element name, so renaming it changes
        ''' the output.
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
        ''' XmlIgnore keeps this flag out of the XML. It only controls whether the element above is
        ''' emitted.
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
        ''' The attribute maps the property to an element name containing dots. Any rename of the
        ''' property must leave this string untouched.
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
        
        ''' <summary>
        ''' Declared after FacturaSinIdentifDestinatarioAritculo61d, so the Contraparte element is
        ''' written after it. Moving the property moves the element.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last element of an issued invoice. It holds either the whole-invoice breakdown or
        ''' the by-operation breakdown through its Item.
        ''' </summary>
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
    ''' Anonymous type: it has no named schema type of its own and exists only as the content of the
    ''' TipoDesglose element. It holds exactly one of two alternative child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Typed as Object so that it can hold either breakdown class. The attributes on Item
        ''' decide which element name is used.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' On write, the runtime type of Item picks the element. A TipoSinDesgloseType is written
        ''' as DesgloseFactura, and a TipoConDesgloseType as DesgloseTipoOperacion. On read, the
        ''' element name decides which class is created. Any other object assigned to Item makes
        ''' serialization fail, and a Nothing Item writes no child at all.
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
    ''' Deregistration record for an issued invoice, in the LR schema namespace. It extends
    ''' RegistroSii with only an identifier and an external reference, so no invoice body is sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Uses IDFacturaExpedidaBCType rather than the IDFacturaExpedidaType used by
        ''' LRfacturasEmitidasType, so the two identifier classes cannot be swapped.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Same element name as FacturaType.RefExterna, but written in this class's LR namespace
        ''' rather than the information-supply one.
        ''' </summary>
        Private refExternaField As String
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
    End Class
    
    ''' <summary>
    ''' Submission record for an issued invoice. It pairs an identifier with the full
    ''' FacturaExpedidaType body, and RegistroSii's members come before both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")>  _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Written before FacturaExpedida because it is declared first. The identifier therefore
        ''' leads the record body in the XML.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        ''' <summary>
        ''' Declared as the issued-invoice subclass directly, so no xsi:type marker is needed for it
        ''' here.
        ''' </summary>
        Private facturaExpedidaField As FacturaExpedidaType
        
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set
                Me.facturaExpedidaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query request for one record family. It extends ConsultaInformacion with a single filter
    ''' element, and the query classes that follow share this shape with different filter types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' The filter type fixes which record family is queried. The base ConsultaInformacion
        ''' members are written before it.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType
        
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query request shaped like LRConsultaAgenciasViajesType, but taking
    ''' LRFiltroCobrosMetalicoType as its filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroCobrosMetalicoType
        
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query request with an LRFiltroDetOperIntracomunitariasType filter. Apart from the filter
    ''' type, it is laid out like the other query classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType
        
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query request whose filter is LRFiltroBienInversionType, added after the ConsultaInformacion
    ''' base members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroBienInversionType
        
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query for issued invoices. It mirrors LRConsultaRecibidasType apart from the filter class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroEmitidasType
        
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query for received invoices, with a LRFiltroRecibidasType filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroRecibidasType
        
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Per-record answer to a deregistration, in the response schema namespace. It echoes the
    ''' period, counterparty and operation key, and adds the record state, an error code and
    ''' description, and the CSV value. It has no base class, unlike the request records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaType
        
        ''' <summary>
        ''' Its own nested period class rather than a shared one. Each response class here defines a
        ''' separate PeriodoLiquidacion type, even though their members are the same.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' This member exists only in this response class. The travel-agency and cash responses
        ''' below have no operation key.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' No Specified flag goes with it, so its presence depends only on its own value.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Held as a string but mapped to xs:integer (see the attribute on CodigoErrorRegistro).
        ''' The code text is therefore kept exactly as received, whatever its size.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        ''' <summary>
        ''' Free-text description paired with codigoErrorRegistroField.
        ''' </summary>
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' Plain string. The serializer passes it through unchanged.
        ''' </summary>
        Private cSVField As String
        
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType integer makes the element's schema type xs:integer while the value is kept as a
        ''' String.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous nested type holding the liquidation period of RespuestaOperacionesSegurosBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The year is a string, so it is copied without numeric conversion and any leading zeros
        ''' or width survive as received.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Has no Specified flag, so the period element's presence rests only on this field's own
        ''' value.
        ''' </summary>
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
    ''' Answer to a travel-agency deregistration. It has the same members as
    ''' RespuestaOperacionesSegurosBajaType except the operation key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaType
        
        ''' <summary>
        ''' Uses this class's own nested period type, so a period object cannot be shared with the
        ''' other response classes.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The error code again keeps its text in a String while being mapped to xs:integer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Period holder for RespuestaAgenciasViajesBajaType, with the same members as the other nested
    ''' period classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The year is stored as text and passed through unchanged.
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
    ''' Answer to a deregistration of cash collections. Its members match
    ''' RespuestaAgenciasViajesBajaType one for one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaType
        
        ''' <summary>
        ''' References RespuestaMetalicoBajaTypePeriodoLiquidacion, the nested type declared at the
        ''' end of this file.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same integer mapping over a String as in the other response classes.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous period type for RespuestaMetalicoBajaType. It has no schema name of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The year is kept as a string, like in the other period holders.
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
        
        ''' <summary>
        ''' Each Periodo is typed TipoPeriodoType, shared by all three nested period classes even
        ''' though the classes holding them are distinct.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
End Namespace
