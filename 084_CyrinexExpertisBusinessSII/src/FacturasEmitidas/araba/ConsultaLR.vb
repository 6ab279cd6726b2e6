' Two filter classes whose properties XmlSerializer maps to child elements in the ConsultaLR
' schema namespace: LRFiltroInmueblesAdicionalesType wraps an IDFacturaExpedidaBCType key, and
' LRFiltroPagosType wraps an IDFacturaRecibidaNombreBCType key plus an optional ClavePaginacion.
' No member validates input, and a property left Nothing produces no element when written.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacturasEmitidas.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Serializable()> _
    Public Class LRFiltroInmueblesAdicionalesType

        Private iDFacturaField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Serializable()> _
    Public Class LRFiltroPagosType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' A Double defaults to 0, so the serializer cannot tell unset from zero on its own; it
        ''' writes this value only when ClavePaginacionSpecified is True, e.g. 25 with the flag left
        ''' False writes nothing.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML; XmlSerializer links it to ClavePaginacion by
        ''' the Specified suffix, so renaming either side breaks that link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
