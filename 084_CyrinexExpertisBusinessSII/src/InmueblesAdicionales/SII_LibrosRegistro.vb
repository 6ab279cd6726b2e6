' Defines the objects that XmlSerializer maps to and from SII invoice XML and ledger query-filter
' XML. FacturaType holds the elements shared by issued and received invoices, and
' FacturaExpedidaType and FacturaRecibidaType add their own elements after them. RegistroSii
' carries a settlement period and is the base for the filter types, which add search criteria and
' a paging key. Every class stores fields behind pass-through properties with no validation or
' conversion, so amounts and dates go out as the strings the caller supplies. Optional value
' elements use the serializer's Specified convention: a Boolean kept out of the XML decides
' whether its paired element is written.
Option Compare Text

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace InmueblesAdicionales

    '''<summary>
    '''https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd
    '''</summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl"& _
        "icaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))>  _
    Partial Public Class FacturaType
      
      ''' <summary>
      ''' FacturaType is the shared invoice content. The serializer writes inherited members before
      ''' a subclass's own members, and in declaration order, so reordering these fields reorders
      ''' the XML elements. This field has no Specified companion to suppress it, unlike
      ''' TipoRectificativa below.
      ''' </summary>
      Private tipoFacturaField As ClaveTipoFacturaType
      
      Private tipoRectificativaField As ClaveTipoRectificativaType
      
      ''' <summary>
      ''' Pairs with tipoRectificativaField. The serializer writes TipoRectificativa only while this
      ''' flag is True, and sets it to True when the element is present on read. Setting
      ''' TipoRectificativa without also setting TipoRectificativaSpecified = True produces XML with
      ''' no TipoRectificativa element, and no error is raised.
      ''' </summary>
      Private tipoRectificativaFieldSpecified As Boolean
      
      ''' <summary>
      ''' Written as a FacturasAgrupadas wrapper holding one IDFacturaAgrupada element per entry.
      ''' Nothing leaves the wrapper out entirely, while a zero-length array writes an empty
      ''' wrapper. Because IsNullable is false, Nothing entries inside the array are skipped rather
      ''' than written as nil elements.
      ''' </summary>
      Private facturasAgrupadasField() As IDFacturaARType
      
      ''' <summary>
      ''' Uses the same wrapper layout as facturasAgrupadasField, with items named
      ''' IDFacturaRectificada. Both lists share the element type IDFacturaARType, so one identifier
      ''' object may appear in either list.
      ''' </summary>
      Private facturasRectificadasField() As IDFacturaARType
      
      ''' <summary>
      ''' This is a reference type with no Specified flag, so leaving it Nothing is what keeps
      ''' ImporteRectificacion out of the XML.
      ''' </summary>
      Private importeRectificacionField As DesgloseRectificacionType
      
      ''' <summary>
      ''' The date is held as a String and written verbatim, so whoever fills it must apply the
      ''' format the schema expects; Nothing omits the element.
      ''' </summary>
      Private fechaOperacionField As String
      
      ''' <summary>
      ''' This is the main regime key and has no Specified flag. The two Adicional fields below have
      ''' the same type, but each is switched on by its own flag.
      ''' </summary>
      Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
      
      ''' <summary>
      ''' Setting this field does nothing on output until
      ''' ClaveRegimenEspecialOTrascendenciaAdicional1Specified is also True.
      ''' </summary>
      Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
      
      ''' <summary>
      ''' Each additional key has its own flag, so Adicional2 can be written even while this flag is
      ''' False. Nothing in these classes makes the keys be filled in order.
      ''' </summary>
      Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
      
      Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
      
      Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
      
      ''' <summary>
      ''' The string passes through unchanged; Nothing omits the element.
      ''' </summary>
      Private numRegistroAcuerdoFacturacionField As String
      
      ''' <summary>
      ''' Amounts in these classes are Strings, so the decimal separator and precision reach the XML
      ''' exactly as the caller formatted them. For example, a value formatted with a comma as its
      ''' decimal separator is written with that comma.
      ''' </summary>
      Private importeTotalField As String
      
      ''' <summary>
      ''' Follows the same string convention as importeTotalField.
      ''' </summary>
      Private baseImponibleACosteField As String
      
      ''' <summary>
      ''' Free text written as given; the serializer escapes characters such as ampersands when
      ''' writing the XML.
      ''' </summary>
      Private descripcionOperacionField As String
      
      Private refExternaField As String
      
      ''' <summary>
      ''' The XML element name contains dots, which VB identifiers cannot, so the property sets the
      ''' element name explicitly. Renaming the property leaves the XML unchanged, but editing that
      ''' name string changes it.
      ''' </summary>
      Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
      
      Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
      
      Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
      
      ''' <summary>
      ''' This element is written only while RegPrevioGGEEoREDEMEoCompetenciaSpecified is True, in
      ''' the same way as the other flagged fields.
      ''' </summary>
      Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
      
      Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
      
      Private macrodatoField As MacrodatoType
      
      ''' <summary>
      ''' Gates the last optional element of the shared content. Subclass elements such as
      ''' DesgloseFactura or DatosInmueble are written after it.
      ''' </summary>
      Private macrodatoFieldSpecified As Boolean
      
      '''<remarks/>
      Public Property TipoFactura() As ClaveTipoFacturaType
        Get
          ' The DebuggerStepThrough attribute on every class in this file makes step-into pass
          ' over these accessors.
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
          ' Setting this flag to False keeps the stored TipoRectificativa value but suppresses it
          ' on the next serialization. This blanks the element without resetting the stored value.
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
          ' Read sets this flag to True only when the Adicional1 element is present, so after a
          ' round trip it shows whether the source XML had that key.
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
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl"& _
        "icaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class FacturaRecibidaType
      Inherits Cyrinex.Expertis.Business.SII.InmueblesAdicionales.FacturaType
      
      ''' <summary>
      ''' FacturaRecibidaType adds the received-invoice elements after all FacturaType elements.
      ''' Because FacturaType lists this type in an XmlInclude, a member declared as FacturaType can
      ''' hold it, and the serializer then writes xsi:type to name the subclass.
      ''' </summary>
      Private desgloseFacturaField As DesgloseFacturaRecibidasType
      
      ''' <summary>
      ''' Contraparte is declared separately here and in FacturaExpedidaType rather than in the base
      ''' class. Here it comes right after DesgloseFactura, while in issued invoices it comes near
      ''' the end, so its position in the XML differs by subclass.
      ''' </summary>
      Private contraparteField As PersonaFisicaJuridicaType
      
      ''' <summary>
      ''' Like FechaOperacion, this date string is written exactly as supplied.
      ''' </summary>
      Private fechaRegContableField As String
      
      ''' <summary>
      ''' The deductible amount is a String and follows the same formatting convention as
      ''' ImporteTotal.
      ''' </summary>
      Private cuotaDeducibleField As String
      
      '''<remarks/>
      Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
          Return Me.desgloseFacturaField
        End Get
        Set
          Me.desgloseFacturaField = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set
          Me.contraparteField = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property FechaRegContable() As String
        Get
          Return Me.fechaRegContableField
        End Get
        Set
          Me.fechaRegContableField = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property CuotaDeducible() As String
        Get
          Return Me.cuotaDeducibleField
        End Get
        Set
          Me.cuotaDeducibleField = value
        End Set
      End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl"& _
        "icaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FacturaExpedidaType
      Inherits Cyrinex.Expertis.Business.SII.InmueblesAdicionales.FacturaType
      
      ''' <summary>
      ''' Each entry becomes a DetalleInmueble element inside a DatosInmueble wrapper. Nothing omits
      ''' the whole block, and Nothing entries are skipped.
      ''' </summary>
      Private datosInmuebleField() As DatosInmuebleType
      
      ''' <summary>
      ''' The amount is kept as text and passed through unchanged; Nothing leaves it out.
      ''' </summary>
      Private importeTransmisionInmueblesSujetoAIVAField As String
      
      Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
      
      ''' <summary>
      ''' This flag decides whether EmitidaPorTercerosODestinatario is written; the stored value
      ''' alone is not enough.
      ''' </summary>
      Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
      
      ''' <summary>
      ''' This field shares EmitidaPorTercerosType with emitidaPorTercerosODestinatarioField, so
      ''' both elements draw on the same set of values. Each one is written only when its own flag
      ''' is True.
      ''' </summary>
      Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
      
      Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
      
      ''' <summary>
      ''' VariosDestinatarios is written only while VariosDestinatariosSpecified is True.
      ''' </summary>
      Private variosDestinatariosField As VariosDestinatariosType
      
      Private variosDestinatariosFieldSpecified As Boolean
      
      ''' <summary>
      ''' Cupon follows the same flag rule as the fields above; the serializer ignores an assigned
      ''' value while the flag is False.
      ''' </summary>
      Private cuponField As CuponType
      
      Private cuponFieldSpecified As Boolean
      
      ''' <summary>
      ''' The XML name keeps the dotted article reference while the property name drops the dots.
      ''' Its Specified flag on the next field gates it like the others.
      ''' </summary>
      Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
      
      Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
      
      ''' <summary>
      ''' This is the counterparty of an issued invoice. It is written after all the optional
      ''' flagged elements above and before TipoDesglose.
      ''' </summary>
      Private contraparteField As PersonaFisicaJuridicaType
      
      ''' <summary>
      ''' This wrapper's single Item chooses between two breakdown shapes, and leaving it Nothing
      ''' omits the TipoDesglose element. Its class is mapped as an anonymous schema type, so it
      ''' gets no xsi:type of its own.
      ''' </summary>
      Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose
      
      '''<remarks/>
      <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
      Public Property DatosInmueble() As DatosInmuebleType()
        Get
          Return Me.datosInmuebleField
        End Get
        Set
          Me.datosInmuebleField = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
        Get
          Return Me.importeTransmisionInmueblesSujetoAIVAField
        End Get
        Set
          Me.importeTransmisionInmueblesSujetoAIVAField = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
        Get
          Return Me.emitidaPorTercerosODestinatarioField
        End Get
        Set
          Me.emitidaPorTercerosODestinatarioField = value
        End Set
      End Property
      
      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>  _
      Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
        Get
          Return Me.emitidaPorTercerosODestinatarioFieldSpecified
        End Get
        Set
          Me.emitidaPorTercerosODestinatarioFieldSpecified = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
        Get
          Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
        End Get
        Set
          Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
        End Set
      End Property
      
      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>  _
      Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
        Get
          Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
        End Get
        Set
          Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property VariosDestinatarios() As VariosDestinatariosType
        Get
          Return Me.variosDestinatariosField
        End Get
        Set
          Me.variosDestinatariosField = value
        End Set
      End Property
      
      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>  _
      Public Property VariosDestinatariosSpecified() As Boolean
        Get
          Return Me.variosDestinatariosFieldSpecified
        End Get
        Set
          Me.variosDestinatariosFieldSpecified = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property Cupon() As CuponType
        Get
          Return Me.cuponField
        End Get
        Set
          Me.cuponField = value
        End Set
      End Property
      
      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>  _
      Public Property CuponSpecified() As Boolean
        Get
          Return Me.cuponFieldSpecified
        End Get
        Set
          Me.cuponFieldSpecified = value
        End Set
      End Property
      
      '''<remarks/>
      <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
      Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
        Get
          Return Me.facturaSinIdentifDestinatarioAritculo61dField
        End Get
        Set
          Me.facturaSinIdentifDestinatarioAritculo61dField = value
        End Set
      End Property
      
      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>  _
      Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
        Get
          Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
        End Get
        Set
          Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set
          Me.contraparteField = value
        End Set
      End Property
      
      '''<remarks/>
      Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
        Get
          Return Me.tipoDesgloseField
        End Get
        Set
          Me.tipoDesgloseField = value
        End Set
      End Property
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl"& _
        "icaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FacturaExpedidaTypeTipoDesglose
      
      ''' <summary>
      ''' Item is an Object-typed choice. The serializer picks the element name from the runtime
      ''' type: DesgloseFactura for TipoSinDesgloseType and DesgloseTipoOperacion for
      ''' TipoConDesgloseType. On read, it creates whichever type matches the element it finds. Any
      ''' other runtime type makes serialization fail with an InvalidOperationException.
      ''' </summary>
      Private itemField As Object
      
      '''<remarks/>
      <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
       System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
      Public Property Item() As Object
        Get
          Return Me.itemField
        End Get
        Set
          ' Nothing checks the type here, so a wrong assignment is only detected when the object
          ' is serialized.
          Me.itemField = value
        End Set
      End Property
    End Class
            ''' <summary>
            ''' Clase que separa la cabecera para todos los suministros de datos posibles.
            ''' </summary>
            ''' <remarks></remarks>
    <System.SerializableAttribute(), _
        System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
        System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl" & _
          "icaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
        System.ComponentModel.DesignerCategoryAttribute("code"),  _
        System.Diagnostics.DebuggerStepThroughAttribute(),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
        System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType))> _
    Partial Public Class RegistroSii
      Inherits Object

      ''' <summary>
      ''' RegistroSii is the common base for the ledger request and filter types listed in its
      ''' XmlInclude attributes, which lets a member declared as RegistroSii hold any of them. The
      ''' period element is written before the fields each subclass adds.
      ''' </summary>
      Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

      '''<remarks/>
      Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
        Get
          Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RegistroSiiPeriodoLiquidacion)
          ' The stored reference is shared with the caller, so later changes to that period object
          ' show up in this record when it is serialized.
          Me.periodoLiquidacionField = value
        End Set
      End Property
    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/apl"& _
        "icaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Partial Public Class RegistroSiiPeriodoLiquidacion
      Inherits Object

      ''' <summary>
      ''' The year is kept as a String, so the serializer writes exactly the text the caller
      ''' supplies.
      ''' </summary>
      Private ejercicioField As String

      ''' <summary>
      ''' There is no Specified flag to suppress this period key, so it goes out with every
      ''' PeriodoLiquidacion that is written.
      ''' </summary>
      Private periodoField As TipoPeriodoType

      '''<remarks/>
      Public Property Ejercicio() As String
        Get
          ' Returns the stored text as is; a Nothing year omits the Ejercicio element.
          Return Me.ejercicioField
        End Get
        Set(ByVal value As String)
          Me.ejercicioField = value
        End Set
      End Property

      '''<remarks/>
      Public Property Periodo() As TipoPeriodoType
        Get
          Return Me.periodoField
        End Get
        Set(ByVal value As TipoPeriodoType)
          Me.periodoField = value
        End Set
      End Property
    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap" & _
    "licaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Partial Public Class LRFiltroAgenciasViajesType
      Inherits RegistroSii

      ''' <summary>
      ''' This filter's own elements are in the ConsultaLR namespace, while its inherited
      ''' PeriodoLiquidacion uses RegistroSii's namespace, so one filter element mixes both
      ''' namespaces. After the period come the counterparty, submission-date range, modification
      ''' criterion and paging key, in that order.
      ''' </summary>
      Private contraparteField As ContraparteConsultaType

      Private fechaPresentacionField As RangoFechaPresentacionType

      Private registroModificadoField As FacturaModificadaType

      ''' <summary>
      ''' Gates RegistroModificado. While it is False the filter sends no modification criterion,
      ''' even if registroModificadoField holds a value.
      ''' </summary>
      Private registroModificadoFieldSpecified As Boolean

      ''' <summary>
      ''' The paging key is a nested anonymous type that holds only a counterparty; Nothing omits
      ''' ClavePaginacion.
      ''' </summary>
      Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

      '''<remarks/>
      Public Property Contraparte() As ContraparteConsultaType
        Get
          Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
          Me.contraparteField = value
        End Set
      End Property

      '''<remarks/>
      Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
          Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
          Me.fechaPresentacionField = value
        End Set
      End Property

      '''<remarks/>
      Public Property RegistroModificado() As FacturaModificadaType
        Get
          Return Me.registroModificadoField
        End Get
        Set(ByVal value As FacturaModificadaType)
          Me.registroModificadoField = value
        End Set
      End Property

      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>
      Public Property RegistroModificadoSpecified() As Boolean
        Get
          Return Me.registroModificadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
          ' Set this to True alongside RegistroModificado; otherwise the criterion never reaches
          ' the request.
          Me.registroModificadoFieldSpecified = value
        End Set
      End Property

      '''<remarks/>
      Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
        Get
          Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
          Me.clavePaginacionField = value
        End Set
      End Property
    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap" & _
    "licaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion
      Inherits Object

      ''' <summary>
      ''' This counterparty is a PersonaFisicaJuridicaType, not the ContraparteConsultaType of the
      ''' filter's own Contraparte, so the search criterion and the paging key are filled through
      ''' separate objects.
      ''' </summary>
      Private contraparteField As PersonaFisicaJuridicaType

      '''<remarks/>
      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
        End Set
      End Property
    End Class
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap" & _
    "licaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class LRFiltroCobrosMetalicoType
      Inherits RegistroSii

      ''' <summary>
      ''' This filter has the same element layout as LRFiltroAgenciasViajesType, except that its
      ''' modification criterion is named CobroModificado.
      ''' </summary>
      Private contraparteField As ContraparteConsultaType

      Private fechaPresentacionField As RangoFechaPresentacionType

      Private cobroModificadoField As FacturaModificadaType

      Private cobroModificadoFieldSpecified As Boolean

      ''' <summary>
      ''' The paging key has its own nested type, even though its content matches the travel-agency
      ''' filter's paging key.
      ''' </summary>
      Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

      '''<remarks/>
      Public Property Contraparte() As ContraparteConsultaType
        Get
          Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
          Me.contraparteField = value
        End Set
      End Property

      '''<remarks/>
      Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
          Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
          Me.fechaPresentacionField = value
        End Set
      End Property

      '''<remarks/>
      Public Property CobroModificado() As FacturaModificadaType
        Get
          Return Me.cobroModificadoField
        End Get
        Set(ByVal value As FacturaModificadaType)
          Me.cobroModificadoField = value
        End Set
      End Property

      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>
      Public Property CobroModificadoSpecified() As Boolean
        Get
          Return Me.cobroModificadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
          ' As with the other filters, CobroModificado is sent only while this flag is True.
          Me.cobroModificadoFieldSpecified = value
        End Set
      End Property

      '''<remarks/>
      Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
        Get
          Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
          Me.clavePaginacionField = value
        End Set
      End Property
    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap" & _
    "licaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
      Inherits Object

      ''' <summary>
      ''' This field is the single counterparty of the paging key, typed PersonaFisicaJuridicaType
      ''' like the other filters' paging keys.
      ''' </summary>
      Private contraparteField As PersonaFisicaJuridicaType

      '''<remarks/>
      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
        End Set
      End Property
    End Class
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap" & _
    "licaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Partial Public Class LRFiltroOperacionesSegurosType
      Inherits RegistroSii

      ''' <summary>
      ''' This filter adds an optional operation key between Contraparte and FechaPresentacion, so
      ''' its element order differs from the other filters.
      ''' </summary>
      Private contraparteField As ContraparteConsultaType

      Private claveOperacionField As ClaveOperacionType

      ''' <summary>
      ''' Gates the ClaveOperacion filter criterion. While it is False the request carries no
      ''' operation key, whatever claveOperacionField holds.
      ''' </summary>
      Private claveOperacionFieldSpecified As Boolean

      Private fechaPresentacionField As RangoFechaPresentacionType

      Private operacionModificadaField As FacturaModificadaType

      ''' <summary>
      ''' Gates OperacionModificada in the same way that RegistroModificadoSpecified gates
      ''' RegistroModificado in the travel-agency filter.
      ''' </summary>
      Private operacionModificadaFieldSpecified As Boolean

      ''' <summary>
      ''' This paging key carries both a counterparty and an operation key.
      ''' </summary>
      Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

      '''<remarks/>
      Public Property Contraparte() As ContraparteConsultaType
        Get
          Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
          Me.contraparteField = value
        End Set
      End Property

      '''<remarks/>
      Public Property ClaveOperacion() As ClaveOperacionType
        Get
          Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
          Me.claveOperacionField = value
        End Set
      End Property

      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>
      Public Property ClaveOperacionSpecified() As Boolean
        Get
          Return Me.claveOperacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
          ' Read sets this flag to True when ClaveOperacion is present, which separates an absent
          ' key from one that holds the type's default.
          Me.claveOperacionFieldSpecified = value
        End Set
      End Property

      '''<remarks/>
      Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
          Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
          Me.fechaPresentacionField = value
        End Set
      End Property

      '''<remarks/>
      Public Property OperacionModificada() As FacturaModificadaType
        Get
          Return Me.operacionModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
          Me.operacionModificadaField = value
        End Set
      End Property

      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>
      Public Property OperacionModificadaSpecified() As Boolean
        Get
          Return Me.operacionModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
          Me.operacionModificadaFieldSpecified = value
        End Set
      End Property

      '''<remarks/>
      Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
        Get
          Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
          Me.clavePaginacionField = value
        End Set
      End Property
    End Class

    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap" & _
    "licaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
      Inherits Object

      ''' <summary>
      ''' The paging key's counterparty comes before its operation key, matching the order of the
      ''' fields below.
      ''' </summary>
      Private contraparteField As PersonaFisicaJuridicaType

      ''' <summary>
      ''' Unlike the filter's ClaveOperacion, this one has no Specified flag, so nothing suppresses
      ''' it once the paging key itself is written.
      ''' </summary>
      Private claveOperacionField As ClaveOperacionType

      '''<remarks/>
      Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
          Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
          Me.contraparteField = value
        End Set
      End Property

      '''<remarks/>
      Public Property ClaveOperacion() As ClaveOperacionType
        Get
          Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
          Me.claveOperacionField = value
        End Set
      End Property
    End Class
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap" & _
    "licaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Partial Public Class LRFiltroDetOperIntracomunitariasType
      Inherits RegistroSii

      ''' <summary>
      ''' This filter selects by invoice identity, using IDFacturaConsulta1Type, where the other
      ''' filters select by counterparty.
      ''' </summary>
      Private iDFacturaField As IDFacturaConsulta1Type

      Private fechaPresentacionField As RangoFechaPresentacionType

      Private facturaModificadaField As FacturaModificadaType

      ''' <summary>
      ''' Gates FacturaModificada in the same way as the other filters' modification flags.
      ''' </summary>
      Private facturaModificadaFieldSpecified As Boolean

      ''' <summary>
      ''' The paging key is an IDFacturaComunitariaType used directly rather than a nested anonymous
      ''' type, so the element named ClavePaginacion takes that type's content.
      ''' </summary>
      Private clavePaginacionField As IDFacturaComunitariaType

      '''<remarks/>
      Public Property IDFactura() As IDFacturaConsulta1Type
        Get
          Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
          Me.iDFacturaField = value
        End Set
      End Property

      '''<remarks/>
      Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
          Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
          Me.fechaPresentacionField = value
        End Set
      End Property

      '''<remarks/>
      Public Property FacturaModificada() As FacturaModificadaType
        Get
          Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
          Me.facturaModificadaField = value
        End Set
      End Property

      '''<remarks/>
      <System.Xml.Serialization.XmlIgnoreAttribute()>
      Public Property FacturaModificadaSpecified() As Boolean
        Get
          ' The value here decides whether FacturaModificada appears in the serialized request.
          Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
          Me.facturaModificadaFieldSpecified = value
        End Set
      End Property

      '''<remarks/>
      Public Property ClavePaginacion() As IDFacturaComunitariaType
        Get
          Return Me.clavePaginacionField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
          Me.clavePaginacionField = value
        End Set
      End Property
    End Class

End Namespace
