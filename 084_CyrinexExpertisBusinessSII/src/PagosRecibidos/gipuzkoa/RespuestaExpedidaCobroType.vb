' Result line for a single record in a response: its IDFacturaExpedidaBCType identifier, an
' EstadoRegistroType status, and an error code and description, each a plain property. It has the
' same shape as RespuestaRecibidaPagoType apart from the identifier type. The two share no base
' class, so code handling both line kinds must treat them separately.
Imports System
Imports System.Xml.Serialization
Imports System.Xml
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.CodeDom.Compiler
Imports System.Web.Services

Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(), _
System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
System.Diagnostics.DebuggerStepThroughAttribute(), _
System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
Public Class RespuestaExpedidaCobroType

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
    ''' DataType integer maps xsd:integer onto a String, so the code arrives as text and stays
    ''' Nothing when the element is absent; Integer.Parse on it would throw in that case.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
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
End Namespace
