' Declares data classes shaped for XmlSerializer for an invoice-information web service. They
' cover a presentation header, per-record submission responses, query requests that each carry a
' single filter object, and query responses that hold paging data plus arrays of result records.
' Every class keeps its values in private fields that the properties expose unchanged, so the
' accessors do no validation or conversion; the serializer does all reading and writing through
' them. Base response classes name their subclasses with XmlInclude, so a serializer built for the
' base type can also read and write the derived elements, and each class's XmlType namespace ties
' it to one schema. Option Compare Text makes any = or Like string comparison in this file
' case-insensitive, though none of the shown members compares strings.
Option Compare Text

Namespace CobrosEmitidos

    #Region " Cabeceras "

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
        "aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class DatosPresentacionType
        Inherits Object

        ''' <summary>
        ''' The presenter identifier is stored exactly as given. This class applies no format,
        ''' length or null check, so an empty string reaches the serializer unchanged, and Nothing
        ''' simply leaves the element out.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' Kept as String rather than DateTime, so the serializer writes the assigned text
        ''' verbatim, with no reformatting and no time-zone conversion. The caller alone must
        ''' produce the layout the schema requires.
        ''' </summary>
        Private timestampPresentacionField As String

        ''' <summary>
        ''' No XmlElement attribute overrides the name, so each property name in this class is also
        ''' its element name, and renaming a property changes the XML that is written and accepted.
        ''' </summary>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(ByVal value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property

    End Class

    #End Region

    #Region " Respuesta "

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
	Partial Public Class RespuestaExpedidaCobroType
		Inherits Object
		
		''' <summary>
		''' Identifier of the invoice this response record refers to. Its type,
		''' IDFacturaExpedidaBCType, is the only member type that differs from
		''' RespuestaRecibidaPagoType, whose four members otherwise mirror these one for one.
		''' </summary>
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		''' <summary>
		''' Outcome of this single record. Read it together with CodigoErrorRegistro and
		''' DescripcionErrorRegistro, which keep their default of Nothing when the reply carries no
		''' such elements.
		''' </summary>
		Private estadoRegistroField As EstadoRegistroType
		
		''' <summary>
		''' Holds a numeric error code as text. A String can carry any number of digits, so an
		''' xs:integer value can never overflow here the way it could in an Int32 or Int64.
		''' </summary>
		Private codigoErrorRegistroField As String
		
		Private descripcionErrorRegistroField As String
		
        ''' <summary>
        ''' The getter returns the stored reference. It is Nothing until a caller assigns it or the
        ''' serializer fills it from an incoming document.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property
		
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property
		
        ''' <summary>
        ''' DataType:="integer" tells XmlSerializer the element is xs:integer while the CLR property
        ''' stays String. The text held should therefore be an integer literal such as "123"; other
        ''' text yields XML that does not match the schema type.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
         Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property
		
        ''' <summary>
        ''' Free-text companion to the error code. The two are independent fields, so nothing in
        ''' this class keeps them consistent or clears one when the other changes.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
		
    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaSuministro.xsd")>  _
	Partial Public Class RespuestaRecibidaPagoType
		Inherits Object
		
		''' <summary>
		''' Same role as IDFactura in RespuestaExpedidaCobroType, but typed
		''' IDFacturaRecibidaNombreBCType. That makes the two response classes non-interchangeable
		''' even though their other members match.
		''' </summary>
		Private iDFacturaField As IDFacturaRecibidaNombreBCType
		
		Private estadoRegistroField As EstadoRegistroType
		
		Private codigoErrorRegistroField As String
		
		Private descripcionErrorRegistroField As String
		
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property
		
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property
		
        ''' <summary>
        ''' Same xs:integer-to-String mapping as in RespuestaExpedidaCobroType: the value is text
        ''' whose content must be an integer literal.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property
		
        ''' <summary>
        ''' Mirrors DescripcionErrorRegistro in RespuestaExpedidaCobroType, and no length limit is
        ''' applied here either.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

    End Class

    #End Region

	#Region " Consulta "
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class LRConsultaAgenciasViajesType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' The filter is the only member this class adds to ConsultaInformacion. Left as Nothing,
		''' the FiltroConsulta element is omitted from the serialized request rather than written
		''' empty.
		''' </summary>
		Private filtroConsultaField As LRFiltroAgenciasViajesType
		
		''' <summary>
		''' Each LRConsulta class below repeats this exact shape and differs only in the filter
		''' type, so the class a caller instantiates, together with its filter, decides which query
		''' kind is sent.
		''' </summary>
		Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property
		
    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class LRConsultaBienesInversionType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Same pattern with LRFiltroBienInversionType. The element is again named FiltroConsulta,
		''' so in the XML the enclosing schema type, not the element name, tells the query kinds
		''' apart.
		''' </summary>
		Private filtroConsultaField As LRFiltroBienInversionType
		
		Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroBienInversionType)
                Me.filtroConsultaField = value
            End Set
        End Property
		
    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class LRConsultaCobrosMetalicoType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Filter typed LRFiltroCobrosMetalicoType. As with the sibling requests, the inherited
		''' ConsultaInformacion members are written before this element.
		''' </summary>
		Private filtroConsultaField As LRFiltroCobrosMetalicoType
		
		Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property
		
    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class LRConsultaDetOperIntracomunitariasType
		Inherits ConsultaInformacion
		
        ''' <summary>
        ''' Filter typed LRFiltroDetOperIntracomunitariasType, exposed under the same FiltroConsulta
        ''' element name as the other list queries.
        ''' </summary>
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = value
            End Set
        End Property
		
    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class LRConsultaEmitidasType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Filter typed LRFiltroEmitidasType. A Nothing value writes no filter element at all.
		''' </summary>
		Private filtroConsultaField As LRFiltroEmitidasType
		
		Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroEmitidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
		
    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class LRConsultaRecibidasType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Filter typed LRFiltroRecibidasType; the class adds nothing else to ConsultaInformacion.
		''' </summary>
		Private filtroConsultaField As LRFiltroRecibidasType
		
		Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroRecibidasType)
                Me.filtroConsultaField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class LRConsultaLROperacionesSegurosType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Filter typed LRFiltroOperacionesSegurosType, completing the set of list-query requests
		''' that share the FiltroConsulta element name.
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

	#End Region

	#Region " Facturas Emitidas (Consulta) "

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaInmueblesAdicionalesType
		Inherits RespuestaConsultaInmueblesType
		
		''' <summary>
		''' Records returned by the additional-properties query. The explicit XmlElement name
		''' flattens the array, so each item becomes a repeated sibling element with no wrapper
		''' element, and a Nothing or zero-length array writes no elements.
		''' </summary>
		Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
		
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
		Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property

    End Class


	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))>  _
	Partial Public Class RespuestaConsultaInmueblesType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Because this class carries an XmlInclude for RespuestaConsultaInmueblesAdicionalesType,
		''' a serializer created for this base type can also read and write the derived class, which
		''' is marked with xsi:type. The derived class adds only the record array.
		''' </summary>
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		''' <summary>
		''' Overall result of the query, held apart from any per-record data that derived classes
		''' carry.
		''' </summary>
		Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
	Partial Public Class RespuestaConsultaFacturaCobrosType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' The XmlInclude of RespuestaConsultaCobrosType lets a serializer for this base class
		''' handle that derived class, which adds the record array and the pagination key.
		''' </summary>
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		''' <summary>
		''' Paging indicator for the reply. The matching pagination key is declared only in the
		''' derived RespuestaConsultaCobrosType, so code typed to this base class sees the indicator
		''' but not the key.
		''' </summary>
		Private indicadorPaginacionField As IndicadorPaginacionType
		
		Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property
		
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property

	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
	Partial Public Class RespuestaConsultaLRFacturasType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' The seven XmlInclude entries on this class list every RespuestaConsultaLR subclass in
		''' this file. A serializer built for this base type can therefore produce or accept any of
		''' them, each adding only its own record array to these three members.
		''' </summary>
		Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
		
		''' <summary>
		''' Paging indicator shared through inheritance by all seven list responses; none of them
		''' redeclares it.
		''' </summary>
		Private indicadorPaginacionField As IndicadorPaginacionType
		
		Private resultadoConsultaField As ResultadoConsultaType
		
        ''' <summary>
        ''' Nothing until assigned; while it is Nothing, the PeriodoLiquidacion element is left out
        ''' on writing.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property
		
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property
		
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
		
    End Class
	
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.SerializableAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
		Inherits Object
		
        ''' <summary>
        ''' AnonymousType:=true on this class means the schema defines the type inline within the
        ''' PeriodoLiquidacion element, so no named schema type is emitted for it. Ejercicio is held
        ''' as text, so the characters assigned are written as they are, with no numeric or range
        ''' check.
        ''' </summary>
        Private ejercicioField As String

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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaLROperacionesSegurosType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' The element name RegistroRespuestaConsultaLROperacionesSeguros contains "LR" while the
		''' item type name does not. It is the element name given here that must match the incoming
		''' XML, and items are written as flattened siblings after the inherited members.
		''' </summary>
		Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
		
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
		Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaLRAgenciasViajesType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Same flattened-array mapping for RegistroRespuestaConsultaAgenciasViajesType items.
		''' Renaming the attribute string changes the element that is expected, independently of the
		''' property name.
		''' </summary>
		Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
		
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
		Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaLRCobrosMetalicoType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Flattened array of RegistroRespuestaConsultaCobrosMetalicoType. On writing, a Nothing
		''' array and a zero-length array give the same result: no elements at all.
		''' </summary>
		Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
		
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
		Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Flattened array whose items appear under the element name
		''' RegistroRespuestaConsultaLRDetOperIntracomunitarias, one element per array entry.
		''' </summary>
		Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
		
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
		Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaLRBienesInversionType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Here the item type, RegistroRespuestaConsultaBienesType, and the element name,
		''' RegistroRespuestaConsultaLRBienesInversion, diverge further than in the sibling classes;
		''' only the element name matters on the wire.
		''' </summary>
		Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
		
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
		Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaLRFacturasRecibidasType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Flattened array of RegistroRespuestaConsultaRecibidasType, following the inherited
		''' PeriodoLiquidacion, IndicadorPaginacion and ResultadoConsulta elements.
		''' </summary>
		Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
		
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
		Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaLRFacturasEmitidasType
		Inherits RespuestaConsultaLRFacturasType
		
		''' <summary>
		''' Flattened array of RegistroRespuestaConsultaEmitidasType. The setter stores the array
		''' reference itself, so later changes to that array's items are what the serializer sees.
		''' </summary>
		Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
		
		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
		Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
	Partial Public Class RespuestaConsultaCobrosType
		Inherits RespuestaConsultaFacturaCobrosType
		
		''' <summary>
		''' Records for this reply, flattened into repeated sibling elements like the other record
		''' arrays.
		''' </summary>
		Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
		
        ''' <summary>
        ''' Pagination key stored as a Double. Being a value type, it defaults to 0, and that
        ''' default cannot be told apart from a real 0 without ClavePaginacionSpecified.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' Backing flag for ClavePaginacionSpecified. It starts False, so a newly created object
        ''' omits ClavePaginacion entirely.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

		<System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
		Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only when ClavePaginacionSpecified is True, and assigning this property does not
        ''' set that flag. For example, ClavePaginacion = 12.5 with the flag left False produces no
        ''' element.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer recognises the member-name-plus-Specified pattern. On writing, it emits
        ''' ClavePaginacion only when this is True; on reading, it sets this to True when the
        ''' element is present. XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property

	End Class
	
	#End Region
	
	#Region " Consulta Reducida "
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class ConsultaInmueblesAdicionalesType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' The request carries only this filter. Its element name,
		''' FiltroConsultaInmueblesAdicionales, differs from the FiltroConsulta used by the
		''' LRConsulta classes, so the two families cannot share serialization settings by element
		''' name.
		''' </summary>
		Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
		
		Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
	Partial Public Class ConsultaPagosType
		Inherits ConsultaInformacion
		
		''' <summary>
		''' Filter typed LRFiltroPagosType under the element name FiltroConsultaPagos. As with the
		''' other requests, Nothing leaves the element out.
		''' </summary>
		Private filtroConsultaPagosField As LRFiltroPagosType
		
		Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property

    End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/" & _
		"aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class ConsultaCobrosType
		Inherits ConsultaInformacion
		
        ''' <summary>
        ''' Filter typed LRFiltroCobrosType under the element name FiltroConsultaCobros; the class
        ''' adds nothing else to ConsultaInformacion.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType
		
		Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
		
    End Class
	
	#End Region

End Namespace
