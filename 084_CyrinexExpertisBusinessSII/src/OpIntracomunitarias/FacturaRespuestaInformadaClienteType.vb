' Adds three elements after the inherited FacturaRespuestaType members: a
' DesgloseFacturaRecibidasType, a FechaRegContable string and a Pagos object. XmlSerializer reads
' and writes them in the same response namespace as the base class, with no logic in between.
Option Compare Text

Imports Microsoft.VisualBasic
Imports System
Imports System.Xml.Serialization


Namespace OpIntracomunitarias

    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaClienteType
        Inherits OpIntracomunitarias.FacturaRespuestaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Kept as text, so the serializer writes whatever string is set; no date parsing or
        ''' checking happens here, and Nothing leaves the element out.
        ''' </summary>
        Private fechaRegContableField As String

        Private pagosField As FacturaARType

        Public Sub New()
        End Sub

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class

End Namespace
