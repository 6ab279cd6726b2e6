' Holds the issuer part of an issued-invoice key as a single string for XmlSerializer.
' AnonymousType:=True maps the class to a type defined inline inside its parent element, not a
' named schema type, so it is reached only through that parent. Option Compare Text changes
' nothing here because no strings are compared.
Option Compare Text
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace FacturasEmitidas.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura

        ''' <summary>
        ''' Inline issuer of IDFacturaExpedidaBCType: just a NIF written as a plain element, omitted
        ''' when Nothing.
        ''' </summary>
        Private nIFField As String

        ''' <summary>
        ''' The value passes straight through with no trimming or validation, so whatever text is
        ''' set is serialized verbatim.
        ''' </summary>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

End Namespace
