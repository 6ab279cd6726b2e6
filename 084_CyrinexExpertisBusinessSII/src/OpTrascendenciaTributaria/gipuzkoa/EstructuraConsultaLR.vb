' Defines the object model that XmlSerializer turns into, and reads back from, query filters for
' previously submitted SII ledger records: insurance operations, travel agencies, cash
' collections, intra-community operations, investment goods, and received and issued invoices,
' plus one ledger record type for intra-community operations. Each filter inherits from
' RegistroSii, so the inherited PeriodoLiquidacion is written first, followed by the filter's own
' criteria and a pagination key whose type differs per ledger. A caller builds a filter, attaches
' it to a request such as LRConsultaLROperacionesSegurosType and serializes the graph, and the
' serializer walks the properties in declaration order. Value-type criteria reach the XML only
' when their companion Specified flag is True. Identifier blocks hold a NIF-or-IDOtro choice that
' is resolved from the runtime type of their Item. None of the classes validate or transform data;
' each property only stores and returns a field.
Option Compare Text

Namespace OpTrascendenciaTributaria.gipuzkoa

    ''' <summary>
    ''' Request object for an insurance-operations query. The serializer writes the members
    ''' inherited from ConsultaInformacion and then FiltroConsulta. DebuggerStepThrough makes the
    ''' debugger step over these accessors instead of into them, and the same attribute set is
    ''' repeated on every class in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.ConsultaInformacion

        ''' <summary>
        ''' When left Nothing, no FiltroConsulta element appears in the output, because the
        ''' serializer skips null reference members. The filter is held by reference, so any change
        ''' to the filter object after assignment shows up in the next serialization of this
        ''' request.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter for the insurance-operations ledger. The inherited PeriodoLiquidacion comes first,
    ''' then Contraparte, ClaveOperacion, FechaPresentacion, OperacionModificada and ClavePaginacion
    ''' in the order declared. Reordering these properties changes the element order the serializer
    ''' produces.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        ''' <summary>
        ''' Counterparty criterion. Its identifier is a choice between NIF and IDOtro that
        ''' ContraparteConsultaType.Item resolves at serialization time.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Operation-key criterion. On its own this field does not decide whether the element is
        ''' written; claveOperacionFieldSpecified does.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Gate for ClaveOperacion under the XmlSerializer Specified convention. While it is False,
        ''' the ClaveOperacion element is left out whatever claveOperacionField holds. On
        ''' deserialization the serializer sets it to True when the element is present, so a
        ''' round-tripped object reports whether the key was really in the XML.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        ''' <summary>
        ''' Submission-date range criterion. It is a reference member, so Nothing omits it without
        ''' needing a flag.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Modification criterion, typed FacturaModificadaType like the modification criteria of
        ''' every other filter here, and gated by operacionModificadaFieldSpecified.
        ''' </summary>
        Private operacionModificadaField As FacturaModificadaType

        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key for this ledger. Its anonymous type combines a counterparty with an
        ''' operation key.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Example: to filter by a key, assign ClaveOperacion and then set ClaveOperacionSpecified
        ''' to True. With only the first assignment, the request goes out with no key criterion at
        ''' all.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML while the serializer still looks it up by
        ''' name. Renaming this property or ClaveOperacion breaks the pairing, after which the
        ''' serializer stops consulting the flag.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' This works the same way as ClaveOperacion: assigning a value here has no effect on the
        ''' output until OperacionModificadaSpecified is also set to True.
        ''' </summary>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' This flag is paired with OperacionModificada by name. The serializer reads it but never
        ''' writes it, and it sets the flag to True while reading a document that contains
        ''' OperacionModificada.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this to Nothing omits the pagination element, so the request is written with no
        ''' ClavePaginacion at all.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Counterparty identification shared by the insurance, travel-agency, cash-collection and
    ''' issued-invoice filters. Its type is declared in the SuministroInformacion.xsd namespace
    ''' rather than ConsultaLR.xsd, so its child elements are qualified with that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class ContraparteConsultaType

        ''' <summary>
        ''' Name of the counterparty, written as an element only when not Nothing.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String or an IDOtroType. It is declared as Object because the two
        ''' alternatives have no closer common type.
        ''' </summary>
        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' XML choice: the serializer picks the element name from the runtime type of the value. A
        ''' String is written as NIF and an IDOtroType as IDOtro, and reading maps them back the
        ''' same way. A value of any other type makes serialization throw an
        ''' InvalidOperationException, and Nothing leaves the identifier out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Date range made of two strings. The code neither parses nor compares them, so the text
    ''' assigned to Desde and Hasta is exactly the text written, in whatever format the caller used.
    ''' The same type also serves the FechaCuadre ranges of the invoice filters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Lower bound. Either bound may be left Nothing, in which case only the other one is
        ''' written.
        ''' </summary>
        Private desdeField As String

        ''' <summary>
        ''' Upper bound. Nothing here checks that it comes after Desde.
        ''' </summary>
        Private hastaField As String

        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pagination key of the insurance filter. AnonymousType maps it to a schema type declared
    ''' inline under that filter's ClavePaginacion element, so it has no XML type name of its own
    ''' and cannot be named through xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' Counterparty typed as PersonaFisicaJuridicaType, not the ContraparteConsultaType used by
        ''' the filter criteria. A criterion counterparty therefore cannot be assigned here
        ''' directly; its values have to be copied across.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Unlike the filter's ClaveOperacion, this one has no Specified companion, so nothing in
        ''' this class switches its emission off.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Common base of the filters and ledger records, contributing PeriodoLiquidacion, which is
    ''' serialized before any member of a derived class. The XmlInclude list names the derived types
    ''' the serializer accepts wherever a RegistroSii is declared; such an instance is written with
    ''' an xsi:type naming it. A subclass missing from the list makes serialization of a base-typed
    ''' member throw, so every new subclass sent that way must be added here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType))> _
    Public Class RegistroSii

        ''' <summary>
        ''' Settlement period shared by every derived filter. Nothing leaves the period element out
        ''' of all of them.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroSiiPeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous schema type nested under PeriodoLiquidacion, pairing Ejercicio with Periodo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Kept as a String, so no numeric form or range is enforced; what is assigned is what is
        ''' sent.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' There is no Specified flag here, so nothing in this class switches the Periodo element
        ''' off.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Travel-agency ledger filter. After the inherited period it offers a counterparty, a
    ''' submission-date range, a modification criterion and a pagination key. The modification
    ''' criterion is named RegistroModificado but uses the same FacturaModificadaType as the invoice
    ''' filters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroAgenciasViajesType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        ''' <summary>
        ''' Counterparty criterion, using the same NIF-or-IDOtro choice as the insurance filter.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Stored value of the modification criterion. It only appears in the XML while
        ''' registroModificadoFieldSpecified is True.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Specified gate for RegistroModificado. Both properties have to be set together for the
        ''' criterion to be applied.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key that carries only a counterparty.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer reads this flag to decide whether to write RegistroModificado, and sets
        ''' it to True on reading when that element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous pagination key for the travel-agency filter. It holds only a counterparty, so
    ''' unlike the insurance key there is no operation key to set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Cash-collection ledger filter with the same layout as the travel-agency filter; here the
    ''' modification criterion is named CobroModificado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        ''' <summary>
        ''' Counterparty criterion; Nothing leaves it out of the request.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Submission-date range; both bounds are free-form strings passed through unchanged.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Value of the CobroModificado criterion. It is written only while
        ''' cobroModificadoFieldSpecified is True.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' Gate for CobroModificado under the Specified convention. False drops the element
        ''' whatever value is held.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key that carries only a counterparty.
        ''' </summary>
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.cobroModificadoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Anonymous pagination key for cash collections, identified only by a
    ''' PersonaFisicaJuridicaType counterparty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter for intra-community operation details. It identifies records by invoice through
    ''' IDFacturaConsulta1Type rather than by counterparty. Its pagination key is an
    ''' IDFacturaComunitariaType, the same type that LRBajaOperacionIntracomunitariaType uses for
    ''' IDFactura.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        ''' <summary>
        ''' Invoice criterion made of the issuer block, the series number and the issue date; any
        ''' part left Nothing is simply not written.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' Submission-date range, independent of the invoice criterion.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Modification criterion, written only while facturaModificadaFieldSpecified is True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Specified gate paired by name with FacturaModificada. Like the other flags, it is
        ''' excluded from the XML through XmlIgnore on its property.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key typed IDFacturaComunitariaType rather than a key class of its own.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Invoice identifier used in consultation filters: an issuer block, a series number and an
    ''' issue date. All three members are reference types, so only the parts that were set appear in
    ''' the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1Type

        ''' <summary>
        ''' Issuer of the invoice, held in an anonymous nested type with its own NIF-or-IDOtro
        ''' choice.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' Series and number, kept as text exactly as assigned.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Issue date as a plain String; this class imposes no format on it.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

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
    ''' Issuer block nested anonymously inside IDFacturaConsulta1Type, combining a name with a
    ''' NIF-or-IDOtro choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' Issuer name; it is written only when not Nothing.
        ''' </summary>
        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' The same choice as ContraparteConsultaType.Item: a String becomes NIF, an IDOtroType
        ''' becomes IDOtro, and any other type makes serialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Investment-goods ledger filter. Beyond the invoice, the date range and the modification
    ''' criterion, it can narrow the query to one good through IdentificacionBien. It pages with
    ''' ClavePaginacionBienType, which repeats the invoice fields and adds the same good identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroBienInversionType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        ''' <summary>
        ''' Invoice criterion of the same type used by the intra-community and received-invoice
        ''' filters.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' Submission-date range; Nothing omits it.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Modification criterion, gated by facturaModificadaFieldSpecified.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' While this is False, FacturaModificada is not written even if a value was assigned.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Identifier of the good as free text, written unchanged when not Nothing.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' Pagination key that combines the invoice identity with a good identifier.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Pagination key for investment goods. It is not anonymous, so it carries its own type name in
    ''' SuministroInformacion.xsd. It combines issuer, series number, issue date and good
    ''' identifier, the same parts that the filter criteria spread across IDFactura and
    ''' IdentificacionBien.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienType

        ''' <summary>
        ''' Issuer block of its own anonymous type, separate from
        ''' IDFacturaConsulta1TypeIDEmisorFactura, so values have to be copied field by field
        ''' between the two.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        ''' <summary>
        ''' Series and number of the invoice at the page boundary, as text.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Issue date as text, with no format imposed here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' Good identifier at the page boundary, free text like the filter's IdentificacionBien.
        ''' </summary>
        Private identificacionBienField As String

        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Issuer block of the investment-goods pagination key: a name plus the NIF-or-IDOtro choice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class ClavePaginacionBienTypeIDEmisorFactura

        ''' <summary>
        ''' Issuer name; Nothing omits the element.
        ''' </summary>
        Private nombreRazonField As String

        Private itemField As Object

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' These attributes list IDOtro before NIF, the reverse of the other issuer blocks. The
        ''' serializer still chooses the element by the value's runtime type, so this listing order
        ''' does not change which element is written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Received-invoice ledger filter. Besides the invoice and the submission-date range, it can
    ''' filter on a second range, FechaCuadre, and on EstadoCuadre. Two value criteria here,
    ''' FacturaModificada and EstadoCuadre, are gated by separate Specified flags, and each must be
    ''' switched on by itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        ''' <summary>
        ''' Invoice criterion, including the issuer block, of the same type as in the
        ''' investment-goods filter.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' Submission-date range; both bounds are free-form strings.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' A second date range of the same type as FechaPresentacion. The two are independent, and
        ''' either may be Nothing.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        ''' <summary>
        ''' Modification criterion, written only while facturaModificadaFieldSpecified is True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Gate for FacturaModificada; it is unrelated to the EstadoCuadre gate below.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' State criterion. Example: setting EstadoCuadre without setting EstadoCuadreSpecified to
        ''' True produces no EstadoCuadre element, so the request carries no state criterion.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Specified gate for EstadoCuadre. On deserialization it turns True only when the element
        ''' was present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key typed IDFacturaRecibidaNombreBCType, a different type from the
        ''' IDFacturaConsulta1Type invoice criterion.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Issued-invoice filter. Unlike the received filter, it takes an IDFacturaConsulta2Type, which
    ''' has no issuer block, and adds a separate Contraparte criterion. Otherwise it offers the same
    ''' two date ranges and the Specified-gated FacturaModificada and EstadoCuadre, and it pages by
    ''' IDFacturaExpedidaBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        ''' <summary>
        ''' Invoice criterion without an issuer: only the series number and the issue date.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        ''' <summary>
        ''' Counterparty criterion, kept apart from the invoice identifier. It uses the
        ''' NIF-or-IDOtro choice of ContraparteConsultaType.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Submission-date range; Nothing leaves it out.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Second date range, reusing the submission-range type.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        ''' <summary>
        ''' Modification criterion, written only while facturaModificadaFieldSpecified is True.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Gate for FacturaModificada under the Specified convention.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' State criterion, written only while estadoCuadreFieldSpecified is True.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Gate for EstadoCuadre. Setting the value without this flag sends no state criterion.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Pagination key typed IDFacturaExpedidaBCType, distinct from the key of the
        ''' received-invoice filter.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Invoice identifier with only a series number and an issue date, both plain strings written
    ''' as assigned; it has no issuer block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta2Type

        ''' <summary>
        ''' Series and number; Nothing omits the element.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Issue date as text, not parsed or checked here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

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
    ''' Ledger record in the SuministroLR.xsd namespace rather than ConsultaLR.xsd, listed among the
    ''' XmlInclude types of RegistroSii. As a RegistroSii it carries the settlement period first,
    ''' then IDFactura and an optional RefExterna.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa.RegistroSii

        ''' <summary>
        ''' Invoice identity typed IDFacturaComunitariaType, the same type the intra-community
        ''' details filter uses as its pagination key.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free-text reference, written unchanged; Nothing omits the element.
        ''' </summary>
        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class

End Namespace
