' Wraps the breakdown choice of an invoice in a single Item and has no named schema type of its
' own. XmlSerializer writes Item as DesgloseFactura when it holds a TipoSinDesgloseType and as
' DesgloseTipoOperacion when it holds a TipoConDesgloseType, and on read the element name selects
' the type to build.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace Global.Cyrinex.Lornezo.Business.SII.FacturasRecibidas.gipuzkoa
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd", AnonymousType:=True)>  _
    Partial Public Class FacturaExpedidaTypeTipoDesglose

        Private itemField As Object

        ''' <summary>
        ''' Any other runtime type makes serialization fail, and Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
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
