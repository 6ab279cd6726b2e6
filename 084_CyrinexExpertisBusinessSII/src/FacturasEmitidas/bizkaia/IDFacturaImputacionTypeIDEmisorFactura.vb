' Holds the issuer of an imputation invoice identifier as a name and an NIF, both strings written
' as given.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision

Namespace FacturasEmitidas.bizkaia
    ''' <summary>
    ''' AnonymousType:=True makes this the inline type of the IDEmisorFactura element, with no
    ''' schema type name of its own. It has the same shape as PersonaFisicaJuridicaUnicaESType, but
    ''' the two classes are not interchangeable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaImputacionTypeIDEmisorFactura

        Private nombreRazonField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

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
