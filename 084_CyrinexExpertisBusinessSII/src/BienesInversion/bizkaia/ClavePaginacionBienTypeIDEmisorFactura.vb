' Describes the invoice issuer inside ClavePaginacionBienType: a name and one identifier that is
' either an NIF string or an IDOtroType. AnonymousType means the schema defines this type inline,
' so no type name of its own appears in the XML.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class ClavePaginacionBienTypeIDEmisorFactura
    Inherits Object
    
    Private nombreRazonField As String
    
    Private itemField As Object
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The runtime type of the value picks the element: a String is written as NIF and an
    ''' IDOtroType as IDOtro, while any other type makes serialization fail.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     Global.System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class
End Namespace
