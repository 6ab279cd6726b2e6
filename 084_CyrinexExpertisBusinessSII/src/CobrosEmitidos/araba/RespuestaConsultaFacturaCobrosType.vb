' Response layout in the RespuestaConsultaLR namespace. It adds an IDFacturaExpedidaBCType
' identifier, a pagination indicator and a query result to the Cabecera inherited from
' ConsultaInformacion. XmlInclude registers RespuestaConsultaCobrosType, so a reference of this
' type may hold that subtype and is then written with an xsi:type. The serializer emits Cabecera
' first, then IDFactura, IndicadorPaginacion and ResultadoConsulta.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType)),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Apart from the IDFactura type, this layout matches RespuestaConsultaFacturaPagosType
        ''' member for member, so code reading one response shape can mirror the other.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property

    End Class
End Namespace
