' Maps two SuministroLR.xsd record types, both subclasses of RegistroSii. LRfacturasEmitidasType
' pairs an IDFacturaExpedidaType with a full FacturaExpedidaType, while LRBajaExpedidasType
' carries only an IDFacturaExpedidaBCType and a RefExterna. XmlSerializer writes the inherited
' RegistroSii members first and then these properties in declaration order.
Option Compare Text
Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
	Public Class LRBajaExpedidasType
		Inherits RegistroSii

		''' <summary>
		''' The identifier type here is IDFacturaExpedidaBCType, not the IDFacturaExpedidaType used
		''' by the class below.
		''' </summary>
		Private iDFacturaField As IDFacturaExpedidaBCType

		Private refExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Unrelated to FacturaType.RefExterna, since the two classes share no base.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property
	End Class

	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
	Public Class LRfacturasEmitidasType
		Inherits RegistroSii

		Private iDFacturaField As IDFacturaExpedidaType

		''' <summary>
		''' When the assigned object is exactly FacturaExpedidaType, no xsi:type is written, and its
		''' content includes every member inherited from FacturaType.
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
