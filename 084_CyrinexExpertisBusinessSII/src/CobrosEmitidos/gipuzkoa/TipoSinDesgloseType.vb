' Subject and non-subject breakdown for goods or for a whole invoice. It is written as
' DesgloseFactura when placed directly in TipoDesglose.Item, and as Entrega inside
' TipoConDesgloseType.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class TipoSinDesgloseType
    
    ''' <summary>
    ''' The subject part uses SujetaType, whose non-exempt VAT lines carry the equivalence
    ''' surcharge. A null part is omitted on write.
    ''' </summary>
    Private sujetaField As SujetaType
    
    Private noSujetaField As NoSujetaType
    
    Public Property Sujeta() As SujetaType
        Get
            Return Me.sujetaField
        End Get
        Set
            Me.sujetaField = value
        End Set
    End Property
    
    Public Property NoSujeta() As NoSujetaType
        Get
            Return Me.noSujetaField
        End Get
        Set
            Me.noSujetaField = value
        End Set
    End Property
End Class

End Namespace
