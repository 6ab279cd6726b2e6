' Maps two register entries of the SuministroLR.xsd namespace onto XmlSerializer classes: one
' pairs an issued-invoice identifier with the full FacturaExpedidaType data, and the other carries
' only an identifier and an external reference. Both derive from RegistroSii, so any public
' members of that base are serialized ahead of their own elements.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia


''' <summary>
''' The invoice data comes from the SuministroInformacion namespace while this wrapper sits in
''' SuministroLR, so the nested elements keep their own namespace when written.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRfacturasEmitidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaExpedidaType
    
    Private facturaExpedidaField As FacturaExpedidaType
    
    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
			Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property FacturaExpedida() As FacturaExpedidaType
        Get
            Return Me.facturaExpedidaField
        End Get
        Set
			Me.facturaExpedidaField = value
        End Set
    End Property
End Class

''' <summary>
''' The cancellation entry holds no invoice body, only its identifier, which uses a different
''' identifier type from the one in the issued-invoice entry.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaExpedidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    ''' <summary>
    ''' Nothing omits the element from the output, and an empty string writes an empty element.
    ''' </summary>
    Private refExternaField As String
    
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
			Me.iDFacturaField = value
        End Set
    End Property
    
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
