' Describes one register entry pairing an IDFacturaExpedidaType invoice identifier with its
' FacturaExpedidaType details, on top of the RegistroSii members. XmlSerializer writes it under
' the SuministroLR schema namespace.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.SII.Entidades

Namespace InmueblesAdicionales


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/SuministroLR.xsd")> _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFacturaExpedidaType, not the IDFacturaExpedidaBCType that LRBajaExpedidasType and the
        ''' Emitidas filter paging key use; the two are distinct types.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' Holds the invoice body; left Nothing, only IDFactura is serialized.
        ''' </summary>
        Private facturaExpedidaField As FacturaExpedidaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set(ByVal value As FacturaExpedidaType)
                Me.facturaExpedidaField = Value
            End Set
        End Property
    End Class

End Namespace
