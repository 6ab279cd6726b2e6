' Holds the types for reading replies to collection and payment submissions.
' RespuestaCobrosPagosType carries the submission-level data: the CSV, presentation data, header
' and overall send status. RespuestaLRPagosRecibidasType adds one RespuestaLinea entry per payment
' line, and each line pairs an invoice identifier with its own registration status and optional
' error code and text. The header, holder and presentation types are mapped to the
' SuministroInformacion.xsd namespace while the reply types use RespuestaSuministro.xsd, so one
' reply nests elements from both namespaces. Every member is a plain stored value with no
' validation.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml
Imports System.Xml.Serialization

Namespace CobrosEmitidos.gipuzkoa

    <Serializable(), _
          DebuggerStepThrough(), _
          DesignerCategory("code"), _
          System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
          XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
          Partial Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Names the received invoice that this line's status applies to.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Holds the status of this single record, which is separate from the batch-level
        ''' EstadoEnvio in RespuestaCobrosPagosType.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Holds the error code as text. It stays Nothing when the reply line has no code.
        ''' </summary>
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
        ''' DataType "integer" declares the schema type xs:integer while the value stays a String.
        ''' Codes pass through as text, with no conversion to a .NET number in this class.
        ''' </summary>
        <XmlElement(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds the error description that goes with CodigoErrorRegistro. It is Nothing when the
        ''' line carries none.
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

    <Serializable(), _
      DebuggerStepThrough(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
      Partial Public Class RespuestaExpedidaCobroType

        ''' <summary>
        ''' Has the same shape as RespuestaRecibidaPagoType, but the line is tied to an
        ''' issued-invoice identifier, for collections rather than payments.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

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
        ''' Uses the same integer-as-String mapping as the payments line type, so both line types
        ''' expose error codes as text.
        ''' </summary>
        <XmlElement(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    <Serializable(), _
      DebuggerStepThrough(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
      Partial Public Class DatosPresentacionType

        ''' <summary>
        ''' Holds the NIF of whoever presented the submission, as a plain String with no format
        ''' check. This type sits in the SuministroInformacion.xsd namespace, not the reply
        ''' namespace.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' The timestamp is kept as a String, so its text is not parsed into a DateTime and any
        ''' format passes through unchanged.
        ''' </summary>
        Private timestampPresentacionField As String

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

    <Serializable(), _
      DebuggerStepThrough(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), _
      XmlInclude(GetType(RespuestaLRPagosRecibidasType)), _
      XmlInclude(GetType(RespuestaLRCobrosEmitidasType))> _
      Partial Public Class RespuestaCobrosPagosType

        ''' <summary>
        ''' XmlInclude on this class lets XmlSerializer accept xsi:type naming either listed
        ''' subclass wherever this base type is declared. The CSV is stored exactly as received.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Holds the presentation data, read through DatosPresentacionType in the
        ''' SuministroInformacion.xsd namespace.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Holds the header with the version and holder, in the same SuministroInformacion.xsd
        ''' namespace as DatosPresentacionType.
        ''' </summary>
        Private cabeceraField As CabeceraSiiCobrosPagos

        ''' <summary>
        ''' Holds the status of the whole submission. The per-line statuses live in the subclass's
        ''' RespuestaLinea array.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiCobrosPagos)
                Me.cabeceraField = value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    <Serializable(), _
      DebuggerStepThrough(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
      Partial Public Class CabeceraSiiCobrosPagos

        ''' <summary>
        ''' Holds the version identifier as a VersionSiiType, stored as deserialized.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Holds the holder identified by name and NIF, using PersonaFisicaJuridicaESType.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    <Serializable(), _
      DebuggerStepThrough(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
      Partial Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Holds the name or business name as a plain String. None of the three fields is checked
        ''' or normalized.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds the representative's NIF. It stays Nothing when the XML has no NIFRepresentante
        ''' element.
        ''' </summary>
        Private nIFRepresentanteField As String

        ''' <summary>
        ''' Holds the holder's own NIF as given in the XML, with no format or checksum test here.
        ''' </summary>
        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    <Serializable(), _
      DebuggerStepThrough(), _
      DesignerCategory("code"), _
      System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"), _
      XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
      Partial Public Class RespuestaLRPagosRecibidasType
        Inherits SII.CobrosEmitidos.gipuzkoa.RespuestaCobrosPagosType

        ''' <summary>
        ''' Inherits the submission-level members and adds this array of per-line results.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

        ''' <summary>
        ''' RespuestaLinea elements repeat directly under the reply without a wrapper, one array
        ''' entry each in document order. The property is Nothing when there are none.
        ''' </summary>
        <XmlElement("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(ByVal value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

End Namespace
