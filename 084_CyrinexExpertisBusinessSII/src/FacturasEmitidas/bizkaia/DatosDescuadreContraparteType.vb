' Carries five totals from a query response in the RespuestaConsultaLR.xsd namespace, all kept as
' Strings. The emitted-invoice and received-invoice response records reach it through their
' DatosDescuadreContraparte property. XmlSerializer fills it on read, and nothing here parses or
' adds the values, so callers must convert them before doing any arithmetic.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> Partial Public Class DatosDescuadreContraparteType

        ''' <summary>
        ''' An element missing from the response leaves its field as Nothing rather than "0". A
        ''' caller must therefore tell an absent sum apart from a zero one.
        ''' </summary>
        Private sumBaseImponibleISPField As String

        Private sumBaseImponibleField As String

        ''' <summary>
        ''' SumCuota is separate text from SumCuotaRecargoEquivalencia, and nothing combines the
        ''' two.
        ''' </summary>
        Private sumCuotaField As String

        Private sumCuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' No code here checks ImporteTotal against the sums above. For example, SumBaseImponible
        ''' "100.00", SumCuota "21.00" and ImporteTotal "125.00" are all held as read.
        ''' </summary>
        Private importeTotalField As String

        Public Property SumBaseImponibleISP() As String
            Get
                Return Me.sumBaseImponibleISPField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleISPField = value
            End Set
        End Property

        Public Property SumBaseImponible() As String
            Get
                Return Me.sumBaseImponibleField
            End Get
            Set(ByVal value As String)
                Me.sumBaseImponibleField = value
            End Set
        End Property

        Public Property SumCuota() As String
            Get
                Return Me.sumCuotaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaField = value
            End Set
        End Property

        Public Property SumCuotaRecargoEquivalencia() As String
            Get
                Return Me.sumCuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.sumCuotaRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property
    End Class

End Namespace
