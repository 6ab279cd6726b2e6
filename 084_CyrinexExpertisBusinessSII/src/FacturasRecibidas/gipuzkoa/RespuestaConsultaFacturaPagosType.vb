' A response to a per-invoice query, the counterpart of RespuestaConsultaFacturaCobrosType. It
' differs only in identifying the invoice with an IDFacturaRecibidaNombreBCType.
' IndicadorPaginacion and ResultadoConsulta describe the answer, and Cabecera is inherited from
' ConsultaInformacion. RespuestaConsultaPagosType derives from it to add the records and a
' pagination key.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.ConsultaLR
Imports Cyrinex.Expertis.Business.SII.ConsultaLR.IDFacturaRecibidaNombreBCType

Namespace FacturasRecibidas.gipuzkoa

    ''' <summary>
    ''' The XmlInclude lets XmlSerializer produce a RespuestaConsultaPagosType where this type is
    ''' declared, so callers may need to check the runtime type before reading the records.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' The class only stores these two values; it reads nothing from them and does not check
        ''' that they agree.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaNombreBCType)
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
