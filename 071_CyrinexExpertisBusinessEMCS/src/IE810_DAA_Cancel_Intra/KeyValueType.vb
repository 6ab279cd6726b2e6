' XmlSerializer maps the XML-Signature KeyValue element with this class: one child that becomes an
' RSAKeyValueType, a DSAKeyValueType or a raw element, plus any text nodes around it. It only
' carries data. Callers choose which child is written by the object they assign to Item.
Imports System.Xml.Serialization

Namespace IE810_DAA_Cancel_Intra

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     Global.System.SerializableAttribute(),  _
     Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
     Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#"),  _
     Global.Microsoft.VisualBasic.CompilerServices.OptionText()> _
    Public Class KeyValueType
        
        Private itemField As Object
        
        Private textField() As String
        
        ''' <summary>
        ''' On reading, RSAKeyValue and DSAKeyValue children become typed objects, and any other
        ''' element is kept by XmlAnyElement as an XmlElement. On writing, the runtime type of Item
        ''' picks the element name. Item holds one object, not an array.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlAnyElementAttribute(),  _
         Global.System.Xml.Serialization.XmlElementAttribute("RSAKeyValue", GetType(RSAKeyValueType)),  _
         Global.System.Xml.Serialization.XmlElementAttribute("DSAKeyValue", GetType(DSAKeyValueType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlText on a String array collects the mixed-content text nodes as separate entries. It
        ''' is Nothing when the element has no text.
        ''' </summary>
        <Global.System.Xml.Serialization.XmlTextAttribute()>  _
        Public Property Text() As String()
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property
    End Class

End Namespace
