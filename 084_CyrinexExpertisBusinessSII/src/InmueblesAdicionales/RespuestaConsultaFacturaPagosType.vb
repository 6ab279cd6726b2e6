' Forms the base of the Pagos query response: an invoice identifier, a pagination indicator and
' the query result, serialized under the RespuestaConsultaLR schema namespace. Deriving from
' ConsultaInformacion gives it Cabecera, which is written before these members. Its XmlInclude
' lets XmlSerializer accept a RespuestaConsultaPagosType wherever this type is declared.
Option Compare Text
Option Strict On
Option Explicit On

Namespace InmueblesAdicionales

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Same IDFacturaRecibidaNombreBCType as LRBajaRecibidasType.IDFactura and the
        ''' LRFiltroRecibidasType paging key.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Neither IndicadorPaginacion nor ResultadoConsulta has a Specified flag, so on output
        ''' XmlSerializer writes each according to its value alone. On input, a missing element
        ''' leaves the field at its default.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = Value
            End Set
        End Property
    End Class

End Namespace
