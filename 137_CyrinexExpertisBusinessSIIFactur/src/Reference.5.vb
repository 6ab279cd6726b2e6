Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class OperacionIntracomunitariaType
    
    ''' <summary>
    ''' Describes one intra-community operation in the SuministroInformacion namespace. The
    ''' serializer writes the properties below as child elements in the order they are declared, so
    ''' moving a property changes the element order in the output XML.
    ''' </summary>
    Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
    
    Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
    
    ''' <summary>
    ''' The member state uses CountryMiembroType, so only values that type allows can be assigned.
    ''' </summary>
    Private estadoMiembroField As CountryMiembroType
    
    ''' <summary>
    ''' Term, goods description, operator address and documentation are free text held as String.
    ''' Nothing here limits their length or format, and a Nothing value makes the serializer leave
    ''' the element out rather than write an empty one.
    ''' </summary>
    Private plazoOperacionField As String
    
    Private descripcionBienesField As String
    
    Private direccionOperadorField As String
    
    Private facturasODocumentacionField As String
    
    Private refExternaField As String
    
    Private numRegistroAcuerdoFacturacionField As String
    
    ''' <summary>
    ''' The successor entity uses PersonaFisicaJuridicaUnicaESType, the same type
    ''' CabeceraConsultaSii uses for its holder and BienDeInversionType uses for its own successor
    ''' entity, so a change to that type affects all three.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    ''' <summary>
    ''' This value is paired with the Boolean field below. The serializer writes
    ''' RegPrevioGGEEoREDEMEoCompetencia only when the flag is True, and on reading it sets the flag
    ''' to True only when the element is present. Example: assigning the value but leaving the flag
    ''' False produces XML with no such element.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
    
    ''' <summary>
    ''' Backing store for the Specified flag; it starts as False, so a newly constructed object
    ''' omits the element until the flag is set.
    ''' </summary>
    Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
        Get
            Return Me.tipoOperacionField
        End Get
        Set
            ' Setters in these classes assign the value as given; no range, format or null checks
            ' are made anywhere in this code.
            Me.tipoOperacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
        Get
            Return Me.claveDeclaradoField
        End Get
        Set
            Me.claveDeclaradoField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EstadoMiembro() As CountryMiembroType
        Get
            Return Me.estadoMiembroField
        End Get
        Set
            Me.estadoMiembroField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PlazoOperacion() As String
        Get
            Return Me.plazoOperacionField
        End Get
        Set
            Me.plazoOperacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DescripcionBienes() As String
        Get
            Return Me.descripcionBienesField
        End Get
        Set
            Me.descripcionBienesField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DireccionOperador() As String
        Get
            Return Me.direccionOperadorField
        End Get
        Set
            Me.direccionOperadorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FacturasODocumentacion() As String
        Get
            Return Me.facturasODocumentacionField
        End Get
        Set
            Me.facturasODocumentacionField = value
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
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set
            Me.numRegistroAcuerdoFacturacionField = value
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
            ' XmlIgnore stops this flag from becoming an XML element itself. The serializer
            ' recognizes it by the Specified suffix on the matching property name, so renaming
            ' either property breaks the pairing silently.
            Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
        End Get
        Set
            Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
    
    ''' <summary>
    ''' One record of a query response for intra-community operations, in the RespuestaConsultaLR
    ''' namespace. The child elements written for these properties take this class's namespace,
    ''' while the elements inside them take the namespace declared on their own classes.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Operation details come back as RespuestaDetOperIntracomunitariaType, not as the
    ''' OperacionIntracomunitariaType defined above, so the two cannot be assigned to each other.
    ''' </summary>
    Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
    
    ''' <summary>
    ''' DatosPresentacion2Type is shared by all four response record classes here, so changing it
    ''' changes every query result shape.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacion2Type
    
    ''' <summary>
    ''' This record and RegistroRespuestaConsultaBienesType use EstadoFactura2Type, while the issued
    ''' and received records use EstadoFacturaType; the two state types are distinct classes and are
    ''' not interchangeable.
    ''' </summary>
    Private estadoFacturaField As EstadoFactura2Type
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
        Get
            Return Me.datosDetOperIntracomunitariasField
        End Get
        Set
            Me.datosDetOperIntracomunitariasField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EstadoFactura() As EstadoFactura2Type
        Get
            Return Me.estadoFacturaField
        End Get
        Set
            Me.estadoFacturaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaComunitariaType
    
    ''' <summary>
    ''' Identifies an invoice by issuer, serial number and issue date. The intra-community and
    ''' capital-goods response records both use this class for their IDFactura.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' The issue date is kept as the raw String from the XML, so no culture-dependent parsing
    ''' happens on reading, and whatever text is assigned is written back exactly.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class IDFacturaComunitariaTypeIDEmisorFactura
    
    ''' <summary>
    ''' Anonymous schema type (AnonymousType True) for the issuer element nested inside
    ''' IDFacturaComunitariaType. It carries a name plus one identifier that is either a NIF or an
    ''' IDOtro.
    ''' </summary>
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Holds the choice between the two identifier forms. On writing, the serializer takes the
    ''' element name from the runtime type: a String becomes NIF and an IDOtroType becomes IDOtro.
    ''' Any other type makes serialization throw an InvalidOperationException, and Nothing writes
    ''' neither element.
    ''' </summary>
    Private itemField As Object
    
    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
    Public Property Item() As Object
        Get
            ' Example: after reading an issuer that had an IDOtro element, Item holds an
            ' IDOtroType, so callers must test TypeOf Item Is String before using it as a NIF.
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaBienesType
    
    ''' <summary>
    ''' Query response record for capital goods. It shares IDFacturaComunitariaType,
    ''' DatosPresentacion2Type and EstadoFactura2Type with the intra-community record and differs
    ''' only in carrying BienDeInversionType data.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    Private datosBienInversionField As BienDeInversionType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Private estadoFacturaField As EstadoFactura2Type
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosBienInversion() As BienDeInversionType
        Get
            Return Me.datosBienInversionField
        End Get
        Set
            Me.datosBienInversionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EstadoFactura() As EstadoFactura2Type
        Get
            Return Me.estadoFacturaField
        End Get
        Set
            Me.estadoFacturaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class BienDeInversionType
    
    ''' <summary>
    ''' Every value except EntidadSucedida is a String, so numbers and dates are stored and written
    ''' back as the exact text given. For example, "100.00" stays "100.00" instead of becoming the
    ''' number 100. No parsing or arithmetic happens in this class.
    ''' </summary>
    Private identificacionBienField As String
    
    Private fechaInicioUtilizacionField As String
    
    Private prorrataAnualDefinitivaField As String
    
    Private regularizacionAnualDeduccionField As String
    
    Private identificacionEntregaField As String
    
    Private regularizacionDeduccionEfectuadaField As String
    
    Private refExternaField As String
    
    ''' <summary>
    ''' RefExterna, NumRegistroAcuerdoFacturacion and EntidadSucedida also appear, with the same
    ''' names and types, in OperacionIntracomunitariaType. The classes share no base type, so code
    ''' that fills both has to set each one separately.
    ''' </summary>
    Private numRegistroAcuerdoFacturacionField As String
    
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    '''<remarks/>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set
            Me.identificacionBienField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaInicioUtilizacion() As String
        Get
            Return Me.fechaInicioUtilizacionField
        End Get
        Set
            Me.fechaInicioUtilizacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ProrrataAnualDefinitiva() As String
        Get
            Return Me.prorrataAnualDefinitivaField
        End Get
        Set
            Me.prorrataAnualDefinitivaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RegularizacionAnualDeduccion() As String
        Get
            Return Me.regularizacionAnualDeduccionField
        End Get
        Set
            Me.regularizacionAnualDeduccionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property IdentificacionEntrega() As String
        Get
            Return Me.identificacionEntregaField
        End Get
        Set
            Me.identificacionEntregaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RegularizacionDeduccionEfectuada() As String
        Get
            Return Me.regularizacionDeduccionEfectuadaField
        End Get
        Set
            Me.regularizacionDeduccionEfectuadaField = value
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
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set
            Me.numRegistroAcuerdoFacturacionField = value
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
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaRecibidasType
    
    ''' <summary>
    ''' Response record for a received invoice. Unlike the intra-community and capital-goods
    ''' records, it uses IDFacturaRecibidaType and EstadoFacturaType, and it adds a
    ''' DatosDescuadreContraparte element.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaType
    
    Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Private estadoFacturaField As EstadoFacturaType
    
    ''' <summary>
    ''' This field is reference-typed, so when a response has no mismatch element it stays Nothing
    ''' after deserialization; check for Nothing before reading its sums.
    ''' </summary>
    Private datosDescuadreContraparteField As DatosDescuadreContraparteType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
        Get
            Return Me.datosFacturaRecibidaField
        End Get
        Set
            Me.datosFacturaRecibidaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EstadoFactura() As EstadoFacturaType
        Get
            Return Me.estadoFacturaField
        End Get
        Set
            Me.estadoFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
        Get
            Return Me.datosDescuadreContraparteField
        End Get
        Set
            Me.datosDescuadreContraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class EstadoFacturaType
    
    ''' <summary>
    ''' State block for the issued and received records. Because EstadoCuadre has a companion
    ''' Specified flag, a missing element is signalled by EstadoCuadreSpecified being False, not by
    ''' Nothing. In that case EstadoCuadre holds its type's default.
    ''' </summary>
    Private estadoCuadreField As EstadoCuadreType
    
    Private estadoCuadreFieldSpecified As Boolean
    
    ''' <summary>
    ''' Both timestamps are Strings holding the text exactly as received; comparing them as dates
    ''' requires the caller to parse them.
    ''' </summary>
    Private timestampEstadoCuadreField As String
    
    Private timestampUltimaModificacionField As String
    
    Private estadoRegistroField As EstadoRegistroSIIType1
    
    ''' <summary>
    ''' This value is stored as a String but written with the schema type integer, as set on
    ''' CodigoErrorRegistro. An xs:integer has no size limit, so keeping it as text avoids the
    ''' overflow an Int32 would hit on a very long value.
    ''' </summary>
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    '''<remarks/>
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set
            Me.estadoCuadreField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TimestampEstadoCuadre() As String
        Get
            Return Me.timestampEstadoCuadreField
        End Get
        Set
            Me.timestampEstadoCuadreField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property TimestampUltimaModificacion() As String
        Get
            Return Me.timestampUltimaModificacionField
        End Get
        Set
            Me.timestampUltimaModificacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroSIIType1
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
            ' Example: a code of 4102 arrives as the String "4102". Convert it with Integer.Parse
            ' or Long.Parse only when the value is known to fit that type.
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
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DatosDescuadreContraparteType
    
    ''' <summary>
    ''' Mismatch totals: five sums, all held as Strings rather than Decimal, so the text from the
    ''' XML is preserved exactly. With Option Strict Off, an implicit conversion uses the current
    ''' culture, so "1.50" can read as 150 under a culture whose decimal separator is a comma.
    ''' Convert with an explicit invariant culture instead.
    ''' </summary>
    Private sumBaseImponibleISPField As String
    
    Private sumBaseImponibleField As String
    
    Private sumCuotaField As String
    
    Private sumCuotaRecargoEquivalenciaField As String
    
    ''' <summary>
    ''' ImporteTotal follows the same String convention as the sums above, so the same conversion
    ''' caution applies.
    ''' </summary>
    Private importeTotalField As String
    
    '''<remarks/>
    Public Property SumBaseImponibleISP() As String
        Get
            Return Me.sumBaseImponibleISPField
        End Get
        Set
            Me.sumBaseImponibleISPField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property SumBaseImponible() As String
        Get
            Return Me.sumBaseImponibleField
        End Get
        Set
            Me.sumBaseImponibleField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property SumCuota() As String
        Get
            Return Me.sumCuotaField
        End Get
        Set
            Me.sumCuotaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property SumCuotaRecargoEquivalencia() As String
        Get
            Return Me.sumCuotaRecargoEquivalenciaField
        End Get
        Set
            Me.sumCuotaRecargoEquivalenciaField = value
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
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaEmitidasType
    
    ''' <summary>
    ''' Response record for an issued invoice. It mirrors the received record field for field, using
    ''' IDFacturaExpedidaType and FacturaRespuestaExpedidaType in place of the received-invoice
    ''' types, and shares EstadoFacturaType and DatosDescuadreContraparteType with it.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType
    
    Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Private estadoFacturaField As EstadoFacturaType
    
    Private datosDescuadreContraparteField As DatosDescuadreContraparteType
    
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
    Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
        Get
            Return Me.datosFacturaEmitidaField
        End Get
        Set
            Me.datosFacturaEmitidaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EstadoFactura() As EstadoFacturaType
        Get
            Return Me.estadoFacturaField
        End Get
        Set
            Me.estadoFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
        Get
            Return Me.datosDescuadreContraparteField
        End Get
        Set
            Me.datosDescuadreContraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaType
    
    ''' <summary>
    ''' Identifier for an issued invoice. Compared with IDFacturaExpedidaBCType, it adds
    ''' NumSerieFacturaEmisorResumenFin, and its issuer holds only a NIF, with no name and no IDOtro
    ''' alternative.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' Optional String: when it is Nothing the element is left out, so an identifier without it
    ''' needs only the other three fields set.
    ''' </summary>
    Private numSerieFacturaEmisorResumenFinField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisorResumenFin() As String
        Get
            Return Me.numSerieFacturaEmisorResumenFinField
        End Get
        Set
            Me.numSerieFacturaEmisorResumenFinField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaExpedidaTypeIDEmisorFactura
    
    ''' <summary>
    ''' Anonymous issuer type holding only a NIF as a String, with no name and no choice element,
    ''' unlike the issuer inside IDFacturaComunitariaType.
    ''' </summary>
    Private nIFField As String
    
    '''<remarks/>
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroInmueblesAdicionalesType
    
    ''' <summary>
    ''' Query filter in the ConsultaLR namespace with one criterion, an issued-invoice identifier.
    ''' If IDFactura is Nothing, the filter element is still written, just with no children.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaBCType
    
    ''' <summary>
    ''' Issued-invoice identifier used by the filters. Both LRFiltroInmueblesAdicionalesType and
    ''' LRFiltroCobrosType use it, so changing this class changes both requests.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
    
    ''' <summary>
    ''' NIF-only issuer, structurally the same as IDFacturaExpedidaTypeIDEmisorFactura but a
    ''' separate class, so an instance of one cannot be assigned where the other is expected.
    ''' </summary>
    Private nIFField As String
    
    '''<remarks/>
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroPagosType
    
    ''' <summary>
    ''' Filter for payment queries: it identifies a received invoice and carries an optional paging
    ''' key.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    ''' <summary>
    ''' A Double with a Specified companion. Setting ClavePaginacion to 25 while
    ''' ClavePaginacionSpecified stays False sends no paging element, so set both to send it. After
    ''' reading, ClavePaginacion is 0 whenever the flag is False. A Double holds whole numbers
    ''' exactly only up to 9007199254740992, so larger keys are rounded.
    ''' </summary>
    Private clavePaginacionField As Double
    
    ''' <summary>
    ''' Starts as False, so a new filter sends no paging key until this flag is set.
    ''' </summary>
    Private clavePaginacionFieldSpecified As Boolean
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaRecibidaNombreBCType
    
    ''' <summary>
    ''' Received-invoice identifier for the payment filter. Its issuer allows a name plus either a
    ''' NIF or an IDOtro, the same shape as IDFacturaComunitariaTypeIDEmisorFactura but a distinct
    ''' class.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    '''<remarks/>
    Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Same Object-typed choice as the other Item: a String is written as NIF and an IDOtroType as
    ''' IDOtro, while any other type fails at serialization and Nothing writes neither.
    ''' </summary>
    Private itemField As Object
    
    '''<remarks/>
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosType
    
    ''' <summary>
    ''' Filter for collection queries. It has the same paging pair as LRFiltroPagosType but
    ''' identifies an issued invoice through IDFacturaExpedidaBCType, whose issuer is a NIF only.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    Private clavePaginacionField As Double
    
    ''' <summary>
    ''' Same rule as in the payment filter: the paging key is sent only when this flag is True, and
    ''' it reads as False when the element is absent.
    ''' </summary>
    Private clavePaginacionFieldSpecified As Boolean
    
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
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class

'''<remarks/>
<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class CabeceraConsultaSii
    
    ''' <summary>
    ''' Header for a query: a version value and the holder party. Each is written as a child element
    ''' in this order when set, and left out when Nothing.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType
    
    ''' <summary>
    ''' The holder uses the same party type as EntidadSucedida in OperacionIntracomunitariaType and
    ''' BienDeInversionType.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaUnicaESType
    
    '''<remarks/>
    Public Property IDVersionSii() As VersionSiiType
        Get
            Return Me.iDVersionSiiField
        End Get
        Set
            Me.iDVersionSiiField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Titular() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.titularField
        End Get
        Set
            Me.titularField = value
        End Set
    End Property
End Class
