' One record of an emitted-invoice query response in the RespuestaConsultaLR.xsd namespace. It
' groups the invoice identity, the invoice data, the submission data, an EstadoFacturaType status
' and a DatosDescuadreContraparteType block of summed amounts. XmlSerializer fills each reference
' from its element and leaves it Nothing when the element is missing.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> Partial Public Class RegistroRespuestaConsultaEmitidasType

        ''' <summary>
        ''' Typed as IDFacturaExpedidaType, not the IDFacturaExpedidaBCType used in the query
        ''' filters.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' This status holds the EstadoCuadre/EstadoCuadreSpecified pair, so test
        ''' EstadoFactura.EstadoCuadreSpecified before reading the state.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' The summed amounts arrive as text, so convert them before comparing with this invoice's
        ''' own data. They stay Nothing when the response has no such block.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
            Get
                Return Me.datosFacturaEmitidaField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaType)
                Me.datosFacturaEmitidaField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaType)
                Me.estadoFacturaField = value
            End Set
        End Property

        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set(ByVal value As DatosDescuadreContraparteType)
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class

End Namespace
