' Holds the data of one received invoice inside a query response, adding five members to the
' inherited FacturaRespuestaType. The XmlSerializer reads and writes it only through the public
' properties: inherited members come before these, these follow their declaration order, and a
' property left Nothing produces no element. The type belongs to the RespuestaConsultaLR namespace
' while DesgloseFacturaRecibidasType belongs to SuministroInformacion, so one record mixes
' elements of both schemas.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia

    ''
    '' Tipo para los datos de la factura recibida en el registro de respuesta.
    ''
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), XmlType([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Kept as text, so the date is written and read exactly as given, with no parsing or
        ''' format check in this class.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' A String rather than a number, so the decimal format that reaches the XML is whatever
        ''' the caller puts here.
        ''' </summary>
        Private cuotaDeducibleField As String

        Private pagosField As FacturaARType

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property
    End Class

End Namespace
