' One record of a received-invoice query response in the RespuestaConsultaLR.xsd namespace. It
' mirrors the emitted-invoice record but uses IDFacturaRecibidaType and
' FacturaRespuestaRecibidaType. It shares EstadoFacturaType and DatosDescuadreContraparteType with
' the emitted-invoice record. Every member is a reference that XmlSerializer sets from its element
' or leaves Nothing.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> Partial Public Class RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' The identity type here is IDFacturaRecibidaType, unlike the
        ''' IDFacturaRecibidaNombreBCType used by LRFiltroPagosType.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' The same EstadoFacturaType as the emitted-invoice record. Its EstadoCuadreSpecified flag
        ''' tells whether a reconciliation state was present.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' The totals are Strings with no arithmetic here. The block is Nothing when the response
        ''' omits it.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set(ByVal value As FacturaRespuestaRecibidaType)
                Me.datosFacturaRecibidaField = value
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
