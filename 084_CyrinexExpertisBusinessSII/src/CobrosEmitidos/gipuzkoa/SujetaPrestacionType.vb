' Splits the subject part of a services breakdown into exempt lines and a non-exempt block. Exenta
' is an array written as DetalleExenta items, and NoExenta holds the VAT lines through
' SujetaPrestacionTypeNoExenta. Nothing here requires either part to be set.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class SujetaPrestacionType
    
    Private exentaField() As DetalleExentaType
    
    Private noExentaField As SujetaPrestacionTypeNoExenta
    
    ''' <summary>
    ''' For example, two DetalleExentaType entries produce an Exenta wrapper with two DetalleExenta
    ''' children. A null array omits the wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)>  _
    Public Property Exenta() As DetalleExentaType()
        Get
            Return Me.exentaField
        End Get
        Set
            Me.exentaField = value
        End Set
    End Property
    
    Public Property NoExenta() As SujetaPrestacionTypeNoExenta
        Get
            Return Me.noExentaField
        End Get
        Set
            Me.noExentaField = value
        End Set
    End Property
End Class

End Namespace
