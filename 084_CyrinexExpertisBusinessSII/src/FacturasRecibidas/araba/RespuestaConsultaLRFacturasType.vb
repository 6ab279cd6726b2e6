' Shared base for the register query responses: the liquidation period, pagination indicator and
' query result are written here after the inherited Cabecera. The XmlInclude attributes register
' seven subclasses, so a response declared as RespuestaConsultaLRFacturasType can be deserialized
' into the concrete class named by xsi:type.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        ''' <summary>
        ''' The period type is nested under this response's own name, and a null value leaves the
        ''' element out.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' All seven register responses share this indicator, so paging logic can read it through
        ''' this base type without knowing the concrete response.
        ''' </summary>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the last element written by this class; subclass members are serialized after
        ''' it, because XmlSerializer emits base members before derived ones.
        ''' </summary>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class


End Namespace
