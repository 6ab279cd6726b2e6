' Defines RegistroRespuestaConsultaRecibidasType, which ties an IDFacturaRecibidaType identifier
' to FacturaRespuestaRecibidaType data, a DatosPresentacion2Type, an EstadoFacturaType status and
' a DatosDescuadreContraparteType. XmlSerializer writes these five members in that order and
' leaves out any that are Nothing.
Option Compare Text
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace PagosRecibidos.gipuzkoa
    '''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaRecibidasType

    Private iDFacturaField As IDFacturaRecibidaType

    Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' The status here is an EstadoFacturaType, a different class from the EstadoFactura2Type that
    ''' the other record classes in this namespace use.
    ''' </summary>
    Private estadoFacturaField As EstadoFacturaType

    ''' <summary>
    ''' DatosDescuadreContraparte appears only on this record among those in the namespace; Nothing
    ''' omits its element.
    ''' </summary>
    Private datosDescuadreContraparteField As DatosDescuadreContraparteType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
        Get
            Return Me.datosFacturaRecibidaField
        End Get
        Set(ByVal value As FacturaRespuestaRecibidaType)
            Me.datosFacturaRecibidaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoFactura() As EstadoFacturaType
        Get
            Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFacturaType)
            Me.estadoFacturaField = value
        End Set
    End Property

    '''<remarks/>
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
