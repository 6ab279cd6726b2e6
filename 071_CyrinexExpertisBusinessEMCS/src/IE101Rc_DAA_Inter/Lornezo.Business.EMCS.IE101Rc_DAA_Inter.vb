' Declares the shapes XmlSerializer uses to read and write values in the lists schema namespace
' named on each enum: four enums and one event-handler delegate. The enums hold no logic. The XML
' text of each member is its XmlEnumAttribute string, or its own name where it has none. Its
' integer value comes only from its position in the declaration.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE101Rc_DAA_Inter
    ''' <summary>
    ''' Item1 is integer 0 but writes "1", and Item2 is 1 but writes "2". An unset field of this
    ''' type defaults to 0, so it serializes as "1".
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi0/emcs/sw/listas.xsd")> _
    Public Enum DiferidoTipo

        <System.Xml.Serialization.XmlEnumAttribute("1")> _
        Item1

        <System.Xml.Serialization.XmlEnumAttribute("2")> _
        Item2
    End Enum


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi0/emcs/sw/listas.xsd")> _
    Public Enum FlagTipo

        <System.Xml.Serialization.XmlEnumAttribute("0")> _
        Item0

        <System.Xml.Serialization.XmlEnumAttribute("1")> _
        Item1
    End Enum


    ''' <summary>
    ''' Handlers with this signature receive the raising object and an Ie101RcV1CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub Ie101RcV1CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie101RcV1CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi0/emcs/sw/listas.xsd")> _
    Public Enum TipoOrigenTipo

        <System.Xml.Serialization.XmlEnumAttribute("1")> _
        Item1

        <System.Xml.Serialization.XmlEnumAttribute("2")> _
        Item2
    End Enum


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi0/emcs/sw/listas.xsd")> _
    Public Enum UnidadTipo

        ''' <summary>
        ''' These members have no XmlEnumAttribute, so each is written under its own name, and
        ''' renaming one changes the XML text. KGM, for example, is integer 2 and is written as KGM.
        ''' </summary>
        LTR

        MIL

        KGM

        GJ
    End Enum


End Namespace
