' Response records that XmlSerializer reads and writes in the RespuestaConsultaLR schema
' namespace. The five Registro... classes each pair a data block with a DatosPresentacion2Type and
' a state object, and all but RegistroRespuestaConsultaCobrosMetalicoType also hold an IDFactura
' key. RespuestaCobrosMetalicoType and RespuestaDetOperIntracomunitariaType are data blocks nested
' in two of those records. EstadoFacturaType is the state shared by the Emitidas and Recibidas
' records, and DatosDescuadreContraparteType is an extra block on those same two. Amounts,
' timestamps and error codes stay strings, so any parsing falls to the caller.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacturasEmitidas.araba
    
    ''' <summary>
    ''' Data block stored in RegistroRespuestaConsultaCobrosMetalicoType.DatosCobroMetalico; it
    ''' holds only references, so a member left Nothing is missing from the written XML and stays
    ''' Nothing after reading a message that lacks it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RespuestaCobrosMetalicoType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Kept as text rather than a number, so the amount keeps the exact decimal form of the
        ''' message, e.g. 1500.50 stays that string, and nothing here rounds, sums or validates it.
        ''' </summary>
        Private importeTotalField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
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
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record holding one DatosCobroMetalico entry; unlike the other Registro classes it has no
    ''' IDFactura key and names its state EstadoCobroMetalico, though that state uses the same
    ''' EstadoFactura2Type as the DetOperIntracomunitarias and Bienes records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType
        
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' With no XmlElement override the element takes the property name, so the XML reads
        ''' EstadoCobroMetalico, not EstadoFactura; renaming the property changes the element name.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type
        
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set
                ' The setter stores the caller's reference as given, so later changes to that
                ' object show up here too.
                Me.datosCobroMetalicoField = value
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
        
        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Data block stored in
    ''' RegistroRespuestaConsultaDetOperIntracomunitariasType.DatosDetOperIntracomunitarias: a
    ''' counterparty plus one OperacionIntracomunitariaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RespuestaDetOperIntracomunitariaType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' OperacionIntracomunitariaType belongs to the SuministroInformacion namespace, so the
        ''' DetOperIntracomunitarias element itself sits in this class's namespace while its
        ''' children use that one; despite the plural name it holds a single object, not a
        ''' collection.
        ''' </summary>
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record pairing an IDFacturaComunitariaType key with its DetOperIntracomunitarias data,
    ''' presentation data and EstadoFactura2Type state; the key's issuer can be a NIF string or an
    ''' IDOtroType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Typed as EstadoFactura2Type, not the EstadoFacturaType declared below that the Emitidas
        ''' and Recibidas records use.
        ''' </summary>
        Private estadoFacturaField As EstadoFactura2Type
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosDetOperIntracomunitariasField
            End Get
            Set
                Me.datosDetOperIntracomunitariasField = value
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
        
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same layout as the DetOperIntracomunitarias record, with the same key and state types, but
    ''' the data block is a BienDeInversionType from the SuministroInformacion namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RegistroRespuestaConsultaBienesType
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' The element name DatosBienInversion comes from this property; the type name
        ''' BienDeInversionType does not appear in the XML.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFactura2Type
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set
                Me.datosBienInversionField = value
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
        
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Record for the Recibidas list; it matches RegistroRespuestaConsultaEmitidasType except for
    ''' the IDFactura type and the data block's type and property name, and both use
    ''' EstadoFacturaType plus DatosDescuadreContraparteType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RegistroRespuestaConsultaRecibidasType
        
        ''' <summary>
        ''' Unlike IDFacturaComunitariaType, IDFacturaExpedidaBCType and
        ''' IDFacturaRecibidaNombreBCType, IDFacturaRecibidaType has a
        ''' NumSerieFacturaEmisorResumenFin member next to NumSerieFacturaEmisor.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' Nothing unless the message carries a DatosDescuadreContraparte element, so readers must
        ''' test for Nothing before reading its sums.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set
                Me.datosFacturaRecibidaField = value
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
    
    ''' <summary>
    ''' State block for the Emitidas and Recibidas records: an optional EstadoCuadre guarded by a
    ''' Specified flag, two timestamps, EstadoRegistro, and an error code with its description.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class EstadoFacturaType
        
        ''' <summary>
        ''' Written only when EstadoCuadreSpecified is True; after reading a message without
        ''' EstadoCuadre this keeps its default and the flag stays False, so test the flag, not this
        ''' value.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' Both timestamps are raw text with no parsing or time-zone handling here, so comparing
        ''' them needs parsing first; a plain string comparison only orders them correctly if both
        ''' share one fixed format.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        
        Private timestampUltimaModificacionField As String
        
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag from becoming an element; XmlSerializer ties it to EstadoCuadre
        ''' through the Specified suffix, so both names must change together.
        ''' </summary>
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
        
        ''' <summary>
        ''' The schema type is xs:integer but the value is held as a String, so a code of any length
        ''' fits without overflow and this class never checks that it holds digits.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Free text that accompanies CodigoErrorRegistro; nothing here keeps the two consistent,
        ''' so either can be set without the other.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Five sums kept as strings; this class neither adds them nor checks ImporteTotal against the
    ''' others, and any left Nothing is omitted when written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class DatosDescuadreContraparteType
        
        ''' <summary>
        ''' Each sum keeps the decimal text of the message, e.g. 100.00 stays that string, so code
        ''' comparing sums must parse them, and parsing with a culture whose decimal separator is a
        ''' comma would misread 100.00.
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
    
    ''' <summary>
    ''' Record for the Emitidas list, keyed by IDFacturaExpedidaType and carrying
    ''' FacturaRespuestaExpedidaType data; apart from those two types and the DatosFacturaEmitida
    ''' name it mirrors the Recibidas record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Serializable()>  _
    Public Class RegistroRespuestaConsultaEmitidasType
        
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Shares EstadoFacturaType with the Recibidas record, so changes to that class affect both
        ''' lists.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' Nothing when the message has no DatosDescuadreContraparte element; test before use.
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
                ' Stores the reference as given; a block set here and on a Recibidas record at
                ' once is one shared object.
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class
    
End Namespace
