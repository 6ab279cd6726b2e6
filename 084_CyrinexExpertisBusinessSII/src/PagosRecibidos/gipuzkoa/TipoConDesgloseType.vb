' Breaks an invoice down by operation type into a services part and a deliveries part. Placed in
' the Item of FacturaRespuestaInformadaProveedorTypeTipoDesglose, it is written as
' DesgloseTipoOperacion.
Option Compare Text
Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class TipoConDesgloseType

    ''' <summary>
    ''' Either part may be Nothing, and its element is then left out. Nothing in this class requires
    ''' at least one part to be set.
    ''' </summary>
    Private prestacionServiciosField As TipoSinDesglosePrestacionType

    Private entregaField As TipoSinDesgloseType

    Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
        Get
            Return Me.prestacionServiciosField
        End Get
        Set(ByVal value As TipoSinDesglosePrestacionType)
            Me.prestacionServiciosField = value
        End Set
    End Property

    Public Property Entrega() As TipoSinDesgloseType
        Get
            Return Me.entregaField
        End Get
        Set(ByVal value As TipoSinDesgloseType)
            Me.entregaField = value
        End Set
    End Property
End Class
End Namespace
