' Goods counterpart of SujetaPrestacionType, holding exempt lines as an array and a non-exempt
' block. It differs only in using SujetaTypeNoExenta, whose VAT lines carry the surcharge fields.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class SujetaType
    
    Private exentaField() As DetalleExentaType
    
    Private noExentaField As SujetaTypeNoExenta
    
    ''' <summary>
    ''' A null array omits the Exenta wrapper. Otherwise each entry becomes a DetalleExenta child.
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
    
    ''' <summary>
    ''' Both parts may be set at once. Nothing here enforces a choice between them.
    ''' </summary>
    Public Property NoExenta() As SujetaTypeNoExenta
        Get
            Return Me.noExentaField
        End Get
        Set
            Me.noExentaField = value
        End Set
    End Property
End Class

End Namespace
