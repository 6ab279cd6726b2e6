' Models one LRfacturasEmitidas record, pairing IDFactura with FacturaExpedida after the
' RegistroSii members.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRfacturasEmitidasType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Uses IDFacturaExpedidaType here, whereas LRBajaExpedidasType and the query filter use
    ''' IDFacturaExpedidaBCType.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType
    
    ''' <summary>
    ''' Invoice body as one FacturaExpedidaType object, written after IDFactura because of
    ''' declaration order.
    ''' </summary>
    Private facturaExpedidaField As FacturaExpedidaType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FacturaExpedida() As FacturaExpedidaType
        Get
            Return Me.facturaExpedidaField
        End Get
        Set
            Me.facturaExpedidaField = value
        End Set
    End Property
End Class
End Namespace
