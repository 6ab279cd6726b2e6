' Declares one completion-handler delegate, which takes the raising object and an
' Ie118RcV1CompletedEventArgs. It also declares one two-member enum in the lists schema namespace.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE118Rc_CertRecep_Inter
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Ie118RcV1CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie118RcV1CompletedEventArgs)
    
    ''' <summary>
    ''' With no XmlEnumAttribute, members E and S serialize as the letters E and S, while their
    ''' integers are 0 and 1.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi0/emcs/sw/listas.xsd")>  _
    Public Enum IndicadorExcesosFaltas
        
        E
        
        S
    End Enum
    
End Namespace
