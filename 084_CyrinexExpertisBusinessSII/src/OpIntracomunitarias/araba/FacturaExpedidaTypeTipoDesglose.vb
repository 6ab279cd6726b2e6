' Carries the invoice breakdown as a single choice element. Item holds either a
' TipoSinDesgloseType, written as DesgloseFactura, or a TipoConDesgloseType, written as
' DesgloseTipoOperacion.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
    Partial Public Class FacturaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Typed Object because the serializer picks the element name from the runtime type of the
        ''' value. A value of any type other than the two mapped ones cannot be written.
        ''' </summary>
        Private itemField As Object

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>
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
