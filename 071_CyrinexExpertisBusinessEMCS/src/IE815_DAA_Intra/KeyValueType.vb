' Models an element whose content is one of two known child elements or any other element, plus
' the loose text around it, for XmlSerializer to read and write.
Option Compare Text
Option Explicit On

Imports System.Xml.Serialization

Namespace IE815_DAA_Intra

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#")>
    Partial Public Class KeyValueType

        Private itemField As Object

        Private textField() As String

        ''' <summary>
        ''' The serializer picks the element name from the runtime type. A DSAKeyValueType object is
        ''' written as DSAKeyValue and an RSAKeyValueType object as RSAKeyValue. Any other child
        ''' element read from XML is stored here as an XmlElement.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DSAKeyValue", GetType(DSAKeyValueType)),
         System.Xml.Serialization.XmlElementAttribute("RSAKeyValue", GetType(RSAKeyValueType)),
         System.Xml.Serialization.XmlAnyElementAttribute()>
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property

        ''' <summary>
        ''' Collects the element's text nodes as separate strings. Text split by a child element
        ''' therefore arrives as more than one entry.
        ''' </summary>
        <System.Xml.Serialization.XmlTextAttribute()>
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set(ByVal value As String())
                Me.textField = value
            End Set
        End Property

    End Class

End Namespace
