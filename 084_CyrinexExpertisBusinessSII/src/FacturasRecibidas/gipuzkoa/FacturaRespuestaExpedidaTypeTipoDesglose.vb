' Holds the breakdown choice for an issued invoice: one of two element forms, chosen by the
' runtime type of Item.
Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose

    Private itemField As Object

    ''' <summary>
    ''' The serializer writes DesgloseFactura for a TipoSinDesgloseType and DesgloseTipoOperacion
    ''' for a TipoConDesgloseType, and maps each element back to its type on reading. Assigning any
    ''' other type to Item makes serialization fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
     System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property

End Class
End Namespace
