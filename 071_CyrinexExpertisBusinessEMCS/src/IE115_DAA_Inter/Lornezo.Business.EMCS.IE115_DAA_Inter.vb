' Mirrors the value sets of one message family. It holds enums in the lists schema namespace,
' whose XmlEnumAttribute text or member name is what XmlSerializer emits, and three XML Signature
' enums kept out of exported schemas. It also declares one completion-handler delegate. None of
' these types holds state or logic, so changing a member name or an XmlEnum string changes the XML
' produced and accepted.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE115_DAA_Inter
    ''' <summary>
    ''' Each member's digit text is one higher than its integer value: Item1 is 0 but writes "1".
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


    ''' <summary>
    ''' Here integer and text coincide: Item0 is 0 and writes "0", and Item1 is 1 and writes "1". An
    ''' unset field therefore writes "0".
    ''' </summary>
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
    ''' Handlers take the raising object and an Ie115V1CompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")> _
    Public Delegate Sub Ie115V1CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie115V1CompletedEventArgs)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=False)> _
    Public Enum ItemsChoiceType

        ''' <summary>
        ''' Renamed to ##any:, so it stands for wildcard-matched elements rather than for an element
        ''' literally called Item.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute("##any:")> _
        Item

        X509CRL

        X509Certificate

        X509IssuerSerial

        X509SKI

        X509SubjectName
    End Enum


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=False)> _
    Public Enum ItemsChoiceType1

        <System.Xml.Serialization.XmlEnumAttribute("##any:")> _
        Item

        PGPKeyID

        PGPKeyPacket
    End Enum


    ''' <summary>
    ''' Eight members, numbered 0 to 7 in declaration order. All but Item serialize under their own
    ''' names; RetrievalMethod, for example, is integer 4 and text RetrievalMethod.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.w3.org/2000/09/xmldsig#", IncludeInSchema:=False)> _
    Public Enum ItemsChoiceType2

        <System.Xml.Serialization.XmlEnumAttribute("##any:")> _
        Item

        KeyName

        KeyValue

        MgmtData

        PGPData

        RetrievalMethod

        SPKIData

        X509Data
    End Enum

    ''' <summary>
    ''' Same pattern as DiferidoTipo: Item1 is integer 0 and writes "1", and Item2 is 1 and writes
    ''' "2".
    ''' </summary>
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

    ''' <summary>
    ''' Written by member name, so LTR is emitted as LTR. GJ, declared fourth, has integer value 3.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/ad" & _
        "uanas/es/aeat/dit/adu/adi0/emcs/sw/listas.xsd")> _
    Public Enum UnidadTipo

        LTR

        MIL

        KGM

        GJ
    End Enum

End Namespace
