' Response carrying an IDFacturaExpedidaBCType identifier and a ResultadoConsulta after the
' inherited Cabecera, in the RespuestaConsultaLR namespace, with no pagination members. Its
' XmlInclude registers RespuestaConsultaInmueblesAdicionalesType, the subclass that appends record
' entries. A reference declared as this type can therefore hold that subclass in either
' serialization direction.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.ComponentModel.DesignerCategory("code"),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType)),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018")>
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Same key type as IDFactura in RespuestaConsultaFacturaCobrosType, so identifiers from
        ''' either response are assignment-compatible.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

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
