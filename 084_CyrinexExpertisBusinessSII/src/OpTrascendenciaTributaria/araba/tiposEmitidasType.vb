' Defines the add and removal records for issued invoices in the SuministroLR.xsd namespace, both
' inheriting RegistroSii. LRfacturasEmitidasType pairs an identifier with the full
' FacturaExpedidaType, whose child elements stay in the SuministroInformacion.xsd namespace of
' their declaring types. LRBajaExpedidasType carries only an identifier and RefExterna.
Option Compare Text
Option Explicit On
Option Strict On

Namespace OpTrascendenciaTributaria.araba

    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' The add record uses IDFacturaExpedidaType, while the removal record below uses
        ''' IDFacturaExpedidaBCType, so an identifier from one cannot be assigned to the other
        ''' without conversion.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private facturaExpedidaField As FacturaExpedidaType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set(ByVal value As FacturaExpedidaType)
                Me.facturaExpedidaField = value
            End Set
        End Property

    End Class

    <System.SerializableAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' A plain string written verbatim; Nothing leaves the element out.
        ''' </summary>
        Private refExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

    End Class

End Namespace
