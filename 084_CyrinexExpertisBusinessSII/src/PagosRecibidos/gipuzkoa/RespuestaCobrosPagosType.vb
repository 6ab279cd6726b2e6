' Base response type holding a CSV string, DatosPresentacionType data, the CabeceraSiiCobrosPagos
' header and an EstadoEnvioType status, each a plain read/write property. The XmlInclude
' attributes register RespuestaLRPagosRecibidasType and RespuestaLRCobrosEmitidasType, so an
' XmlSerializer built for this base type can read or write those subclasses, marking them with
' xsi:type. The subclasses' extra line arrays follow these four elements in the XML.
Namespace PagosRecibidos.gipuzkoa
    <System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"), System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRPagosRecibidasType)), System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRCobrosEmitidasType))> _
    Public Class RespuestaCobrosPagosType

        Private cSVField As String

        Private datosPresentacionField As DatosPresentacionType

        Private cabeceraField As CabeceraSiiCobrosPagos

        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' Property declaration order sets element order, CSV, DatosPresentacion, Cabecera,
        ''' EstadoEnvio, so moving properties changes the XML that a strict reader sees.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = Value
            End Set
        End Property

        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiCobrosPagos)
                Me.cabeceraField = Value
            End Set
        End Property

        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                Me.estadoEnvioField = Value
            End Set
        End Property
    End Class
End Namespace
