' Holds invoice records from a query response as plain objects that XmlSerializer maps to and from
' XML, with no logic beyond storing values. FacturaRespuestaType carries the elements shared by
' the record classes. Its XmlInclude list lets the serializer produce the four derived record
' classes named there. The provider and customer variants declared below add their own breakdown,
' payment and property data. Each optional value-typed element is paired with an XmlIgnore'd
' Specified flag, which decides whether the element is written and records whether it was read.
' Amounts and dates stay strings exactly as they appear in the XML, so formatting and parsing are
' left to callers.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace BienesInversion.gipuzkoa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType))>  _
    Partial Public Class FacturaRespuestaType
        
        ''' <summary>
        ''' Base of the record classes. Because of the XmlInclude list on the class, a member typed
        ''' as FacturaRespuestaType may hold a derived instance, which the serializer marks with
        ''' xsi:type. The serializer writes this class's elements before those of a derived class,
        ''' in property declaration order, so reordering properties here changes element order in
        ''' the output. TipoFactura has no Specified companion, so no flag controls whether it is
        ''' written.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType
        
        ''' <summary>
        ''' Written only when TipoRectificativaSpecified is True. Setting this value alone leaves
        ''' the element out of the output.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType
        
        ''' <summary>
        ''' Backing flag for TipoRectificativaSpecified. The serializer reads it when writing, and
        ''' sets it to True when the element is present in the input. After deserialization it
        ''' therefore tells an absent element apart from one that holds the type's default value.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Both invoice lists share IDFacturaARType but are written under different item names,
        ''' IDFacturaAgrupada and IDFacturaRectificada, each inside its own wrapper element.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        
        Private facturasRectificadasField() As IDFacturaARType
        
        ''' <summary>
        ''' Reference-typed members such as this one need no Specified flag: Nothing leaves the
        ''' element out.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType
        
        Private fechaOperacionField As String
        
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        
        Private numRegistroAcuerdoFacturacionField As String
        
        Private importeTotalField As String
        
        Private baseImponibleACosteField As String
        
        Private descripcionOperacionField As String
        
        Private refExternaField As String
        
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
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer still pairs it with
        ''' TipoRectificativa through the Specified suffix on the same name, so renaming either
        ''' property breaks the pairing.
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
        ''' A Nothing array omits the FacturasAgrupadas wrapper, while an empty array writes an
        ''' empty wrapper. With two entries, the output is one FacturasAgrupadas element holding two
        ''' IDFacturaAgrupada children. IsNullable False means entries are not written as xsi:nil
        ''' elements.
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
        ''' Same wrapper-and-item layout as FacturasAgrupadas, under FacturasRectificadas and
        ''' IDFacturaRectificada. On read, each item element becomes one array entry, in document
        ''' order.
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
        
        ''' <summary>
        ''' Held as a string, so the serializer copies the text unchanged; no date format is checked
        ''' or converted here.
        ''' </summary>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Unlike the two additional keys that follow, this main key has no Specified flag, so no
        ''' flag controls whether it is written.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The additional keys use the same type as the main key. Each is written only when its own
        ''' Specified flag is True, so the code lets the second be written without the first.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be set to True along with ClaveRegimenEspecialOTrascendenciaAdicional1; otherwise
        ''' the value is silently dropped on output.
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
        ''' Controls ClaveRegimenEspecialOTrascendenciaAdicional2 independently of the first
        ''' additional key's flag.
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
        
        ''' <summary>
        ''' String members need no flag. A Nothing value is left out, while an empty string writes
        ''' an empty element.
        ''' </summary>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Amounts are strings, so a value such as "121.00" is written exactly as given. The class
        ''' performs no rounding, decimal-separator conversion or check of the total against the
        ''' breakdown amounts.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like ImporteTotal, kept as text with no numeric validation; Nothing omits the element.
        ''' </summary>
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
        ''' Free text passed through untouched; Nothing omits the element.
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
        ''' The element name contains dots, which a VB identifier cannot, so the XML name
        ''' FacturaSimplificadaArticulos7.2_7.3 differs from the property name. Code that inspects
        ''' the raw XML must use the dotted name.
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
        ''' Must be set to True together with the value; otherwise the element is dropped even
        ''' though the value is set.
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
        ''' Reference-typed, so Nothing is enough to leave it out of the output.
        ''' </summary>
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
        ''' Gates RegPrevioGGEEoREDEMEoCompetencia in the same way as the other Specified flags; a
        ''' freshly created object has it False.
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
        ''' Worked case: set Macrodato but leave MacrodatoSpecified False, and no Macrodato element
        ''' is written. Deserialize a record that contains Macrodato, and the flag comes back True.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaARType
        
        ''' <summary>
        ''' Identifies one invoice by its series or number and its issue date, both kept as strings.
        ''' Its XmlType namespace is the SuministroInformacion.xsd one rather than the response
        ''' schema's, like the breakdown classes below, so types from both schemas are mixed inside
        ''' a single record.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseRectificacionType
        
        ''' <summary>
        ''' Three rectification amounts, none with a Specified flag, since a Nothing string is
        ''' simply omitted. The class enforces no relation between the base and the quotas.
        ''' </summary>
        Private baseRectificadaField As String
        
        Private cuotaRectificadaField As String
        
        Private cuotaRecargoRectificadoField As String
        
        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set
                Me.baseRectificadaField = value
            End Set
        End Property
        
        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set
                Me.cuotaRectificadaField = value
            End Set
        End Property
        
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Derived record. When serialized, its own elements follow all of the base-class elements.
        ''' When read through a member typed as FacturaRespuestaType, it is identified by xsi:type,
        ''' which is why the base class lists it in XmlInclude. DatosInmueble uses the
        ''' wrapper-and-item layout with DetalleInmueble items.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' Amount held as text; no check ties it to the DatosInmueble entries.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' When True, EmitidaPorTercerosODestinatario is written; when False, it is omitted
        ''' regardless of its value.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Gates the preceding long-named value the same way; both properties must keep matching
        ''' names for the serializer to pair them.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private variosDestinatariosField As VariosDestinatariosType
        
        ''' <summary>
        ''' VariosDestinatarios is written only while this flag is True.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean
        
        Private cuponField As CuponType
        
        ''' <summary>
        ''' Cupon is written only while this flag is True.
        ''' </summary>
        Private cuponFieldSpecified As Boolean
        
        ''' <summary>
        ''' The XML element is named FacturaSinIdentifDestinatarioAritculo6.1.d, with dots, so the
        ''' property name differs from it. The spelling must match the element exactly, or the value
        ''' is not read.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' Holds a wrapper whose single Item selects one of two breakdown shapes. There is no
        ''' Specified flag, so Nothing omits TipoDesglose entirely.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' Reference-typed; Nothing leaves Cobros out of the output.
        ''' </summary>
        Private cobrosField As FacturaARType
        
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
        
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
        
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' Models an XML choice. The serializer picks the element name from the runtime type of the
        ''' value. For example, a TipoSinDesgloseType instance is written as DesgloseFactura, and a
        ''' TipoConDesgloseType instance as DesgloseTipoOperacion. A value of any other type makes
        ''' serialization throw InvalidOperationException. On read, the element name decides which
        ''' class is created.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' Adding a third breakdown shape means adding another XmlElement line here that maps a new
        ''' element name to a new type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
        Public Property Item() As Object
            Get
                ' Returns the stored object as Object; callers use TypeOf or DirectCast to reach
                ' the members of the concrete breakdown.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesgloseType
        
        ''' <summary>
        ''' Breakdown with Sujeta and NoSujeta parts. Both are reference-typed and optional, so the
        ''' class allows either, both or neither to be written.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaType
        
        ''' <summary>
        ''' Exenta is written as an Exenta wrapper of DetalleExenta items, and NoExenta as a single
        ''' nested object. Nothing here requires one of them to be present.
        ''' </summary>
        Private exentaField() As DetalleExentaType
        
        Private noExentaField As SujetaTypeNoExenta
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleExentaType
        
        ''' <summary>
        ''' CausaExencion needs CausaExencionSpecified set to True to be written, while
        ''' BaseImponible is written whenever it is not Nothing. An entry that sets only the amount
        ''' therefore carries no exemption cause.
        ''' </summary>
        Private causaExencionField As CausaExencionType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaTypeNoExenta
        
        ''' <summary>
        ''' AnonymousType True marks a type with no name of its own in the schema; it is reached
        ''' only through SujetaType.NoExenta. TipoNoExenta has no Specified flag, so no flag
        ''' controls whether it is written.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
        
        ''' <summary>
        ''' Serialized as a DesgloseIVA wrapper with one DetalleIVA child per entry; a Nothing array
        ''' omits the wrapper.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaType
        
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaType
        
        ''' <summary>
        ''' Each value is an independent string, and no check ties CuotaRepercutida to BaseImponible
        ''' times TipoImpositivo. Values such as "21.00", "100.00" and "21.00" are written as given,
        ''' without any computation.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaRepercutidaField As String
        
        ''' <summary>
        ''' The equivalence-surcharge rate and quota are optional strings; leaving them Nothing
        ''' omits both elements.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class NoSujetaType
        
        ''' <summary>
        ''' Two separate amounts, each omitted when Nothing; nothing here requires either to be
        ''' filled.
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class TipoConDesgloseType
        
        ''' <summary>
        ''' PrestacionServicios uses TipoSinDesglosePrestacionType, while Entrega reuses
        ''' TipoSinDesgloseType. The difference shows in the IVA detail type reachable below each
        ''' branch.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesglosePrestacionType
        
        ''' <summary>
        ''' Same shape as TipoSinDesgloseType, except that Sujeta is SujetaPrestacionType;
        ''' NoSujetaType is shared between the two.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionType
        
        ''' <summary>
        ''' Reuses DetalleExentaType for exemptions, so exempt entries look the same under Entrega
        ''' and PrestacionServicios.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionTypeNoExenta
        
        ''' <summary>
        ''' Anonymous in the schema, like SujetaTypeNoExenta, and reached only through
        ''' SujetaPrestacionType.NoExenta.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
        
        ''' <summary>
        ''' Items are DetalleIVAEmitidaPrestacionType, which has no equivalence-surcharge members.
        ''' Those values cannot be carried in a service breakdown.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType
        
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaPrestacionType
        
        ''' <summary>
        ''' Three text values with the same names as in DetalleIVAEmitidaType; no arithmetic links
        ''' them.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Second derived record shown here; its three elements come after the base-class ones. Its
        ''' breakdown is a single DesgloseFacturaRecibidasType rather than the TipoDesglose choice
        ''' used by the provider variant.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' Date kept as text, with no format check.
        ''' </summary>
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' Same type as Cobros in the provider variant, but exposed here as Pagos; Nothing omits
        ''' it.
        ''' </summary>
        Private pagosField As FacturaARType
        
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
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
