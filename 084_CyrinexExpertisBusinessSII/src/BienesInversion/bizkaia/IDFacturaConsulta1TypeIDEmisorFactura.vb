' Holds the issuer for IDFacturaConsulta1Type: a NombreRazon string and one identifier chosen
' between NIF and IDOtro. Because it is anonymous, it maps to an inline schema type and carries no
' type name in the XML.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaConsulta1TypeIDEmisorFactura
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
    ''' Assign a String to get an NIF element, or an IDOtroType to get IDOtro. On reading, the
    ''' element name decides which type is stored here, so callers must test the type before
    ''' casting.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
     Global.System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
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
