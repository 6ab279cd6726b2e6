' Models one LRBajaExpedidas record: an invoice identifier plus an external reference, appended
' after the RegistroSii members.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaExpedidasType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Same type as RespuestaConsultaFacturaCobrosType.IDFactura and the LRFiltroEmitidasType
    ''' paging key, so those values can be assigned here directly.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    ''' <summary>
    ''' Text set by the caller, written verbatim as a string element and not validated here.
    ''' </summary>
    Private refExternaField As String
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
            Me.refExternaField = value
        End Set
    End Property
End Class
End Namespace
