' Supplies an event-handler delegate and three enums bound to the XML Signature namespace. Each
' enum sets IncludeInSchema to False, so it is left out of any schema exported from these types.
' The members spell element names from that standard, and XmlSerializer writes each member's name
' as its XML text. The Item members are the exception, being renamed to ##any:.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE110_DAA_Cancel_Inter
    
    ''' <summary>
    ''' Handlers get the raising object and an Ie110V1CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Ie110V1CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie110V1CompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        ''' <summary>
        ''' The ##any: name ties Item to wildcard-matched elements rather than to one named element.
        ''' Giving it a plain name would change that mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        X509CRL
        
        X509Certificate
        
        X509IssuerSerial
        
        X509SKI
        
        X509SubjectName
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType1
        
        <System.Xml.Serialization.XmlEnumAttribute("##any:")>  _
        Item
        
        PGPKeyID
        
        PGPKeyPacket
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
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
