' Groups the subject part of a service-supply breakdown into exempt lines and a non-exempt block.
' Both members are references, so XmlSerializer writes whichever is not Nothing.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class SujetaPrestacionType

    ''' <summary>
    ''' Becomes an Exenta wrapper holding one DetalleExenta element per entry. A Nothing array omits
    ''' the wrapper, and Nothing entries are skipped because IsNullable is False.
    ''' </summary>
    Private exentaField() As DetalleExentaType

    Private noExentaField As SujetaPrestacionTypeNoExenta

    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
    Public Property Exenta() As DetalleExentaType()
        Get
            Return Me.exentaField
        End Get
        Set(ByVal value() As DetalleExentaType)
            Me.exentaField = value
        End Set
    End Property

    Public Property NoExenta() As SujetaPrestacionTypeNoExenta
        Get
            Return Me.noExentaField
        End Get
        Set(ByVal value As SujetaPrestacionTypeNoExenta)
            Me.noExentaField = value
        End Set
    End Property
End Class
End Namespace
