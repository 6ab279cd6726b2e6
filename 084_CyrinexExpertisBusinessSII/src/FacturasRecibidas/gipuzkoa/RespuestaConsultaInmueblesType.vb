' The base response for the property queries: an invoice identifier as IDFacturaExpedidaBCType and
' a ResultadoConsulta, on top of the Cabecera from ConsultaInformacion. It carries no pagination
' members. RespuestaConsultaInmueblesAdicionalesType extends it with the record list.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.ConsultaLR
Imports Cyrinex.Expertis.Business.SII.ConsultaLR.IDFacturaExpedidaBCType

Namespace FacturasRecibidas.gipuzkoa

    ''' <summary>
    ''' The XmlInclude makes XmlSerializer accept RespuestaConsultaInmueblesAdicionalesType wherever
    ''' this type is declared. Without it, that subclass could not be handled through this base.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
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
