' Splits a received invoice's VAT breakdown into two lists, one of reverse-charge lines and one of
' ordinary VAT lines. Each list is serialized as a wrapper element that holds repeated DetalleIVA
' children.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class DesgloseFacturaRecibidasType

    Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

    Private desgloseIVAField() As DetalleIVARecibidaType

    ''' <summary>
    ''' Both arrays use the same child name, DetalleIVA, so only the wrapper element name, which is
    ''' the property name, tells them apart in the XML. A Nothing array omits the wrapper, and null
    ''' entries are not written as nil elements.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
    Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
        Get
            Return Me.inversionSujetoPasivoField
        End Get
        Set(ByVal value As DetalleIVARecibida2Type())
            Me.inversionSujetoPasivoField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
    Public Property DesgloseIVA() As DetalleIVARecibidaType()
        Get
            Return Me.desgloseIVAField
        End Get
        Set(ByVal value As DetalleIVARecibidaType())
            Me.desgloseIVAField = value
        End Set
    End Property

End Class
End Namespace
