' Non-exempt block for supplies: the non-exempt operation type and an array of
' DetalleIVAEmitidaType lines, which include the equivalence surcharge. Because it is marked as an
' anonymous XML type, it is written inline under NoExenta.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class SujetaTypeNoExenta
    
    Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
    
    Private desgloseIVAField() As DetalleIVAEmitidaType
    
    Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
        Get
            Return Me.tipoNoExentaField
        End Get
        Set
            Me.tipoNoExentaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Each rate gets one DetalleIVA element. For example, lines at two different rates give two
    ''' DetalleIVA children in one DesgloseIVA wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
    Public Property DesgloseIVA() As DetalleIVAEmitidaType()
        Get
            Return Me.desgloseIVAField
        End Get
        Set
            Me.desgloseIVAField = value
        End Set
    End Property
End Class

End Namespace
