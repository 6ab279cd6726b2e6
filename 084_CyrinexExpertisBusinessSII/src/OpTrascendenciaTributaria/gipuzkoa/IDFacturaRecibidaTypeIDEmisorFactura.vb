' Holds one issuer identifier as an Object so XmlSerializer can map a schema choice between an NIF
' string and an IDOtroType. AnonymousType marks it as an unnamed inline type.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class IDFacturaRecibidaTypeIDEmisorFactura

        Private itemField As Object

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"
        ''' <summary>
        ''' A String in Item is written as NIF and an IDOtroType as IDOtro, and reading sets Item to
        ''' the matching type. Storing any other type makes serialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>
        Public Overloads Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal Value As Object)
                Me.itemField = Value
            End Set
        End Property
#End Region


    End Class
End Namespace
