' Carries a RespuestaConsultaFacturaPagos response. After the inherited Cabecera come the invoice
' identifier, the paging indicator and the query result, in declaration order.
' RespuestaConsultaPagosType extends it with the returned records and a numeric paging key.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
''' <summary>
''' Lists RespuestaConsultaPagosType so that serializing through this base type accepts the subtype
''' and tags it with xsi:type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion
    
    ''' <summary>
    ''' IDFacturaRecibidaNombreBCType, matching the paging key type of LRFiltroRecibidasType.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    Private indicadorPaginacionField As IndicadorPaginacionType
    
    ''' <summary>
    ''' Query result, written last among this class's elements and before any subtype's elements.
    ''' </summary>
    Private resultadoConsultaField As ResultadoConsultaType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set
            Me.indicadorPaginacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class
End Namespace
