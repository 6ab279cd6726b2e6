' Describes the non-exempt part of a service supply: the non-exempt operation type and its
' DetalleIVAEmitidaPrestacionType VAT lines. AnonymousType marks it as the inline type of the
' NoExenta element rather than a named schema type, so no type name is written.
Option Compare Text
Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class SujetaPrestacionTypeNoExenta

    ''' <summary>
    ''' This member has no Specified flag, so the serializer writes it without checking one.
    ''' </summary>
    Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

    ''' <summary>
    ''' Serialized as DesgloseIVA with one DetalleIVA child per line. A Nothing array omits the
    ''' whole block.
    ''' </summary>
    Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

    Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
        Get
            Return Me.tipoNoExentaField
        End Get
        Set(ByVal value As TipoOperacionSujetaNoExentaType)
            Me.tipoNoExentaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
    Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
        Get
            Return Me.desgloseIVAField
        End Get
        Set(ByVal value() As DetalleIVAEmitidaPrestacionType)
            Me.desgloseIVAField = value
        End Set
    End Property
End Class
End Namespace
