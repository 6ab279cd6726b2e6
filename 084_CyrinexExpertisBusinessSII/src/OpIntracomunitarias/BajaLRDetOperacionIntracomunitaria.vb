' Wraps an array of LRBajaOperacionIntracomunitariaType records for XmlSerializer, on top of the
' members inherited from SuministroInformacionBaja; the serializer writes the inherited members
' before the array.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias

''' <summary>
''' AnonymousType:=true binds the class to an unnamed schema type in the given namespace, so no type
''' name of its own appears in the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
System.SerializableAttribute(),  _
System.Diagnostics.DebuggerStepThroughAttribute(),  _
System.ComponentModel.DesignerCategoryAttribute("code"),  _
System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic" & _
       "aciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Public Class BajaLRDetOperacionIntracomunitaria
    Inherits SuministroInformacionBaja

    ''' <summary>
    ''' When this is Nothing, no record elements are written.
    ''' </summary>
    Private registroLRBajaDetOperacionIntracomunitariaField() As LRBajaOperacionIntracomunitariaType

    '''<comentarios/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaDetOperacionIntracomunitaria")> _
    Public Property RegistroLRBajaDetOperacionIntracomunitaria() As LRBajaOperacionIntracomunitariaType()
        Get
            Return Me.registroLRBajaDetOperacionIntracomunitariaField
        End Get
        Set(ByVal value As LRBajaOperacionIntracomunitariaType())
            Me.registroLRBajaDetOperacionIntracomunitariaField = Value
        End Set
    End Property
End Class


End Namespace
