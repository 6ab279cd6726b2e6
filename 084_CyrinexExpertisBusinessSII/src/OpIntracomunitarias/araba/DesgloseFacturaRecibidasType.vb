' Holds two arrays of VAT detail rows for a received invoice, one of DetalleIVARecibida2Type and
' one of DetalleIVARecibidaType. Each array is serialized as a wrapper element containing
' DetalleIVA items.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel


Namespace OpIntracomunitarias.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class DesgloseFacturaRecibidasType
        
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
        
        Private desgloseIVAField() As DetalleIVARecibidaType
        
        ''' <summary>
        ''' XmlArrayItem wraps the array in an InversionSujetoPasivo element with one DetalleIVA
        ''' child per entry. With IsNullable False, Nothing entries are skipped, and a Nothing array
        ''' omits the wrapper entirely. A two-entry array yields two DetalleIVA children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set(ByVal value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapping as above, but under DesgloseIVA. Both arrays share the item name
        ''' DetalleIVA, so only the wrapper element tells the two lists apart.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVARecibidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
    
End Namespace
