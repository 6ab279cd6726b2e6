' Holds the object model that XmlSerializer maps to and from part of an invoice-query exchange. It
' covers the response record for an issued invoice: its identifier, invoice data, submission data,
' status and counterpart mismatch totals. It also covers the invoice identifiers used by query
' filters, the shared query header, and the payments-query response hierarchy. Every class only
' stores values in private fields behind properties, and the serializer writes base-class members
' first and then follows declaration order. Optional value elements depend on paired XmlIgnore
' Specified flags, and Object-typed Item properties hold one of several element choices selected
' by runtime type. Amounts, dates, timestamps and codes stay as strings, so nothing here parses,
' validates or rounds them.
Option Compare Text
Option Explicit On
Option Strict On

Imports System
Imports System.Diagnostics

Imports System.Xml.Serialization

Namespace BienesInversion
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/e"& _ 
        "s/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Serialized as a DatosInmueble wrapper element with one DetalleInmueble child per array
        ''' entry, in array order. A Nothing array writes no wrapper at all. Because IsNullable is
        ''' False, a Nothing entry inside the array is skipped rather than written as a nil element.
        ''' Reading builds a fresh array in document order.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' Kept as the raw element text, so its decimal format must already match what the schema
        ''' expects when it is set. No conversion to a numeric type happens here, which also means
        ''' no rounding and no culture-dependent separators.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        ''' <summary>
        ''' Works together with EmitidaPorTercerosODestinatarioSpecified below. When serializing,
        ''' this element is written only if that flag is True, so assigning a value without setting
        ''' the flag silently drops it. When deserializing, the serializer sets the flag to True if
        ''' the element is present, which lets callers tell an absent element from a default value.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. The serializer finds it by the name of the
        ''' related property plus Specified, so renaming either property breaks the pairing.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' Has the same type as EmitidaPorTercerosODestinatario but maps to its own element name.
        ''' It also has its own Specified flag, so each of the two is written or omitted
        ''' independently.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Follows the same presence rule: VariosDestinatariosSpecified must be True for this
        ''' element to appear in the output.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType
        
        Private variosDestinatariosFieldSpecified As Boolean
        
        ''' <summary>
        ''' CuponSpecified gates this element in the same way, and after reading it is False
        ''' whenever the element was missing.
        ''' </summary>
        Private cuponField As CuponType
        
        Private cuponFieldSpecified As Boolean
        
        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot hold, so the
        ''' XmlElementAttribute on the property supplies the exact name, spelling included. Renaming
        ''' the property leaves the XML unchanged, but editing the attribute string changes the
        ''' element that is read and written.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' Reference-typed and without a Specified flag. A Nothing value omits the element, and a
        ''' missing element leaves the property Nothing after reading.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Wraps the breakdown choice. The Item of the wrapper decides which of two breakdown
        ''' elements appears inside TipoDesglose.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Declared last, so it is written after the other members of this class, all of which
        ''' follow the members inherited from FacturaRespuestaType.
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
                ' Setting this to False after reading suppresses the element on the next
                ' serialization, even though the value field itself is unchanged.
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
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
        "ciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Holds either a TipoSinDesgloseType, written as DesgloseFactura, or a
        ''' TipoConDesgloseType, written as DesgloseTipoOperacion. The serializer picks the element
        ''' name from the runtime type, and any other type makes serialization fail with an
        ''' InvalidOperationException. After reading, callers test TypeOf Item and cast explicitly,
        ''' because Option Strict On forbids implicit narrowing from Object.
        ''' </summary>
        Private itemField As Object
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFacturaType
        
        ''' <summary>
        ''' Paired with EstadoCuadreSpecified. When the response omits the element, the flag stays
        ''' False and this field keeps its default, so check the flag before trusting the value.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Timestamps are held as the literal element text rather than DateTime. Their format is
        ''' whatever the XML contained, and turning them into dates is left to the caller.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        
        Private timestampUltimaModificacionField As String
        
        ''' <summary>
        ''' Unlike EstadoCuadre, this member has no Specified flag, so its presence is not tracked
        ''' separately from its value.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        ''' <summary>
        ''' The property maps this to xs:integer through DataType but keeps it as a String. Codes
        ''' therefore pass through without conversion to a .NET integer type, and their length is
        ''' not limited by Int32 or Int64.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        ''' <summary>
        ''' Read alongside CodigoErrorRegistro. It is plain text with no paired flag, so a missing
        ''' element leaves it Nothing.
        ''' </summary>
        Private descripcionErrorRegistroField As String
        
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set
                Me.timestampEstadoCuadreField = value
            End Set
        End Property
        
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property
        
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class DatosDescuadreContraparteType
        
        ''' <summary>
        ''' All five totals are strings holding the figures exactly as they appear in the XML. Any
        ''' comparison against the invoice's own amounts has to parse them first. XML decimals use a
        ''' period, so invariant-culture parsing avoids misreading them under other locales.
        ''' </summary>
        Private sumBaseImponibleISPField As String
        
        Private sumBaseImponibleField As String
        
        Private sumCuotaField As String
        
        Private sumCuotaRecargoEquivalenciaField As String
        
        Private importeTotalField As String
        
        Public Property SumBaseImponibleISP() As String
            Get
                Return Me.sumBaseImponibleISPField
            End Get
            Set
                Me.sumBaseImponibleISPField = value
            End Set
        End Property
        
        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set
                Me.sumBaseImponibleField = value
            End Set
        End Property
        
        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set
                Me.sumCuotaField = value
            End Set
        End Property
        
        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set
                Me.sumCuotaRecargoEquivalenciaField = value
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaEmitidasType
        
        ''' <summary>
        ''' One issued-invoice record in a consultation response. The properties appear in the XML
        ''' in the order IDFactura, DatosFacturaEmitida, DatosPresentacion, EstadoFactura,
        ''' DatosDescuadreContraparte. Each is a reference that is Nothing when its element is
        ''' absent.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType
        
        ''' <summary>
        ''' Uses FacturaRespuestaExpedidaType, whose Specified flags and breakdown choice are
        ''' described above.
        ''' </summary>
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' Mismatch totals of the counterpart, as string amounts. This property is Nothing whenever
        ''' the element is not in the record.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set
                Me.datosFacturaEmitidaField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
        
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaType
        
        ''' <summary>
        ''' Unlike IDFacturaExpedidaBCType further down, this identifier also carries
        ''' NumSerieFacturaEmisorResumenFin. The two are separate classes, so one cannot be assigned
        ''' where the other is expected, even though they share their other three members.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Optional. Leaving it Nothing omits the element, and it is written between
        ''' NumSerieFacturaEmisor and FechaExpedicionFacturaEmisor because of declaration order.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        ''' <summary>
        ''' Held as text, so the serializer neither formats nor checks the date. Callers must supply
        ''' it in the form the schema requires.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap"& _ 
        "licaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Belongs to an anonymous schema type, so it has no xsi:type name of its own and is
        ''' written only as the content of IDEmisorFactura.
        ''' </summary>
        Private nIFField As String
        
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroInmueblesAdicionalesType
        
        ''' <summary>
        ''' Identifies one issued invoice by issuer NIF, series number and issue date. It carries no
        ''' pagination key, unlike the payments and collections filters below.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCType
        
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' Text date, handled the same way as in IDFacturaExpedidaType.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap"& _ 
        "licaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' This class is separate from IDFacturaExpedidaTypeIDEmisorFactura despite having the same
        ''' shape. Each anonymous schema type gets its own class, so instances cannot be swapped
        ''' between the two identifiers.
        ''' </summary>
        Private nIFField As String
        
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroPagosType
        
        ''' <summary>
        ''' The payments filter is keyed by an identifier whose issuer can be given either by NIF or
        ''' by IDOtro, as decided by the Item choice in
        ''' IDFacturaRecibidaNombreBCTypeIDEmisorFactura.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' A Double pagination key, written only when ClavePaginacionSpecified is True. Leaving the
        ''' flag False sends no key at all, even though the field then holds 0.
        ''' </summary>
        Private clavePaginacionField As Double
        
        Private clavePaginacionFieldSpecified As Boolean
        
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because of XmlIgnore, the flag itself never appears in the XML, and reading sets it to
        ''' True only when a ClavePaginacion element was present.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaNombreBCType
        
        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' Series number and date, both kept as text, follow the issuer element in declaration
        ''' order.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/ap"& _ 
        "licaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' Written before the Item choice because of declaration order, and omitted when Nothing.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Choice between IDOtro and NIF. A String value is written as NIF, an IDOtroType as
        ''' IDOtro, and a value of any other type fails at serialization. After reading, Item holds
        ''' a String only if the NIF element was present, so TypeOf decides which branch applies.
        ''' </summary>
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosType
        
        ''' <summary>
        ''' Same shape as LRFiltroPagosType, but keyed by IDFacturaExpedidaBCType, whose issuer
        ''' carries only a NIF.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Same rule as the payments filter: the key is sent only when ClavePaginacionSpecified is
        ''' True.
        ''' </summary>
        Private clavePaginacionField As Double
        
        Private clavePaginacionFieldSpecified As Boolean
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class CabeceraConsultaSii
        
        ''' <summary>
        ''' The header sits on ConsultaInformacion, so it is inherited by every query and response
        ''' type listed there. SerializableAttribute lets runtime formatters copy these private
        ''' fields as well.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType
        
        Private titularField As PersonaFisicaJuridicaUnicaESType
        
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Partial Public Class ConsultaInformacion
        
        ''' <summary>
        ''' Root of the query and response hierarchy. The XmlInclude list on the class lets a
        ''' serializer built for this base type read and write each listed derived type, marking it
        ''' with xsi:type. A subclass missing from that list fails when serialized through a
        ''' ConsultaInformacion reference. Cabecera is written before every derived member.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii
        
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion
        
        ''' <summary>
        ''' After the inherited Cabecera, a payments response writes IDFactura, then
        ''' IndicadorPaginacion, then ResultadoConsulta. The XmlInclude for
        ''' RespuestaConsultaPagosType lets that subclass be serialized through a reference of this
        ''' type.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' Read together with ClavePaginacion in RespuestaConsultaPagosType when the result spans
        ''' more than one reply.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        Private resultadoConsultaField As ResultadoConsultaType
        
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/a"& _ 
        "eat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType
        
        ''' <summary>
        ''' Serialized as repeated RegistroRespuestaConsultaPagos elements directly inside the
        ''' response, with no wrapper, because XmlElementAttribute is used instead of XmlArray. An
        ''' empty or Nothing array writes no elements, and a reply with none of them leaves the
        ''' property Nothing.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
        
        ''' <summary>
        ''' Has the same Double type and Specified pattern as LRFiltroPagosType.ClavePaginacion, so
        ''' a value read here can be assigned there directly. The filter's flag must then also be
        ''' set to True, or the key is not sent.
        ''' </summary>
        Private clavePaginacionField As Double
        
        Private clavePaginacionFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' After reading, this is True only if the reply contained a ClavePaginacion element, so a
        ''' False value means there is no key to carry forward.
        ''' </summary>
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
    
End Namespace
