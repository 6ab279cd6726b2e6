' Defines plain data classes that XmlSerializer writes to, and reads back from, the XML elements
' of the SII supply, query and response schemas. XmlTypeAttribute binds each class to its schema
' namespace. Record classes such as LRFacturasRecibidasType and LRfacturasEmitidasType pair an
' invoice identifier with a FacturaRecibidaType or FacturaExpedidaType body, and both bodies
' extend FacturaType. Each LRConsulta class wraps one filter object, and the Respuesta classes
' hold per-record status read from a reply. Every property only stores into and returns a private
' backing field, so nothing is checked, converted or defaulted here. An optional value-type
' element is written only when the caller also sets its XmlIgnore Boolean Specified partner to
' True.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion
    
    ''' <summary>
    ''' SerializableAttribute allows runtime serialization of instances, and
    ''' DebuggerStepThroughAttribute makes the debugger step over these one-line accessors.
    ''' XmlTypeAttribute puts the type and its child elements in the SuministroLR schema namespace.
    ''' Elements that arrive under a different namespace are therefore not matched to these
    ''' properties when a document is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Identifier of the received invoice that this record refers to. Because the class
        ''' inherits RegistroSii, XmlSerializer writes the inherited members before this element.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' Reference text kept as a String and written exactly as set. While it is Nothing, the
        ''' RefExterna element is left out of the output.
        ''' </summary>
        Private refExternaField As String
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                ' Returns the field as stored. XmlSerializer reads through this getter when
                ' writing a record and assigns through the setter when reading one.
                Return Me.iDFacturaField
            End Get
            Set
                ' The setter only stores the value. Nothing in this class checks that an
                ' identifier was supplied before the record is serialized.
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefExterna() As String
            Get
                ' Returns Nothing after a read if the incoming XML had no RefExterna element,
                ' because the field is assigned only when that element is found.
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Identifier half of the record. XmlSerializer follows member order, so IDFactura is
        ''' written ahead of the FacturaRecibida body, and reordering these properties changes the
        ''' element order in the output.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        
        ''' <summary>
        ''' Invoice body declared as FacturaRecibidaType. Its element carries the members inherited
        ''' from FacturaType first, then the received-invoice members added by the subclass.
        ''' </summary>
        Private facturaRecibidaField As FacturaRecibidaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                ' Replacing the identifier here has no effect on the FacturaRecibida body. The two
                ' halves are independent fields that the caller keeps consistent.
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class FacturaRecibidaType
        Inherits FacturaType
        
        ''' <summary>
        ''' Breakdown of a received invoice. The base FacturaType members are serialized first, so
        ''' this element follows TipoFactura, ImporteTotal and the other base elements in the
        ''' output.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' Counterparty of the invoice. FacturaExpedidaType declares its own Contraparte field of
        ''' the same type, because each subclass keeps a separate field rather than sharing one
        ''' through FacturaType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Date kept as text. No parsing or formatting happens in this class, so the string must
        ''' already be in the form the schema expects when it is assigned.
        ''' </summary>
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' Amount carried as a String rather than a number, so the separator and number of decimals
        ''' are chosen by whoever sets it. XmlSerializer writes the text exactly as given.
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
                ' Stores the text unchanged. Passing a DateTime here would go through the implicit
                ' conversion that Option Strict Off allows, which gives a culture-dependent string
                ' rather than a chosen format.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))>  _
    Public Class FacturaType
        
        ''' <summary>
        ''' Has no Specified companion, so the serializer writes this member without consulting any
        ''' flag. The XmlInclude attributes on the class let a FacturaType-typed reference that
        ''' holds a FacturaRecibidaType or FacturaExpedidaType be written with an xsi:type attribute
        ''' naming the subclass, and be read back as that subclass.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType
        
        ''' <summary>
        ''' Optional value whose presence depends on tipoRectificativaFieldSpecified. While that
        ''' flag is False, the element is skipped even if this field holds a value.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType
        
        ''' <summary>
        ''' Specified flag for TipoRectificativa. On write, XmlSerializer emits TipoRectificativa
        ''' only when this flag is True, and on read it sets the flag to True when the element
        ''' appears. Example: assigning TipoRectificativa alone leaves this flag False, so the
        ''' element is absent from the output.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Grouped invoice identifiers, written inside a FacturasAgrupadas wrapper as one
        ''' IDFacturaAgrupada element per entry. A Nothing array omits the wrapper. Because
        ''' IsNullable is False, Nothing entries are skipped instead of being written as nil
        ''' elements.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        
        ''' <summary>
        ''' Same layout as facturasAgrupadasField, but each entry becomes an IDFacturaRectificada
        ''' element under FacturasRectificadas. For example, a two-element array yields one wrapper
        ''' holding two IDFacturaRectificada children.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType
        
        ''' <summary>
        ''' Rectification amounts. No link to TipoRectificativa or FacturasRectificadas is enforced
        ''' here, so the code that fills them keeps the three consistent.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType
        
        ''' <summary>
        ''' Operation date as text, kept apart from any date held in the identifier types. While it
        ''' is Nothing, the element is omitted.
        ''' </summary>
        Private fechaOperacionField As String
        
        ''' <summary>
        ''' Main regime key. The two additional keys below use the same type together with Specified
        ''' flags, which shows it is a value type. Since this field has no flag, it is written on
        ''' every serialization, even if never assigned, holding that type's default value.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Flag for the first additional key. It must be set to True together with the value,
        ''' otherwise the key is dropped from the output.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        
        ''' <summary>
        ''' Second additional key, governed by its own flag below. Each flag is checked
        ''' independently, so setting Adicional2 without Adicional1 is not prevented here.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        
        ''' <summary>
        ''' Agreement registration number as text. Like every String member of this class, it is
        ''' written unchanged and left out while it is Nothing.
        ''' </summary>
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' Total amount as text. No arithmetic ties it to the breakdown held in the subclasses, so
        ''' the total and the breakdown are reconciled outside this class.
        ''' </summary>
        Private importeTotalField As String
        
        Private baseImponibleACosteField As String
        
        ''' <summary>
        ''' Description text. No length limit is applied here, so any limit the schema imposes has
        ''' to be enforced before serialization.
        ''' </summary>
        Private descripcionOperacionField As String
        
        ''' <summary>
        ''' FacturaType's own external reference, written inside the invoice body. The LRBaja record
        ''' classes keep a separate RefExterna field at record level.
        ''' </summary>
        Private refExternaField As String
        
        ''' <summary>
        ''' Serialized under the element name FacturaSimplificadaArticulos7.2_7.3, because a VB
        ''' identifier cannot contain dots. Renaming the property does not change that XML name.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
        
        ''' <summary>
        ''' Controls whether FacturaSimplificadaArticulos7.2_7.3 is written. The pairing is made by
        ''' property name plus the Specified suffix, so the renamed XML element does not affect it.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        ''' <summary>
        ''' Optional in the same way as the other Specified pairs: RegPrevioGGEEoREDEMEoCompetencia
        ''' is emitted only while this flag is True.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        Private macrodatoField As MacrodatoType
        
        ''' <summary>
        ''' Governs Macrodato, and keeps the same rule of a value field plus a Specified flag that
        ''' must both be set.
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
                ' The property is marked XmlIgnore, so the flag never appears as an element of its
                ' own. The serializer uses it only to decide whether TipoRectificativa is emitted.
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
                ' Returns the array itself. Adding an entry means assigning a new, longer array,
                ' because an array cannot grow in place.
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
                ' Reading or setting this value has no effect on the output unless
                ' FacturaSimplificadaArticulos72_73Specified is also True.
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
                ' During deserialization, XmlSerializer calls this setter with True when a
                ' Macrodato element is present. Otherwise the flag stays False and Macrodato keeps
                ' its type's default value.
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits FacturaType
        
        ''' <summary>
        ''' Property details, written as DetalleInmueble items under a DatosInmueble wrapper. A
        ''' zero-length array writes an empty wrapper, while Nothing omits the wrapper entirely.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' Amount as text, written unchanged and omitted while it is Nothing.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        ''' <summary>
        ''' Optional value paired with emitidaPorTercerosODestinatarioFieldSpecified. Both must be
        ''' set for the element to appear.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Uses the same EmitidaPorTercerosType as the previous member, but it is a separate
        ''' element with its own Specified flag, and neither value affects the other.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private variosDestinatariosField As VariosDestinatariosType
        
        Private variosDestinatariosFieldSpecified As Boolean
        
        ''' <summary>
        ''' Like VariosDestinatarios above, the value is ignored on write until its Specified
        ''' partner is True. After a read, that partner reports whether the element was present.
        ''' </summary>
        Private cuponField As CuponType
        
        Private cuponFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written under the element name FacturaSinIdentifDestinatarioAritculo6.1.d. The reader
        ''' matches elements by exact name, so that spelling must stay as it is.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' Counterparty of the issued invoice. This field is separate from FacturaRecibidaType's
        ''' Contraparte, even though both use PersonaFisicaJuridicaType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Holds the breakdown choice wrapper. Which breakdown element is written depends on the
        ''' runtime type stored in its Item property.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
        "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Typed as Object because it holds one of two breakdown types. The XmlElementAttributes
        ''' map TipoSinDesgloseType to DesgloseFactura and TipoConDesgloseType to
        ''' DesgloseTipoOperacion. Example: storing a TipoConDesgloseType writes a
        ''' DesgloseTipoOperacion element, and reading a DesgloseFactura element puts a
        ''' TipoSinDesgloseType here.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                ' Callers must test the runtime type of the returned object, for example with
                ' TypeOf, to know which breakdown they received.
                Return Me.itemField
            End Get
            Set
                ' The setter accepts any object. The two-type restriction is applied only when
                ' XmlSerializer writes the value, and an instance of any other type makes
                ' serialization fail.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Uses IDFacturaExpedidaBCType, the counterpart of the identifier in LRBajaRecibidasType.
        ''' Otherwise the two classes share the same layout and the same RegistroSii base.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Record-level reference text, written unchanged and omitted while it is Nothing.
        ''' </summary>
        Private refExternaField As String
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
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
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroLR.xsd")>  _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' XmlTypeAttribute sets no TypeName, so the XML type name comes from the class name with
        ''' its lower-case f. Renaming the class changes the type name XmlSerializer uses for it.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        ''' <summary>
        ''' Issued-invoice body. A FacturaExpedidaType here is serialized with the base FacturaType
        ''' members first, then the issued-invoice members.
        ''' </summary>
        Private facturaExpedidaField As FacturaExpedidaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set
                Me.facturaExpedidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Each LRConsulta class pairs the members inherited from ConsultaInformacion with exactly
        ''' one FiltroConsulta element of its own filter type. This one takes
        ''' LRFiltroAgenciasViajesType.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Same pattern with LRFiltroCobrosMetalicoType. Filters are not interchangeable between
        ''' these query classes because each property is strongly typed.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter for this query. XmlSerializer writes the inherited ConsultaInformacion members
        ''' before FiltroConsulta.
        ''' </summary>
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter typed as LRFiltroBienInversionType. While it is Nothing, the request carries no
        ''' FiltroConsulta element.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter for queries on issued invoices, stored and returned unchanged.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' Filter for queries on received invoices, following the same single-filter layout as the
        ''' other LRConsulta classes.
        ''' </summary>
        Private filtroConsultaField As LRFiltroRecibidasType
        
        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaType
        
        ''' <summary>
        ''' Settlement period read from the reply, held in the nested
        ''' RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion type. This class has no base type,
        ''' so its elements are exactly the members declared here, in this order.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' ClaveOperacion and EstadoRegistro have no Specified flags, so after a read nothing
        ''' records whether their elements were present. An absent element leaves the field at its
        ''' initial value.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Carried as a String with DataType integer, so the error code reaches callers as text.
        ''' Converting it, for example with Integer.Parse, is a separate step that fails on
        ''' non-numeric text.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' CSV text from the reply, stored unchanged. It stays Nothing if the reply omits the
        ''' element.
        ''' </summary>
        Private cSVField As String
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Returns Nothing when the reply has no error code element, because the field is
                ' assigned only when that element is read.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
        "ciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Year kept as text, with no numeric conversion in this class.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Period of the settlement. No Specified flag accompanies it, so presence is not tracked
        ''' separately.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaType
        
        ''' <summary>
        ''' Same layout as RespuestaOperacionesSegurosBajaType but without ClaveOperacion, and with
        ''' its own nested period class. A period object from one response type therefore cannot be
        ''' assigned to the other.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private estadoRegistroField As EstadoRegistroType
        
        ''' <summary>
        ''' Error code typed as an integer string, like its counterpart in the other response class.
        ''' Compare or convert it as text.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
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
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                ' Returns Nothing when the record came back without an error code, so check for
                ' Nothing before converting it.
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CSV() As String
            Get
                ' CSV of the record, returned as read. It is Nothing when the reply omits it.
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
    
End Namespace
