' Groups the handler delegate for Ie118V1 completion events with a two-letter enum from the lists
' schema namespace. It also holds three XML Signature enums, which IncludeInSchema False keeps out
' of exported schemas. Every member except the Item ones is written by name, so its XML text
' equals the identifier.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE118_CertRecep_Inter
    
    ''' <summary>
    ''' The handler signature is the raising object plus an Ie118V1CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Ie118V1CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie118V1CompletedEventArgs)
    
    ''' <summary>
    ''' E and S are emitted as the letters themselves. An unset field, holding integer 0, emits E.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi0/emcs/sw/listas.xsd")>  _
    Public Enum IndicadorExcesosFaltas
        
        E
        
        S
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=false)>  _
    Public Enum ItemsChoiceType
        
        ''' <summary>
        ''' Mapped to ##any:, the wildcard case. It is also integer 0, so it is the value of an
        ''' unset field.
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
    
    ''' <summary>
    ''' KeyName through X509Data are integers 1 to 7 in declaration order, each written under its
    ''' own name.
    ''' </summary>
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
