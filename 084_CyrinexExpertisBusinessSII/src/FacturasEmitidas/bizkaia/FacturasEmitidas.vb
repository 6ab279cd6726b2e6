' Holds the data classes that the XmlSerializer turns into Bizkaia SII register XML and reads back
' from it. There are six query classes, each adding a single filter to ConsultaInformacion, and
' register records built on sii.RegistroSii. There is also an invoice body hierarchy rooted at
' FacturaType and one reply record. None of the classes contains logic, so serialization
' attributes alone decide element names, namespaces, order and which optional members appear.
' Callers build the object graph from the top down and hand its root to a serializer;
' deserialization fills the same graph in reverse.
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas.sii
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas.bizkaia

Namespace FacturasEmitidas.bizkaia

#Region "(ConsultaLRBizkaia.xsd) CONSULTA LIBRO REGISTROS"
    '--- -----------------------------------------------------------------
    '--- Tipos comunes de las diferentes Consultas: Recibidas, Emitidas, Bienes de Inversión,
    '    Det. Operaciones Intracomunitarias,Pagos en Metalico, Operaciones Seguros de Vida y Agencias de Viajes
    '--- -----------------------------------------------------------------
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter for this query, typed LRFiltroEmitidasType. The serializer writes the inherited
        ''' ConsultaInformacion members first, so FiltroConsulta comes after them. If this is left
        ''' Nothing, no FiltroConsulta element is written.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroEmitidasType)
                ' Stores the reference as given, with no validation. Any check on the filter's
                ' contents has to happen before serialization.
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Query for the LRFiltroRecibidasType filter, with the same shape as the class above. The
    ''' XmlType namespace places FiltroConsulta in the ConsultaLR schema namespace, like the other
    ''' five query classes.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter for received invoices. If it is Nothing, the request carries only the inherited
        ''' ConsultaInformacion members.
        ''' </summary>
        Private filtroConsultaField As LRFiltroRecibidasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroRecibidasType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Query whose filter type is LRFiltroBienInversionType. Like its siblings it adds exactly one
    ''' member to ConsultaInformacion, so code that touches only the shared members can hold any of
    ''' the six classes through that base type.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Capital-goods filter. It is omitted when Nothing, which leaves the query unfiltered as
        ''' far as this class is concerned.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroBienInversionType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Query whose filter type is LRFiltroDetOperIntracomunitariasType. It is otherwise identical
    ''' to the other query classes.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter written as FiltroConsulta in the ConsultaLR namespace. It is omitted when
        ''' Nothing.
        ''' </summary>
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Query whose filter type is LRFiltroCobrosMetalicoType. It keeps the same single-member
    ''' pattern.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Cash-collection filter. It is omitted when Nothing.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Query whose filter type is LRFiltroAgenciasViajesType, the last of the six query classes.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Travel-agency filter. It is omitted when Nothing.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class

#End Region

#Region "(RespuestaLRBizkaia.xsd) RESPUESTA LIBRO REGISTROS "

    '    < xs:complexType name="LRFacturasRecibidasType">
    '      < xs:sequence >
    '        < xs:element name="IDFactura" type="tiposDesglose2:IDFacturaRecibidaType"/>
    '        <xs:element name="FacturaRecibida" type="tiposDesglose2:FacturaRecibidaType"/>
    '      </xs:sequence>
    '    </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>
    Public Class LRFacturasRecibidasType
        Inherits sii.RegistroSii

        ''' <summary>
        ''' Invoice identifier of the record. Together with FacturaRecibida it forms the two-element
        ''' sequence shown in the schema comment above, written after any RegistroSii members. These
        ''' two elements are qualified with the SuministroLR namespace.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' Invoice body. Because the declared type is FacturaRecibidaType, an instance of exactly
        ''' that class is written without an xsi:type attribute. Its own members are qualified with
        ''' the SuministroInformacion namespace instead of SuministroLR.
        ''' </summary>
        Private facturaRecibidaField As FacturaRecibidaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Received-invoice body. Every FacturaType member is written first, followed by the four
    ''' members declared here. Moving a property between this class and FacturaType therefore
    ''' changes the element order in the XML.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
    Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' Breakdown for received invoices. FacturaExpedidaType uses the TipoDesglose wrapper
        ''' instead, so the two subclasses do not share a breakdown member through the base class.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Counterparty. It is declared here and separately in FacturaExpedidaType rather than in
        ''' FacturaType, which places it after all the shared base elements in each subclass.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Accounting registration date held as text. The serializer writes the string unchanged,
        ''' so the caller must supply the exact date format the schema expects.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' Deductible amount as text. No numeric formatting happens here, so digits and separator
        ''' are whatever the caller assigns, for example 210.00. A value of Nothing omits the
        ''' element.
        ''' </summary>
        Private cuotaDeducibleField As String

        '''<remarks/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Common invoice body. The two XmlInclude attributes register FacturaRecibidaType and
    ''' FacturaExpedidaType with the serializer. A member declared as FacturaType can then hold
    ''' either subclass: it is written with an xsi:type naming that subclass and read back as the
    ''' same subclass.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType)),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
    Public Class FacturaType

        ''' <summary>
        ''' Invoice type key. Unlike TipoRectificativa it has no Specified companion, so no flag can
        ''' switch it off.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        ''' <summary>
        ''' Rectification kind. It is written only while TipoRectificativaSpecified is True, so
        ''' leaving the flag False keeps the element out whatever value this field holds.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' Flag paired with tipoRectificativaField. Assigning TipoRectificativa does not change it,
        ''' so both must be set. Setting the value to x while the flag stays False produces no
        ''' element. When reading, the serializer sets the flag to True when it finds the element.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Identifiers of grouped invoices, written as a FacturasAgrupadas wrapper with one
        ''' IDFacturaAgrupada child per entry. Nothing omits the wrapper, and an empty array writes
        ''' an empty wrapper. Nothing entries are not written as nil items because IsNullable is
        ''' False.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' Identifiers of rectified invoices, using the same IDFacturaARType as the grouped list.
        ''' Each entry is written as an IDFacturaRectificada child under FacturasRectificadas, so a
        ''' two-element array gives one wrapper with two children.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' Rectification amounts. Being a reference member, Nothing is enough to omit it, and it
        ''' needs no Specified flag.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' Operation date as text, written exactly as assigned.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' Main regime or transcendence key. It has no Specified switch, while the two additional
        ''' keys below do, so only the additional keys can be suppressed by flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' First additional key. It is emitted only when
        ''' ClaveRegimenEspecialOTrascendenciaAdicional1Specified is True.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Switch for the first additional key. Set it False to drop the element; after
        ''' deserializing, it shows whether the element was present.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        ''' <summary>
        ''' Second additional key, gated the same way as the first but by its own flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Switch for the second additional key. It is independent of the first flag, so either key
        ''' can be sent alone.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        ''' <summary>
        ''' Billing-agreement registration number. It is omitted when Nothing.
        ''' </summary>
        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Total amount as text. A value such as 1210.00 is written verbatim, so rounding, sign and
        ''' number of decimals are left to the caller.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Cost-based taxable base as text. It is handled the same way as ImporteTotal and is
        ''' omitted when Nothing.
        ''' </summary>
        Private baseImponibleACosteField As String

        ''' <summary>
        ''' Free-text operation description, written unchanged.
        ''' </summary>
        Private descripcionOperacionField As String

        ''' <summary>
        ''' Caller's own reference for the invoice. It is omitted when Nothing.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' Simplified-invoice marker. The property's XmlElement attribute supplies an element name
        ''' containing dots, which a VB identifier cannot carry. Renaming the property therefore
        ''' leaves the XML name unchanged.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        ''' <summary>
        ''' Switch for the simplified-invoice marker. The marker appears only while this is True.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        ''' <summary>
        ''' Successor-entity details. It is omitted when Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Registration marker that, like the other optional value members here, depends on its
        ''' flag.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' Switch for RegPrevioGGEEoREDEMEoCompetencia. It is False by default, so the element is
        ''' absent until this is set.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Macrodato marker, gated by MacrodatoSpecified.
        ''' </summary>
        Private macrodatoField As MacrodatoType

        ''' <summary>
        ''' Switch for Macrodato. It defaults to False, as every Boolean field does.
        ''' </summary>
        Private macrodatoFieldSpecified As Boolean

        '''<remarks/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag itself out of the XML. The serializer still finds it
                ' by its name, TipoRectificativa plus Specified, to decide whether
                ' TipoRectificativa is written.
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Issued-invoice body. FacturaType members are written first, then the members declared here
    ''' in the order shown. Each optional value member comes with a Specified flag that must be set
    ''' together with the value.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
    Public Class FacturaExpedidaType
        Inherits FacturaType

        ''' <summary>
        ''' Property details, written as DatosInmueble with one DetalleInmueble child per entry.
        ''' Nothing entries are skipped, and a Nothing array omits the wrapper.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' Amount as text, written unchanged. It is omitted when Nothing.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' Uses the same EmitidaPorTercerosType as the gas-market member below. Each has its own
        ''' flag, so enabling one does not emit the other.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' Switch for EmitidaPorTercerosODestinatario.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' Second member of type EmitidaPorTercerosType, written under its own element name.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        ''' <summary>
        ''' Switch for the member above. It is independent of
        ''' emitidaPorTercerosODestinatarioFieldSpecified.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        ''' <summary>
        ''' Marker for several recipients, gated by its flag.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType

        ''' <summary>
        ''' Switch for VariosDestinatarios.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean

        ''' <summary>
        ''' Cupon marker, gated by CuponSpecified. If Cupon is assigned and the flag is left False,
        ''' the output has no Cupon element.
        ''' </summary>
        Private cuponField As CuponType

        ''' <summary>
        ''' Switch for Cupon.
        ''' </summary>
        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' The property's XmlElement attribute gives the dotted element name that the identifier
        ''' cannot hold. The XML name is fixed there, not by the property name.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        ''' <summary>
        ''' Switch for the marker above.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Counterparty for the issued invoice. It is written after the flagged members above and
        ''' before TipoDesglose.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Wrapper for the breakdown choice. The runtime type of its Item decides which breakdown
        ''' element appears inside it.
        ''' </summary>
        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)>
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(value As FacturaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Wrapper marked AnonymousType, so it matches a schema type with no name of its own. It is
    ''' written as a TipoDesglose element whose content is one of two breakdown forms.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>
    Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Holds the chosen breakdown as Object, and the serializer picks the element name from its
        ''' runtime type. A TipoConDesgloseType is written as DesgloseTipoOperacion and a
        ''' TipoSinDesgloseType as DesgloseFactura. Any other type makes serialization fail, and
        ''' Nothing leaves TipoDesglose empty. On reading, the element name found decides which
        ''' class is created.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>
        Public Property Item() As Object
            Get
                ' Readers must test the runtime type to learn which form arrived, for example
                ' TypeOf Item Is TipoConDesgloseType, before casting.
                Return Me.itemField
            End Get
            Set(value As Object)
                Me.itemField = value
            End Set
        End Property

    End Class

    '<xs:complexType name="LRBajaRecibidasType">
    '    <xs:sequence>
    '      <xs:element name="IDFactura" type="tiposDesglose2:IDFacturaRecibidaBCType"/>
    '      <xs:element name="RefExterna" type="tipos:referencia" minOccurs="0"/>
    '    </xs:sequence>
    '  </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>
    Public Class LRBajaRecibidasType
        Inherits sii.RegistroSii

        ''' <summary>
        ''' Identifier of the received invoice being cancelled. A cancellation record carries only
        ''' this and an optional reference, with no invoice body.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Optional external reference. Nothing keeps it out of the record, matching minOccurs 0 in
        ''' the schema comment.
        ''' </summary>
        Private refExternaField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class

    '<xs:complexType name="LRBajaExpedidasType">
    '    <xs:sequence>
    '      <xs:element name="IDFactura" type="tiposDesglose2:IDFacturaExpedidaBCType"/>
    '      <xs:element name="RefExterna" type="tipos:referencia" minOccurs="0"/>
    '    </xs:sequence>
    '  </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>
    Public Class LRBajaExpedidasType
        Inherits sii.RegistroSii

        ''' <summary>
        ''' Identifier of the issued invoice being cancelled. It is declared as
        ''' IDFacturaExpedidaBCType, a different type from the one the received-side cancellation
        ''' uses.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Optional reference, omitted when Nothing.
        ''' </summary>
        Private refExternaField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class

    '<xs:complexType name="LRBienesInversionType">
    '    <xs:sequence>
    '      <xs:element name="IDFactura" type="tiposDesglose2:IDFacturaComunitariaType"/>
    '      <xs:element name="BienesInversion" type="tiposDesglose2:BienDeInversionType"/>
    '    </xs:sequence>
    '  </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>
    Public Class LRBienesInversionType
        Inherits sii.RegistroSii

        ''' <summary>
        ''' Invoice identifier for a capital-goods record. It uses IDFacturaComunitariaType, the
        ''' same type as the capital-goods cancellation below, so one identifier object shape serves
        ''' both.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Capital-goods details. If this is Nothing, the record holds the identifier alone.
        ''' </summary>
        Private bienesInversionField As BienDeInversionType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(value As BienDeInversionType)
                Me.bienesInversionField = value
            End Set
        End Property

    End Class

    '<xs:complexType name="LRBajaBienesInversionType">
    '    <xs:sequence>
    '      <xs:element name="IDFactura" type="tiposDesglose2:IDFacturaComunitariaType"/>
    '      <xs:element name="IdentificacionBien" type="tipos:libre"/>
    '      <xs:element name="RefExterna" type="tipos:referencia" minOccurs="0"/>
    '    </xs:sequence>
    '  </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>
    Public Class LRBajaBienesInversionType
        Inherits sii.RegistroSii


        ''' <summary>
        ''' Invoice identifier of the record to cancel. Unlike the other cancellations, it is
        ''' followed by a second key, IdentificacionBien.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Text written verbatim. Together with IDFactura it selects the capital good whose record
        ''' is cancelled.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' Optional reference. It comes last in the sequence and is omitted when Nothing.
        ''' </summary>
        Private refExternaField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class


    '<xs:complexType name="LRAgenciasViajesType">
    '    <xs:sequence>
    '      <xs:element name="Contraparte" type="tipos:PersonaFisicaJuridicaTypeRequired"/>
    '      <xs:element name="ImporteTotal" type="tipos:ImporteSigno12_2Type"/>
    '      <xs:element name="EntidadSucedida" type="tipos:PersonaFisicaJuridicaUnicaESType" minOccurs="0"/>
    '    </xs:sequence>
    '  </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>
    Public Class LRAgenciasViajesType
        Inherits sii.RegistroSii

        ''' <summary>
        ''' Counterparty of the travel-agency record. It comes first in the element order.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Signed amount as text. A value such as -150.00 passes through unchanged, so the caller
        ''' controls sign and decimals.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Optional successor entity. It is omitted when Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

    End Class

    '<xs:complexType name="LRBajaAgenciasViajesType">
    '    <xs:sequence>
    '      <xs:element name="Contraparte" type="tipos:PersonaFisicaJuridicaTypeRequired"/>
    '    </xs:sequence>
    '  </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>
    Public Class LRBajaAgenciasViajesType
        Inherits sii.RegistroSii


        ''' <summary>
        ''' The cancellation identifies the travel-agency record only by counterparty; it carries no
        ''' amount or successor entity.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

    End Class

    '   <xs:complexType name="LRCobrosMetalicoType">
    '    <xs:sequence>
    '      <xs:element name="Contraparte" type="tipos:PersonaFisicaJuridicaType"/>
    '      <xs:element name="ImporteTotal" type="tipos:ImporteSigno12_2Type"/>
    '      <xs:element name="EntidadSucedida" type="tipos:PersonaFisicaJuridicaUnicaESType" minOccurs="0"/>
    '    </xs:sequence>
    '  </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>
    Public Class LRCobrosMetalicoType
        Inherits sii.RegistroSii

        ''' <summary>
        ''' Counterparty of the cash-collection record. The serializer takes the element name from
        ''' the public property, so the capital letter in this private field name has no effect on
        ''' the XML.
        ''' </summary>
        Private ContraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Cash amount as text, written verbatim.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Optional successor entity. It is omitted when Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' These three properties have no doc remarks, unlike those in the other classes. Their
        ''' serialization is the same.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.ContraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.ContraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

    End Class

    '<xs:complexType name="RespuestaOperacionesSegurosBajaType">
    '    <xs:sequence>
    '      <xs:element name="PeriodoLiquidacion" type="tipos:PeriodoLiquidacionType"/>
    '      <xs:element name="Contraparte" type="tipos:PersonaFisicaJuridicaTypeRequired"/>
    '      <xs:element name="ClaveOperacion" type="tipos:ClaveOperacionType"/>
    '      <xs:element name="EstadoRegistro" type="tipos:EstadoRegistroType"/>
    '      <xs:element name="CodigoErrorRegistro" type="tipos:BaseEnteraMayorCeroType" nillable="true" minOccurs="0"/>
    '      <xs:element name="DescripcionErrorRegistro" type="tipos:libre" nillable="true" minOccurs="0"/>
    '      <xs:element name="CSV" type="tipos:csv" nillable="true" minOccurs="0"/>
    '    </xs:sequence>
    '  </xs:complexType>
    <System.ComponentModel.DesignerCategoryAttribute("code"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>
    Public Class RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' This reply class has no base type, so the seven members below are its entire element
        ''' content, in declaration order. The settlement period uses a type of its own rather than
        ''' one shared with other classes.
        ''' </summary>
        Private PeriodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Counterparty echoed in the reply.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Operation key of the record this reply refers to.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Status of the record. Read it together with the error code and description below to see
        ''' why a record was not accepted.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Error code kept as text. The property's DataType integer attribute ties it to the
        ''' schema's integer type, but the value stays a String in code, so callers parse it
        ''' themselves.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Error description as free text. It is Nothing when the reply has no such element.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV value of the record as text. It is Nothing when the reply carries none.
        ''' </summary>
        Private cSVField As String

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
            Get
                Return Me.PeriodoLiquidacionField
            End Get
            Set(value As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion)
                Me.PeriodoLiquidacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
        Public Property CodigoErrorRegistro() As String
            Get
                ' Returns the code exactly as read. An empty or missing element gives Nothing, not
                ' zero.
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = value
            End Set
        End Property

    End Class

#End Region

End Namespace
