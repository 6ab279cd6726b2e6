' Declares the serialization types used by the SOAP client for the Ie801RcV32 operation. It
' provides a callback signature for the operation's asynchronous call and two enumerations whose
' members are written to XML as the numeric strings in their XmlEnum attributes. Both enums share
' one XML namespace, so the serializer matches them against that schema's code lists rather than
' by member name.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Handlers with this signature receive the sender and an event-args object for a finished
''' asynchronous Ie801RcV32 call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
Public Delegate Sub Ie801RcV32CompletedEventHandler(ByVal sender As Object, ByVal e As Ie801RcV32CompletedEventArgs)

''' <summary>
''' Item1 is written as "1" and Item2 as "2". Reading any other text for this element makes
''' XmlSerializer throw instead of picking a default member.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
    "dit/adu/adi1/emcssw/tclV32.xsd")>  _
Public Enum OriginTypeCode
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
End Enum

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
    "dit/adu/adi1/emcssw/tclV32.xsd")>  _
Public Enum TransportArrangement
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("1")>  _
    Item1
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("2")>  _
    Item2
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("3")>  _
    Item3
    
    '''<remarks/>
    <System.Xml.Serialization.XmlEnumAttribute("4")>  _
    Item4
End Enum
