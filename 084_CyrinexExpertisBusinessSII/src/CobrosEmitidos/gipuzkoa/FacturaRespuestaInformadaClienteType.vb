' Extends FacturaRespuestaType with the breakdown, the accounting registration date and the
' payments reported for an invoice on the customer side. It appears in the base type's XmlInclude
' list, so XmlSerializer can read or write it wherever a FacturaRespuestaType is declared.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlType(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class FacturaRespuestaInformadaClienteType
    Inherits FacturaRespuestaType
    
    Private desgloseFacturaField As DesgloseFacturaRecibidasType
    
    Private fechaRegContableField As String
    
    ''' <summary>
    ''' Payments use FacturaARType, the same type the provider subtype uses for Cobros. A null value
    ''' omits the Pagos element entirely.
    ''' </summary>
    Private pagosField As FacturaARType
    
    Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
        Get
            Return Me.desgloseFacturaField
        End Get
        Set
            Me.desgloseFacturaField = value
        End Set
    End Property
    
    Public Property FechaRegContable() As String
        Get
            Return Me.fechaRegContableField
        End Get
        Set
            Me.fechaRegContableField = value
        End Set
    End Property
    
    Public Property Pagos() As FacturaARType
        Get
            Return Me.pagosField
        End Get
        Set
            Me.pagosField = value
        End Set
    End Property
End Class

End Namespace
