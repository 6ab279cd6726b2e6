' Holds one client-reported invoice record from a Gipuzkoa SII query response, shaped for
' XmlSerializer under the RespuestaConsultaLR.xsd namespace. It extends FacturaRespuestaType with
' an invoice breakdown, an accounting registration date and a payments block, each kept in a
' private backing field behind a plain read/write property.
Imports System.Xml.Serialization

Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Partial Public Class FacturaRespuestaInformadaClienteType
    Inherits FacturaRespuestaType

    ''' <summary>
    ''' Invoice as reported by a client. Compared with FacturaRespuestaRecibidaType it has no
    ''' Contraparte and no CuotaDeducible. The serializer writes the inherited members before these
    ''' three.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType

    Private fechaRegContableField As String

    Private pagosField As FacturaARType

    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
            Return Me.desgloseFacturaField
        End Get
        Set(ByVal value As DesgloseFacturaRecibidasType)
            Me.desgloseFacturaField = value
        End Set
    End Property

    ''' <summary>
    ''' The date is kept as text with no parsing or format check, so it is serialized exactly as
    ''' set.
    ''' </summary>
    Public Property FechaRegContable() As String
        Get
            Return Me.fechaRegContableField
        End Get
        Set(ByVal value As String)
            Me.fechaRegContableField = value
        End Set
    End Property

    ''' <summary>
    ''' The setters do no validation; Nothing is simply stored, and XmlSerializer then leaves out
    ''' that element.
    ''' </summary>
    Public Property Pagos() As FacturaARType
        Get
            Return Me.pagosField
        End Get
        Set(ByVal value As FacturaARType)
            Me.pagosField = value
        End Set
    End Property

End Class
End Namespace
