' Represents the cancellation of an issued invoice in the SuministroLR namespace. It names the
' invoice through IDFactura and carries an optional free-text RefExterna, on top of what it
' inherits from RegistroSii.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Representa la baja de la factura expedida
    ''' </summary>
    <Serializable(),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     XmlType(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     DesignerCategory("code"),
     DebuggerStepThrough()>
    Partial Public Class LRBajaExpedidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Uses IDFacturaExpedidaBCType rather than the IDFacturaExpedidaType used by
        ''' LRfacturasEmitidasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private refExternaField As String

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                ' Value and value name the same parameter, because Visual Basic identifiers are
                ' case-insensitive.
                Me.iDFacturaField = Value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class

End Namespace
