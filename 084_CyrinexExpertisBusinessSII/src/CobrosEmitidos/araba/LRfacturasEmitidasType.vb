' Holds one record of the issued-invoices list for XML serialization under the Araba SuministroLR
' schema namespace, extending RegistroSii with two child elements. The serializer reads and writes
' the invoice identifier and the invoice body through the two public properties, which keep their
' values in private fields without checks.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018")>
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' The class in this file is LRfacturasEmitidasType. Its IDFactura is an
        ''' IDFacturaExpedidaType, not the IDFacturaExpedidaBCType used by LRBajaExpedidasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' Backing store for FacturaExpedida; it stays Nothing until the property is set.
        ''' </summary>
        Private facturaExpedidaField As FacturaExpedidaType

#Region " Constructores "

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to create instances while
        ''' deserializing.
        ''' </summary>
        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaType)
                ' Assigns without validation, so Nothing or a shared instance is stored exactly as
                ' given.
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                ' Nothing leaves the element out.
                Return Me.facturaExpedidaField
            End Get
            Set(value As FacturaExpedidaType)
                Me.facturaExpedidaField = value
            End Set
        End Property

    End Class
End Namespace
