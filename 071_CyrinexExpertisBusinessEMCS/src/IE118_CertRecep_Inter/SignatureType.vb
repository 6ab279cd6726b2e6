Imports System.Xml.Serialization

' The XML signature (http://www.w3.org/2000/09/xmldsig#) of this message namespace: the Signature
' element its message carries (the EMCS screens fill it before sending) and the key values of its
' KeyValue element.
Namespace IE118_CertRecep_Inter

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class CanonicalizationMethodType
        <XmlText(), XmlAnyElement()> Public Property Any As System.Xml.XmlNode()
        <XmlAttribute(DataType:="anyURI")> Public Property Algorithm As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class SignatureMethodType
        <XmlElement(DataType:="integer")> Public Property HMACOutputLength As String
        <XmlText(), XmlAnyElement()> Public Property Any As System.Xml.XmlNode()
        <XmlAttribute(DataType:="anyURI")> Public Property Algorithm As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class ReferenceType
        <XmlArrayItem("Transform", IsNullable:=False)> Public Property Transforms As TransformType()
        Public Property DigestMethod As DigestMethodType
        <XmlElement(DataType:="base64Binary")> Public Property DigestValue As Byte()
        <XmlAttribute(DataType:="ID")> Public Property Id As String
        <XmlAttribute(DataType:="anyURI")> Public Property URI As String
        <XmlAttribute(DataType:="anyURI")> Public Property Type As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class TransformType
        <XmlAnyElement(), XmlElement("XPath", GetType(String))> Public Property Items As Object()
        <XmlText()> Public Property Text As String()
        <XmlAttribute(DataType:="anyURI")> Public Property Algorithm As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class DigestMethodType
        <XmlText(), XmlAnyElement()> Public Property Any As System.Xml.XmlNode()
        <XmlAttribute(DataType:="anyURI")> Public Property Algorithm As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class SignatureValueType
        <XmlText(DataType:="base64Binary")> Public Property Value As Byte()
        <XmlAttribute(DataType:="ID")> Public Property Id As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class KeyInfoType
        <XmlAnyElement()> Public Property Items As System.Xml.XmlElement()
        <XmlText()> Public Property Text As String()
        <XmlAttribute(DataType:="ID")> Public Property Id As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class ObjectType
        <XmlText(), XmlAnyElement()> Public Property Any As System.Xml.XmlNode()
        <XmlAttribute(DataType:="ID")> Public Property Id As String
        <XmlAttribute()> Public Property MimeType As String
        <XmlAttribute(DataType:="anyURI")> Public Property Encoding As String
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class RSAKeyValueType
        <XmlElement(DataType:="base64Binary")> Public Property Modulus As Byte()
        <XmlElement(DataType:="base64Binary")> Public Property Exponent As Byte()
    End Class

    <Serializable(), XmlType([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>
    Public Class DSAKeyValueType
        <XmlElement(DataType:="base64Binary")> Public Property P As Byte()
        <XmlElement(DataType:="base64Binary")> Public Property Q As Byte()
        <XmlElement(DataType:="base64Binary")> Public Property G As Byte()
        <XmlElement(DataType:="base64Binary")> Public Property Y As Byte()
        <XmlElement(DataType:="base64Binary")> Public Property J As Byte()
        <XmlElement(DataType:="base64Binary")> Public Property Seed As Byte()
        <XmlElement(DataType:="base64Binary")> Public Property PgenCounter As Byte()
    End Class

End Namespace
