' Carries the data of one FacturaRecibida record in a RespuestaConsultaLR response, read and
' written by XmlSerializer in that schema namespace. It inherits FacturaRespuestaType, so the
' serializer handles the base class's elements before the five declared here.
' RegistroRespuestaConsultaRecibidasType holds it in DatosFacturaRecibida.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione" & _
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' DesgloseFactura, Contraparte and Pagos are object references: each is written only when
        ''' it is not Nothing, and it stays Nothing after reading a document that lacks its element.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        Private contraparteField As PersonaFisicaJuridicaType

        Private fechaRegContableField As String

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

        ''' <summary>
        ''' FechaRegContable and CuotaDeducible are plain strings, written and read back as their
        ''' exact text with no date or number conversion.
        ''' </summary>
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
