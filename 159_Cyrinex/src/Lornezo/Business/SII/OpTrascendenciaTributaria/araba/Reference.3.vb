' Two enumerations let XmlSerializer read and write fixed text values in the
' SuministroInformacion.xsd namespace: one for the schema version and one two-value flag.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.SII.OpTrascendenciaTributaria.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum VersionSiiType
        
        ''' <summary>
        ''' The XmlEnum attribute makes Item11 read and write as the text "1.1", which cannot be a
        ''' member name.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("1.1")>  _
        Item11
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Enum VariosDestinatariosType
        
        ''' <summary>
        ''' With no XmlEnum attribute, these members read and write as their own names, "S" and "N".
        ''' </summary>
        S
        
        N
    End Enum
End Namespace
