' Holds the non-exempt operation type and VAT lines of SujetaType. AnonymousType makes this the
' inline type of the NoExenta element, so no type name appears in the XML. Its lines use
' DetalleIVAEmitidaType, which adds the equivalence-surcharge rate and quota.
Option Compare Text
Imports System.Xml.Serialization
Namespace PagosRecibidos.gipuzkoa


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class SujetaTypeNoExenta

        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        ''' <summary>
        ''' Serialized as DesgloseIVA with one DetalleIVA child per entry. Because IsNullable is
        ''' False, Nothing entries are skipped instead of being written as nil elements.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVAEmitidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
End Namespace
