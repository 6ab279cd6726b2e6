' Extends the common invoice response with the members specific to received invoices: the VAT
' breakdown, the counterparty, the accounting registration date, the deductible quota and the
' payments block. It inherits TipoFactura, the rectification data and the other shared members
' from FacturaRespuestaType, whose XmlInclude list lets a base-typed member hold an instance of
' this class. The inherited members are written before these.
Imports System.Xml.Serialization

Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Partial Public Class FacturaRespuestaRecibidaType
    Inherits FacturaRespuestaType

    ''' <summary>
    ''' Points to DesgloseFacturaRecibidasType, which keeps reverse-charge lines separate from
    ''' ordinary VAT lines.
    ''' </summary>
    Private desgloseFacturaField As DesgloseFacturaRecibidasType

    Private contraparteField As PersonaFisicaJuridicaType

    Private fechaRegContableField As String

    ''' <summary>
    ''' Text written verbatim; it is not derived here from the breakdown lines.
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
