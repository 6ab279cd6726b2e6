' Groups the breakdown lines of a Recibidas record into two arrays for XmlSerializer in the
' SuministroInformacion schema namespace: InversionSujetoPasivo holds DetalleIVARecibida2Type
' items and DesgloseIVA holds DetalleIVARecibidaType items.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione" & _
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Partial Public Class DesgloseFacturaRecibidasType

        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        Private desgloseIVAField() As DetalleIVARecibidaType

        ''' <summary>
        ''' Serialized as an InversionSujetoPasivo wrapper element with one DetalleIVA element per
        ''' array item; a Nothing array writes no wrapper, and IsNullable:=False means no item is
        ''' ever written with xsi:nil.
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
        ''' Its items use the same DetalleIVA element name as InversionSujetoPasivo, so only the
        ''' wrapper name, DesgloseIVA, tells the two lists apart when a document is read back.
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
