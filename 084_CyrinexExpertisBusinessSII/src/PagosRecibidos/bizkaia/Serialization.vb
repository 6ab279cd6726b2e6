' Defines the status block and three record shapes of a query response in the RespuestaConsultaLR
' namespace. Each record pairs a data part with a DatosPresentacion2Type and an EstadoFactura2Type
' status. RegistroRespuestaConsultaDetOperIntracomunitariasType also puts an IDFactura identifier
' ahead of them. RespuestaCobrosMetalicoType serves as the data part of both
' RegistroRespuestaConsultaCobrosMetalicoType and RegistroRespuestaConsultaAgenciasViajesType.
' Data passes only through the XmlSerializer: each nested object becomes a child element named
' after its property, in declaration order, and any Nothing property is left out. No class here
' validates its values or links one value to another.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia

    ''
    '' Estado de un registro en la respuesta de consulta de facturas.
    ''
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class EstadoFactura2Type

        ''' <summary>
        ''' Kept as a String, so the timestamp passes through unparsed; anything comparing or
        ''' sorting on it works on text, not on time values.
        ''' </summary>
        Private timestampUltimaModificacionField As String

        Private estadoRegistroField As EstadoRegistroSIIType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set(ByVal value As String)
                Me.timestampUltimaModificacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroSIIType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroSIIType)
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType integer maps the element to the schema integer type, while the .NET value stays
        ''' a String, free of the range limits of Integer or Long.
        ''' </summary>
        <XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Independent of CodigoErrorRegistro here: either one can be set or left Nothing on its
        ''' own.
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

    ''' <summary>
    ''' Groups a RespuestaCobrosMetalicoType data part, its DatosPresentacion2Type data and its
    ''' EstadoFactura2Type status into one response record, serialized as three child elements in
    ''' that order.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType

        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        ''' <summary>
        ''' The same DatosPresentacion2Type appears in all three records of this file, so
        ''' presentation data has one shape for every record kind.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' The status uses the shared EstadoFactura2Type, so its error code and description are
        ''' read the same way as for the other record kinds in this file.
        ''' </summary>
        Private estadoCobroMetalicoField As EstadoFactura2Type

        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosCobroMetalicoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class

    ''
    '' Datos del cobro en metálico en el registro de respuesta.
    ''
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaCobrosMetalicoType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' ImporteTotal is text, so the amount goes out exactly as the caller formatted it; no
        ''' decimal conversion or culture setting applies here.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Optional like every reference member here: when it is left Nothing, no EntidadSucedida
        ''' element is written.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Unlike the other two record kinds in this file, this one starts with an
    ''' IDFacturaComunitariaType identifier before the data, presentation and status parts, and it
    ''' names its status property EstadoFactura.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Carries Contraparte and the operation detail; the invoice identifier lives in IDFactura,
        ''' not in this data part.
        ''' </summary>
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoFacturaField As EstadoFactura2Type

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosDetOperIntracomunitariasField
            End Get
            Set(ByVal value As RespuestaDetOperIntracomunitariaType)
                Me.datosDetOperIntracomunitariasField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class

    ''
    '' Datos de las operaciones intracomunitarias en el registro de respuesta.
    ''
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaDetOperIntracomunitariaType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' OperacionIntracomunitariaType belongs to the SuministroInformacion namespace, so the
        ''' DetOperIntracomunitarias element sits in this type's namespace while its children sit in
        ''' the other.
        ''' </summary>
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same layout as RegistroRespuestaConsultaCobrosMetalicoType, including its
    ''' RespuestaCobrosMetalicoType data part; only the element names differ, DatosAgenciasViajes
    ''' and EstadoAgenciasViajes.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Because RespuestaCobrosMetalicoType is reused here, any change to that class changes the
        ''' XML of both record kinds.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoAgenciasViajesField As EstadoFactura2Type

        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosAgenciasViajesField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The status element name differs from the other records, so code that reads statuses
        ''' generically has to pick the property for each record type.
        ''' </summary>
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class

End Namespace
