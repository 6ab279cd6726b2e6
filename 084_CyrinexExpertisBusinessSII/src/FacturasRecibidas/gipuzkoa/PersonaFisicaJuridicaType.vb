' Describes a party by name, representative identifier, and one identifier chosen between a NIF
' and an IDOtro structure. The received and issued response types use it for the counterparty.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class PersonaFisicaJuridicaType

    Private nombreRazonField As String

    Private nIFRepresentanteField As String

    Private itemField As Object

    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set(ByVal value As String)
            Me.nombreRazonField = value
        End Set
    End Property

    Public Property NIFRepresentante() As String
        Get
            Return Me.nIFRepresentanteField
        End Get
        Set(ByVal value As String)
            Me.nIFRepresentanteField = value
        End Set
    End Property

    ''' <summary>
    ''' A String in Item is written as a NIF element and an IDOtroType as an IDOtro element, and
    ''' reading sets Item from whichever element appears. Any other type makes serialization fail,
    ''' and Nothing writes neither element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property

End Class
End Namespace
