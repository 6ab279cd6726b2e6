' Non-exempt block for services: the non-exempt operation type plus an array of VAT lines of type
' DetalleIVAEmitidaPrestacionType. As an anonymous XML type, it is written inline under NoExenta
' with no type name of its own.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class SujetaPrestacionTypeNoExenta
    
    Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
    
    Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType
    
    Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
        Get
            Return Me.tipoNoExentaField
        End Get
        Set
            Me.tipoNoExentaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each entry is written as a DetalleIVA element inside a DesgloseIVA wrapper. An empty array
    ''' yields an empty wrapper, while null yields no wrapper at all.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
    Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
        Get
            Return Me.desgloseIVAField
        End Get
        Set
            Me.desgloseIVAField = value
        End Set
    End Property
End Class

End Namespace
