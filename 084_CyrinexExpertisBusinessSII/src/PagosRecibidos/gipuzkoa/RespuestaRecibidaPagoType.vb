' Result line stored in RespuestaLRPagosRecibidasType.RespuestaLinea: its
' IDFacturaRecibidaNombreBCType identifier, an EstadoRegistroType status and an error code with
' its description. Properties serialize as elements in declaration order, and string properties
' whose elements were absent stay Nothing after reading.
Imports System
Imports System.Xml.Serialization
Imports System.Xml
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports System.CodeDom.Compiler
Imports System.Web.Services

Namespace PagosRecibidos.gipuzkoa
    <System.SerializableAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute(), System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaPagoType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same EstadoRegistroType as RespuestaExpedidaCobroType, so a status check
        ''' written for one line kind applies unchanged to the other.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' The error code is an xsd:integer held as text; parse it before comparing numerically,
        ''' and expect Nothing when the response gives no code.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        ''' <summary>
        ''' DescripcionErrorRegistro has no DataType override, so it is written as ordinary string
        ''' content.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property
    End Class
End Namespace
