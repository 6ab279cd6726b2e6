' Holds the objects XmlSerializer reads and writes for two XML types. IDFacturaExpedidaType nests
' an IDFacturaExpedidaTypeIDEmisorFactura that carries an NIF string. LRFiltroCobrosType wraps an
' IDFacturaExpedidaBCType, declared in the next file, plus an optional paging key. Every property
' only reads or writes its backing field, with no validation or conversion, so callers must put
' values into the shape the schema expects before serializing. The filter type is mapped to a
' different XML namespace from the identifier types, so a serialized filter mixes elements from
' both namespaces.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas
    Namespace bizkaia


        ''' <summary>
        ''' Every member here is a String or an object, so XmlSerializer leaves out any element
        ''' whose property is still Nothing instead of writing it. An empty string, by contrast, is
        ''' written as an empty element.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class IDFacturaExpedidaType

            Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

            Private numSerieFacturaEmisorField As String

            ''' <summary>
            ''' IDFacturaExpedidaBCType has the same members except this one, yet the two classes
            ''' are unrelated types. An instance of one can't be assigned where the other is
            ''' expected; values have to be copied across member by member.
            ''' </summary>
            Private numSerieFacturaEmisorResumenFinField As String

            ''' <summary>
            ''' This is kept as a String, so whatever text the caller stores is written verbatim. No
            ''' date parsing or formatting happens in this class.
            ''' </summary>
            Private fechaExpedicionFacturaEmisorField As String

            Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
                Get
                    Return Me.iDEmisorFacturaField
                End Get
                Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
                    Me.iDEmisorFacturaField = value
                End Set
            End Property

            Public Property NumSerieFacturaEmisor() As String
                Get
                    Return Me.numSerieFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.numSerieFacturaEmisorField = value
                End Set
            End Property

            Public Property NumSerieFacturaEmisorResumenFin() As String
                Get
                    Return Me.numSerieFacturaEmisorResumenFinField
                End Get
                Set(ByVal value As String)
                    Me.numSerieFacturaEmisorResumenFinField = value
                End Set
            End Property

            Public Property FechaExpedicionFacturaEmisor() As String
                Get
                    Return Me.fechaExpedicionFacturaEmisorField
                End Get
                Set(ByVal value As String)
                    Me.fechaExpedicionFacturaEmisorField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' AnonymousType:=True maps this class onto the unnamed complex type nested inside the
        ''' IDEmisorFactura element, not onto a named schema type. It is a separate class from
        ''' IDFacturaExpedidaBCTypeIDEmisorFactura, even though both carry only NIF.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class IDFacturaExpedidaTypeIDEmisorFactura

            Private nIFField As String

            Public Property NIF() As String
                Get
                    Return Me.nIFField
                End Get
                Set(ByVal value As String)
                    Me.nIFField = value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' This filter's IDFactura is typed as IDFacturaExpedidaBCType, not IDFacturaExpedidaType,
        ''' so an identifier built with the other class can't be assigned here directly.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
        Public Class LRFiltroCobrosType

            Private iDFacturaField As IDFacturaExpedidaBCType

            ''' <summary>
            ''' Double starts at 0, and XmlSerializer would otherwise write that value every time.
            ''' ClavePaginacionSpecified decides whether the element appears at all.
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
            ''' XmlSerializer pairs this flag with ClavePaginacion by name. While it is False, the
            ''' default, ClavePaginacion is left out on write even if it was set. On read, the flag
            ''' becomes True only when the element was present. XmlIgnore keeps the flag itself out
            ''' of the XML.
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
End Namespace
