' Carries the handler delegate for Ie113V1 completion events and three enums in the XML Signature
' namespace. IncludeInSchema is False on each enum, so schema export skips them. Members without
' XmlEnumAttribute are read and written under their own names, which match element names of that
' standard. Only the Item members map to the special name ##any:.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE113_DAA_CambioDest_Inter
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Delegate Sub Ie113V1CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie113V1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        ''' <summary>
        ''' Item serializes as ##any:, which marks the wildcard case rather than a named element. It
        ''' is integer 0, so an unset value lands here.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        X509CRL
        
        X509Certificate
        
        X509IssuerSerial
        
        X509SKI
        
        X509SubjectName
    End Enum
    
    ''' <summary>
    ''' Declaration order sets the integers (Item 0, PGPKeyID 1, PGPKeyPacket 2) but not the XML
    ''' text. Reordering matters only to code that stores or casts the numbers.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType1
        
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        PGPKeyID
        
        PGPKeyPacket
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType2
        
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        KeyName
        
        KeyValue
        
        MgmtData
        
        PGPData
        
        RetrievalMethod
        
        SPKIData
        
        X509Data
    End Enum
    
End Namespace
