' Pairs the identifier of an issued invoice with its full data as one supply entry in the
' SuministroLR namespace, extending RegistroSii.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
<Serializable(),
 XmlType(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
 GeneratedCode("System.Xml", "2.0.50727.8018"),
 DesignerCategory("code"),
 DebuggerStepThrough()>
Partial Public Class LRfacturasEmitidasType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaExpedidaType

    ''' <summary>
    ''' Holds both the shared FacturaType fields and the issued-invoice ones. Its optional elements
    ''' still depend on their own Specified flags being set.
    ''' </summary>
    Private facturaExpedidaField As FacturaExpedidaType

    ''' <remarks/>
    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaType)
            Me.iDFacturaField = value
        End Set
    End Property

    ''' <remarks/>
    Public Property FacturaExpedida() As FacturaExpedidaType
        Get
            Return Me.facturaExpedidaField
        End Get
        Set(ByVal value As FacturaExpedidaType)
            Me.facturaExpedidaField = value
        End Set
    End Property

End Class
End Namespace
