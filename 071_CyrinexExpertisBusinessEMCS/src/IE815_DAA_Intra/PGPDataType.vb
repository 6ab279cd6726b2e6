' Models PGP data as an ordered list of base64-encoded byte arrays or arbitrary elements, kept in
' step with a parallel array that names each entry's element.
Option Compare Text
Option Explicit On

Imports System.Xml.Serialization

Namespace IE815_DAA_Intra

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#")>
    Partial Public Class PGPDataType

        Private itemsField() As Object

        Private itemsElementNameField() As ItemsChoiceType1

        ''' <summary>
        ''' PGPKeyID and PGPKeyPacket are both Byte arrays, so the runtime type cannot tell them
        ''' apart. The serializer reads the ItemsElementName entry at the same index to choose the
        ''' element name, so both arrays must have the same length and order.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("PGPKeyID", GetType(Byte()), DataType:="base64Binary"),
         System.Xml.Serialization.XmlElementAttribute("PGPKeyPacket", GetType(Byte()), DataType:="base64Binary"),
         System.Xml.Serialization.XmlAnyElementAttribute(),
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")>
        Public Property Items() As Object()
            Get
                Return Me.itemsField
            End Get
            Set(ByVal value As Object())
                Me.itemsField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this array from being written as XML of its own. It only drives the
        ''' element-name choice for Items, and it is filled in alongside Items during
        ''' deserialization.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ItemsElementName"),
         System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ItemsElementName() As ItemsChoiceType1()
            Get
                Return Me.itemsElementNameField
            End Get
            Set(ByVal value As ItemsChoiceType1())
                Me.itemsElementNameField = value
            End Set
        End Property

    End Class

End Namespace
