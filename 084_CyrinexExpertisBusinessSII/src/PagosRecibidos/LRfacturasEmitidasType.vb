' Extends RegistroSii with an IDFacturaExpedidaType identifier and a FacturaExpedidaType body.
' Both are kept by reference with no checks. XmlSerializer writes the inherited members, then
' IDFactura, then FacturaExpedida, omitting either when Nothing.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRfacturasEmitidasType

        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaType

        ''' <summary>
        ''' The body is not linked to IDFactura; changing one leaves the other as it was.
        ''' </summary>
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

End Namespace
