' Wraps the invoice breakdown as an XML choice. Item holds either a per-operation-type breakdown
' or a whole-invoice breakdown, and its runtime type picks the element name.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

    Private itemField As Object

    ''' <summary>
    ''' A TipoConDesgloseType value is written as DesgloseTipoOperacion and a TipoSinDesgloseType
    ''' value as DesgloseFactura. Any other type makes XmlSerializer throw, and Nothing writes no
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
     System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set(ByVal value As Object)
            Me.itemField = value
        End Set
    End Property
End Class
End Namespace
