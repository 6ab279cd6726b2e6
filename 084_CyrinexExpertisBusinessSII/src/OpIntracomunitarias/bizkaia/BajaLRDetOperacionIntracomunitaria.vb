' Defines an XML-serializable class in the Bizkaia SII namespace that describes a request to
' cancel intra-community operation records. It inherits its other content from
' SuministroInformacionBaja and adds a list of records to cancel. XmlSerializer writes those
' records from this property and fills it back from them.
Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia

    ''' <remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")> _
    Public Class BajaLRDetOperacionIntracomunitaria
        Inherits SuministroInformacionBaja

        ''' <summary>
        ''' Each record to cancel becomes its own RegistroLRBajaDetOperacionIntracomunitaria
        ''' element, with no wrapping element. An array left Nothing writes no record elements at
        ''' all.
        ''' </summary>
        Private registroLRBajaDetOperacionIntracomunitariaField() As LRBajaOperacionIntracomunitariaType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaDetOperacionIntracomunitaria")> _
        Public Property RegistroLRBajaDetOperacionIntracomunitaria() As LRBajaOperacionIntracomunitariaType()
            Get
                ' Returns the stored array itself, not a copy, so a caller editing its elements
                ' changes what gets serialized.
                Return Me.registroLRBajaDetOperacionIntracomunitariaField
            End Get
            Set(ByVal value As LRBajaOperacionIntracomunitariaType())
                ' Keeps the caller's array reference, so later edits to that array show up in the
                ' output.
                Me.registroLRBajaDetOperacionIntracomunitariaField = value
            End Set
        End Property
    End Class

End Namespace
