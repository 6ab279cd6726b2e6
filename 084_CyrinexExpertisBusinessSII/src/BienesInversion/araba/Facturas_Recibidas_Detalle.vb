' Provides the classes that System.Xml.Serialization maps onto the invoice records in an SII query
' response, so XML can be turned into a tree of plain property objects and back again.
' FacturaRespuestaType holds the fields shared by every invoice record.
' FacturaRespuestaInformadaProveedorType and FacturaRespuestaInformadaClienteType inherit it and
' add their own breakdowns and collections. The breakdown data runs downward through a choice
' wrapper into subject, non-subject, exempt and VAT-detail classes. No class here has logic: each
' property only reads or writes its backing field, and amounts and dates stay as strings, so any
' parsing or arithmetic is left to the caller.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

#Region "jfs.araba.eus/structure"

Namespace BienesInversion.araba

    ''' <summary>
    ''' Clase para deserializar los datos de la consulta SII
    ''' </summary>
    ''' <remarks></remarks>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(FacturaRespuestaRecibidaType)), _
     System.Xml.Serialization.XmlInclude(GetType(FacturaRespuestaExpedidaType)), _
     System.Xml.Serialization.XmlInclude(GetType(FacturaRespuestaInformadaClienteType)), _
     System.Xml.Serialization.XmlInclude(GetType(FacturaRespuestaInformadaProveedorType))> _
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' TipoFactura has no ...Specified companion, so whether it is written depends only on the
        ''' value it holds. TipoRectificativa, just below, is different: its presence in the XML is
        ''' tracked by a separate flag.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        ''' <summary>
        ''' When this value is serialized depends on tipoRectificativaFieldSpecified and not on the
        ''' value itself. Assigning TipoRectificativa without also setting
        ''' TipoRectificativaSpecified to True leaves the element out of the output.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' XmlSerializer sets this flag to True while reading only when the TipoRectificativa
        ''' element was present. If it is False, the value field holds its type's default, which
        ''' must not be read as data from the response.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' This array is written as a FacturasAgrupadas wrapper element with one IDFacturaAgrupada
        ''' child per entry. When the wrapper is absent the array stays Nothing, so a caller must
        ''' test for Nothing before looping over it.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' This list holds the same IDFacturaARType as FacturasAgrupadas, but its items are named
        ''' IDFacturaRectificada. The element name, not the type, is what tells the two lists apart
        ''' while reading.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' This is an object with three rectified amounts. It is omitted from the XML when Nothing
        ''' and stays Nothing when the response does not carry it.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' The operation date is kept as the raw text of the element. Nothing in this class checks
        ''' or converts its format, so a malformed date only shows up where a caller parses it.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' The main key has no Specified flag. Only the two additional keys that follow can be
        ''' switched off independently through their own flags.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' The first additional key is written or read as present only together with
        ''' claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified. Setting the key alone does
        ''' not make it appear in the XML.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        ''' <summary>
        ''' The second additional key follows the same rule as the first, but through its own flag.
        ''' That lets a record carry Adicional2 without Adicional1, since nothing here checks the
        ''' order in which they are filled.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Amounts are held as strings, so no numeric parsing happens during deserialization and
        ''' the text is kept exactly as it arrived. A value such as 1210.00 must be converted by the
        ''' caller before totals are compared or summed.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' This field follows the same string rule as ImporteTotal. It is an independent element,
        ''' and nothing here derives it from or checks it against the total.
        ''' </summary>
        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        Private refExternaField As String

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot hold, so the property
        ''' is mapped to its element by the XmlElementAttribute on the property. Renaming the
        ''' property is harmless, but changing that attribute string stops the element from being
        ''' matched.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        ''' <summary>
        ''' This is the presence flag for FacturaSimplificadaArticulos72_73. If it is False after
        ''' reading, the element was absent and the value field holds only its default.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        ''' <summary>
        ''' EntidadSucedida has no Specified companion, so its presence is expressed by being
        ''' non-Nothing. A response without the element leaves it Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' RegPrevioGGEEoREDEMEoCompetencia and its flag form one optional element. Both the value
        ''' and the flag must be set for it to be serialized.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Macrodato is paired with macrodatoFieldSpecified in the same way. Read the flag before
        ''' trusting the value from a deserialized record.
        ''' </summary>
        Private macrodatoField As MacrodatoType

        Private macrodatoFieldSpecified As Boolean

        ''' <remarks/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                ' Every accessor in this file is a plain pass-through to its backing field, with
                ' no validation, defaulting or change notification. Assigning a property is
                ' therefore exactly the same as writing the field.
                Return Me.tipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag from ever becoming an XML element itself.
                ' XmlSerializer still finds it by its name, TipoRectificativa plus Specified, and
                ' uses it to decide presence, so renaming either half breaks the link.
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                ' The getter returns the stored array itself, not a copy. Changing an element of
                ' the result therefore changes this object, and replacing the whole array requires
                ' the setter.
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FechaOperacion() As String
            Get
                ' The date string is returned unchanged. Comparing two FechaOperacion values as
                ' strings only orders them correctly if both share the same fixed format, which
                ' nothing here enforces.
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ImporteTotal() As String
            Get
                ' The total is returned as stored text. An empty or missing element gives an empty
                ' string or Nothing, and a caller converting it should handle both.
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                ' The dotted element name on the attribute above must match the response exactly,
                ' because the element is matched by that string and not by the property name. An
                ' element with a different name is not mapped to this property.
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                ' EntidadSucedida is returned as the same object instance held in the field. Edits
                ' made through the returned reference are visible in this record.
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                ' Read MacrodatoSpecified before this value. When the flag is False, Macrodato
                ' returns the type's default rather than anything taken from the response.
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' IDFacturaARType identifies one invoice by its issuer series number and issue date. It is
    ''' declared in the SuministroInformacion namespace rather than the RespuestaConsultaLR
    ''' namespace used by the response classes, so the namespace on its elements differs from its
    ''' parent's. FacturaRespuestaType uses it for both the grouped list and the rectified list.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaARType

        ''' <summary>
        ''' The series number is kept verbatim as a string, including any leading zeros or
        ''' separators, so two identifiers only match if the text matches.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' The issue date is stored as text, like every other date in this file. Equality checks
        ''' between identifiers therefore compare strings, not dates.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DesgloseRectificacionType carries the rectified base, rectified tax amount and rectified
    ''' surcharge amount of a corrective invoice, each as a string. Any of the three may be Nothing
    ''' when its element is absent, because none of them has a Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class DesgloseRectificacionType

        Private baseRectificadaField As String

        Private cuotaRectificadaField As String

        ''' <summary>
        ''' The surcharge amount is independent of the other two. Nothing here checks it against the
        ''' base or the tax amount.
        ''' </summary>
        Private cuotaRecargoRectificadoField As String

        ''' <remarks/>
        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set(ByVal value As String)
                Me.baseRectificadaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRectificadaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' FacturaRespuestaInformadaProveedorType extends the shared invoice fields with property
    ''' details, third-party and multiple-recipient markers, a breakdown choice and collections.
    ''' XmlInclude on FacturaRespuestaType lets a serializer built for the base type produce this
    ''' subclass when the XML names it through xsi:type. Code that receives a FacturaRespuestaType
    ''' should test its runtime type before reaching for these members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' This array is written as a DatosInmueble wrapper with DetalleInmueble children. It stays
        ''' Nothing when the response carries no wrapper.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' This is a string amount that no other property of the record checks or derives.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' EmitidaPorTercerosODestinatario and the next four optional markers each come with their
        ''' own Specified flag. Every marker must be set together with its flag for it to be
        ''' written.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' This field uses the same EmitidaPorTercerosType as EmitidaPorTercerosODestinatario but
        ''' is serialized under its own element name. The two markers are independent, and either,
        ''' both or neither may be present.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        ''' <summary>
        ''' Cupon and its flag follow the same rule as the markers above: the value alone does not
        ''' decide presence.
        ''' </summary>
        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' The element name written for this property contains dots and comes from the
        ''' XmlElementAttribute on the property below, spelled exactly as the response spells it.
        ''' Correcting the spelling there would stop matching incoming XML.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' TipoDesglose has no Specified flag, so a response without the element leaves it Nothing.
        ''' When present, its Item holds exactly one of the two breakdown shapes.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Cobros uses FacturaARType, the same type that FacturaRespuestaInformadaClienteType uses
        ''' for Pagos. Code that handles one of the two collections can therefore handle the other.
        ''' </summary>
        Private cobrosField As FacturaARType

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType True means this class stands for a type defined inline inside the TipoDesglose
    ''' element, not a named schema type. It exists only to hold the choice between the two
    ''' breakdown forms.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Item is typed as Object because it can hold one of two unrelated classes. The element
        ''' name chooses which class is built during reading.
        ''' </summary>
        Private itemField As Object

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item() As Object
            Get
                ' Reading a DesgloseFactura element yields a TipoSinDesgloseType, and reading
                ' DesgloseTipoOperacion yields a TipoConDesgloseType. For example, if the response
                ' contains DesgloseTipoOperacion, TypeOf Item Is TipoConDesgloseType is True. When
                ' writing, the runtime type picks the element name, so assigning an object of any
                ' other class makes the serializer reject it.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' TipoSinDesgloseType splits a breakdown into a subject part and a non-subject part, either of
    ''' which may be Nothing. It serves as the DesgloseFactura choice and also as the Entrega side
    ''' of TipoConDesgloseType, so changing it affects both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class TipoSinDesgloseType

        ''' <summary>
        ''' The subject part holds the exempt list and the non-exempt VAT detail. It is Nothing when
        ''' the response has no Sujeta element.
        ''' </summary>
        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

        ''' <remarks/>
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaType)
                Me.sujetaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' SujetaType divides subject operations into exempt lines and a non-exempt block. The two are
    ''' separate properties, so a record can carry either one, both or neither.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class SujetaType

        ''' <summary>
        ''' The exempt lines are written as an Exenta wrapper holding DetalleExenta items. Each item
        ''' pairs an optional exemption cause with a base amount.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaTypeNoExenta

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DetalleExentaType is also used by SujetaPrestacionType, so an exempt line has the same shape
    ''' for goods and for services.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class DetalleExentaType

        ''' <summary>
        ''' The exemption cause is optional and tracked by causaExencionFieldSpecified. A line read
        ''' without the cause still carries its BaseImponible.
        ''' </summary>
        Private causaExencionField As CausaExencionType

        Private causaExencionFieldSpecified As Boolean

        ''' <summary>
        ''' The exempt base is kept as raw text and is not summed or checked here.
        ''' </summary>
        Private baseImponibleField As String

        ''' <remarks/>
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set(ByVal value As CausaExencionType)
                Me.causaExencionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' SujetaTypeNoExenta is an inline anonymous type inside NoExenta. It holds the non-exempt
    ''' operation type and the list of VAT lines that apply to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class SujetaTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        ''' <summary>
        ''' Each VAT line is a DetalleIVA child of a DesgloseIVA wrapper, and the array is Nothing
        ''' when the wrapper is absent. Its items are DetalleIVAEmitidaType, which carries
        ''' equivalence-surcharge fields; the services counterpart does not.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaType

        ''' <remarks/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVAEmitidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DetalleIVAEmitidaType holds one VAT line as five strings: rate, base, charged tax, surcharge
    ''' rate and surcharge amount. Nothing recomputes any of them, so a line read as rate 21, base
    ''' 100.00 and tax 21.00 keeps those three strings as they are, and an inconsistent tax amount
    ''' would be kept just the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class DetalleIVAEmitidaType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        ''' <summary>
        ''' The surcharge rate and surcharge amount are separate optional strings. Either may be
        ''' Nothing while the rate and base are set.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' NoSujetaType holds two non-subject amounts as strings. Both TipoSinDesgloseType and
    ''' TipoSinDesglosePrestacionType use it, so goods and services share one shape for the
    ''' non-subject part.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class NoSujetaType

        Private importePorArticulos7_14_OtrosField As String

        Private importeTAIReglasLocalizacionField As String

        ''' <remarks/>
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set(ByVal value As String)
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set(ByVal value As String)
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' TipoConDesgloseType splits the breakdown by operation kind. Services use
    ''' TipoSinDesglosePrestacionType, while goods reuse TipoSinDesgloseType, so only the goods side
    ''' can carry equivalence-surcharge fields on its VAT lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class TipoConDesgloseType

        ''' <summary>
        ''' This property is Nothing when the invoice has no services part. Check it separately from
        ''' Entrega, because either one, both or neither may be present.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        Private entregaField As TipoSinDesgloseType

        ''' <remarks/>
        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set(ByVal value As TipoSinDesglosePrestacionType)
                Me.prestacionServiciosField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set(ByVal value As TipoSinDesgloseType)
                Me.entregaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' TipoSinDesglosePrestacionType mirrors TipoSinDesgloseType, except that its subject part is
    ''' SujetaPrestacionType. That is what keeps services VAT lines to three fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class TipoSinDesglosePrestacionType

        Private sujetaField As SujetaPrestacionType

        Private noSujetaField As NoSujetaType

        ''' <remarks/>
        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaPrestacionType)
                Me.sujetaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' SujetaPrestacionType has the same exempt and non-exempt split as SujetaType. The exempt
    ''' items are the same DetalleExentaType; only the non-exempt block differs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class SujetaPrestacionType

        Private exentaField() As DetalleExentaType

        Private noExentaField As SujetaPrestacionTypeNoExenta

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaPrestacionTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' SujetaPrestacionTypeNoExenta is an inline anonymous type for the services non-exempt block.
    ''' Its VAT items are named DetalleIVA just like the goods items, and the property they sit
    ''' under, not the element name, decides which class is built.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class SujetaPrestacionTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        ''' <summary>
        ''' Each entry here is a DetalleIVAEmitidaPrestacionType. A goods-side DetalleIVAEmitidaType
        ''' cannot be stored in this array even though the XML element name is the same.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        ''' <remarks/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVAEmitidaPrestacionType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DetalleIVAEmitidaPrestacionType holds a services VAT line as rate, base and charged tax
    ''' strings, with no surcharge fields. No value is checked against another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class DetalleIVAEmitidaPrestacionType

        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        ''' <remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' FacturaRespuestaInformadaClienteType adds a received-invoice breakdown, a booking date and a
    ''' payments collection to the shared fields. Like the other subclass, it is reached through
    ''' XmlInclude on FacturaRespuestaType when the XML names it through xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' The breakdown uses DesgloseFacturaRecibidasType directly rather than a choice wrapper
        ''' such as TipoDesglose, so there is no Item to type-test here.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' The booking date is a string kept apart from FechaOperacion and from the invoice
        ''' identifiers. Nothing here orders or compares these dates.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' Pagos shares FacturaARType with the Cobros property of
        ''' FacturaRespuestaInformadaProveedorType. It is Nothing when the response carries no
        ''' payments element.
        ''' </summary>
        Private pagosField As FacturaARType

        ''' <remarks/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property
    End Class

End Namespace

#End Region
