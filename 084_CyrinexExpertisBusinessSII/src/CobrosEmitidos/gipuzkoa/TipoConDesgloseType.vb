' Breakdown split by operation type. It is used when TipoDesglose.Item holds this class, and is
' then written as DesgloseTipoOperacion. Services go through TipoSinDesglosePrestacionType and
' goods through TipoSinDesgloseType, so the goods branch reuses the same type as the invoice-level
' breakdown.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class TipoConDesgloseType
    
    ''' <summary>
    ''' Either branch left Nothing is omitted from the XML.
    ''' </summary>
    Private prestacionServiciosField As TipoSinDesglosePrestacionType
    
    Private entregaField As TipoSinDesgloseType
    
    Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
        Get
            Return Me.prestacionServiciosField
        End Get
        Set
            Me.prestacionServiciosField = value
        End Set
    End Property
    
    Public Property Entrega() As TipoSinDesgloseType
        Get
            Return Me.entregaField
        End Get
        Set
            Me.entregaField = value
        End Set
    End Property
End Class

End Namespace
