' Groups the VAT breakdown of a received invoice into two arrays, one of reverse-charge lines and
' one of ordinary VAT lines, with each item serialized as a DetalleIVA element.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.SepaSrv.Presentaciones.Emision


Namespace FacturasEmitidas.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DesgloseFacturaRecibidasType

        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        Private desgloseIVAField() As DetalleIVARecibidaType

        ''' <summary>
        ''' Both arrays use DetalleIVA as the item name, so only the enclosing InversionSujetoPasivo
        ''' or DesgloseIVA wrapper decides which item type is read.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set(ByVal value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing omits the DesgloseIVA wrapper and leaves only the other array, if it is set.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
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
