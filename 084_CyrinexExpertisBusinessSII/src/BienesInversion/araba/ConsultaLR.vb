' Describes query requests and their filters as classes that XmlSerializer maps to elements of the
' ConsultaLR and SuministroInformacion schemas. Each query class inherits ConsultaInformacion and
' holds one filter. Each filter class declared here inherits RegistroSii, so PeriodoLiquidacion is
' written first, followed by the filter's own members in declared order. A caller fills a filter
' with a counterparty, a date range, optional codes and a ClavePaginacion, assigns it to the
' query, and then serializes the query. Optional members paired with an XmlIgnore'd Specified flag
' are written only while that flag is True. Option Compare Text changes only how strings compare,
' and no class here compares strings.
Option Compare Text

Imports Lornezo.Business.SepaSrv

Namespace BienesInversion.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Starts as Nothing, and XmlSerializer omits a null reference member, so a query
        ''' serialized before this is assigned carries no filter element.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' Plain accessor with no validation. The filter is written as the
        ''' FiltroConsultaInmueblesAdicionales child element, after any members inherited from
        ''' ConsultaInformacion, because XmlSerializer writes base-class members before derived
        ''' ones.
        ''' </summary>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' ConsultaLR/ConsultaPagos.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Holds the FiltroConsultaPagos filter. If it is left as Nothing, the query is written
        ''' without that element.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        ''' <summary>
        ''' The element name comes from the property name, so renaming this property changes the XML
        ''' the query produces.
        ''' </summary>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property

    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Same shape as the other query classes: a single filter reference that stays Nothing
        ''' until a caller assigns it.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        ''' <summary>
        ''' Written as the FiltroConsultaCobros element. The setter stores whatever it is given and
        ''' checks nothing about the filter's content.
        ''' </summary>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The member here is named FiltroConsulta, unlike the record-specific names in the other
        ''' query classes, so the element written is FiltroConsulta.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        ''' <summary>
        ''' Takes an LRFiltroOperacionesSegurosType, declared below. The period of that filter is
        ''' set through the PeriodoLiquidacion member it inherits from RegistroSii.
        ''' </summary>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Counterparty filter. Whether it is written with a NIF or an IDOtro element depends on
        ''' the runtime type stored in ContraparteConsultaType.Item.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        ''' <summary>
        ''' Assigning this value alone does not put it in the XML, because XmlSerializer looks at
        ''' ClaveOperacionSpecified to decide whether to write it.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' False by default, so ClaveOperacion is left out of the XML until a caller sets
        ''' ClaveOperacionSpecified to True.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        ''' <summary>
        ''' Date-range filter, written only when not Nothing. Desde and Hasta pass through as plain
        ''' text.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Optional member gated by OperacionModificadaSpecified in the same way that
        ''' ClaveOperacion is gated by its flag.
        ''' </summary>
        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' While this is False, any value held in OperacionModificada is dropped from the XML.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Nested anonymous type holding a counterparty and an operation code. It is written last
        ''' among this filter's elements because it is declared last.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' Example: with PeriodoLiquidacion, Contraparte and FechaPresentacion set and both
        ''' Specified flags False, the filter serializes as PeriodoLiquidacion, Contraparte,
        ''' FechaPresentacion in that order, with no ClaveOperacion or OperacionModificada element.
        ''' </summary>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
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

        ''' <summary>
        ''' XmlIgnore keeps this flag itself out of the XML. When a document is read, the serializer
        ''' sets the flag to True if a ClaveOperacion element was present, so a reader can tell an
        ''' absent code from a present one.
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

        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.operacionModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore. It only decides whether OperacionModificada is
        ''' written and, after reading, reports whether that element was present.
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
        ''' Written as the ClavePaginacion element. The nested class has no XML type name of its own
        ''' because it is declared as an anonymous type.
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


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ContraparteConsultaType

        ''' <summary>
        ''' Written as NombreRazon when not Nothing. The text is stored unchanged, with no trimming
        ''' or length check.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Declared as Object because it holds one of two shapes. The Item property attributes
        ''' define which types are accepted.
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
        ''' XmlSerializer picks the element name from the runtime type: a String is written as NIF
        ''' and an IDOtroType is written as IDOtro. Any other type cannot be serialized and makes
        ''' the serializer raise an error. After reading, TypeOf Item shows which of the two
        ''' elements arrived.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Kept as text, so no date parsing or format check happens here. The string is written
        ''' exactly as assigned.
        ''' </summary>
        Private desdeField As String

        ''' <summary>
        ''' Nothing here omits the Hasta element. No code checks that Hasta falls on or after Desde.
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


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' This is PersonaFisicaJuridicaType rather than the filter's ContraparteConsultaType, so a
        ''' value cannot be assigned directly from the filter's Contraparte.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Unlike the filter's ClaveOperacion, this member has no Specified companion, so no flag
        ''' gates whether it is written.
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


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType))> _
    Partial Public Class RegistroSii

        ''' <summary>
        ''' Inherited by every filter class in this file, so PeriodoLiquidacion is written before
        ''' each filter's own elements. The XmlInclude list on this class lets a member typed as
        ''' RegistroSii hold any listed subclass, which is then written with an xsi:type marker. A
        ''' subclass missing from that list fails when it is serialized through the base type.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' Nothing by default, in which case no PeriodoLiquidacion element is written for the
        ''' filter.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RegistroSiiPeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' The year is kept as text, and the setter performs no numeric or length check.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Written as the Periodo element after Ejercicio, which follows the declaration order.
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Same counterparty filter type as in the other filters. This class has no ClaveOperacion
        ''' member.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Written only while RegistroModificadoSpecified is True.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' False by default, so RegistroModificado stays out of the XML unless a caller sets this
        ''' flag.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' This paging class holds only a Contraparte, unlike the one in
        ''' LRFiltroOperacionesSegurosType, which also holds a ClaveOperacion.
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
        ''' XmlIgnore keeps the flag out of the XML. The serializer sets it to True when it reads a
        ''' RegistroModificado element.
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

        ''' <summary>
        ''' Element order for this filter: PeriodoLiquidacion, Contraparte, FechaPresentacion,
        ''' RegistroModificado, ClavePaginacion.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' PersonaFisicaJuridicaType, so it is not interchangeable with the filter's
        ''' ContraparteConsultaType Contraparte.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Same counterparty type as in the other two filters. Its Item again decides between NIF
        ''' and IDOtro.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Written only while CobroModificadoSpecified is True.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' False by default, so a CobroModificado value alone is not serialized.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Paging class specific to this filter, written as the last element.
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

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. After reading, it shows whether CobroModificado
        ''' was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Element order for this filter: PeriodoLiquidacion, Contraparte, FechaPresentacion,
        ''' CobroModificado, ClavePaginacion.
        ''' </summary>
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class


End Namespace
