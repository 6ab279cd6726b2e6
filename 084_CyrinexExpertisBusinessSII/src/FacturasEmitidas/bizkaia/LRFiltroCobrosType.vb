' Query filter in the ConsultaLR.xsd namespace that pairs an IDFacturaExpedidaBCType invoice
' identity with an optional pagination key. The key is a Double, so its presence is controlled by
' ClavePaginacionSpecified rather than by its value.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> Partial Public Class LRFiltroCobrosType

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' A Double cannot be Nothing, and its default of 0 would look like a real key. The
        ''' serializer therefore relies on the Specified flag below to decide whether to write it.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting ClavePaginacion alone does not change the XML. For example, ClavePaginacion = 3
        ''' with this flag left False sends no ClavePaginacion element. XmlIgnore keeps the flag
        ''' itself out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
