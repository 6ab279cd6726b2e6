' A response to a per-invoice query. IDFactura, an IDFacturaExpedidaBCType, identifies the
' invoice, while IndicadorPaginacion and ResultadoConsulta describe the answer; Cabecera comes
' from ConsultaInformacion. RespuestaConsultaCobrosType derives from this class to add the
' returned records and a numeric pagination key.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.ConsultaLR
Imports Cyrinex.Expertis.Business.SII.ConsultaLR.IDFacturaExpedidaBCType

Namespace FacturasRecibidas.gipuzkoa

    ''' <summary>
    ''' The XmlInclude for RespuestaConsultaCobrosType lets XmlSerializer write and read that
    ''' subclass wherever this type is declared.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' IndicadorPaginacion and ResultadoConsulta hold whatever the response carried. This class
        ''' derives nothing from them and enforces no consistency between them.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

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
