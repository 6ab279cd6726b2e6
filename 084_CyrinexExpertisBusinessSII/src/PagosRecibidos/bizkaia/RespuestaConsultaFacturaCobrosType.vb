' Carries a RespuestaConsultaFacturaCobros response: the inherited Cabecera, then the invoice
' identifier, the paging indicator and the query result, in that order.
' RespuestaConsultaCobrosType derives from it and adds its elements after these.
Namespace PagosRecibidos.bizkaia
''' <summary>
''' The XmlInclude of RespuestaConsultaCobrosType lets a serializer created for this type also write
''' and read that subtype.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion
    
    ''' <summary>
    ''' Identifier of type IDFacturaExpedidaBCType, the same type LRFiltroEmitidasType uses as its
    ''' paging key.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    ''' <summary>
    ''' Paging indicator, written between IDFactura and ResultadoConsulta.
    ''' </summary>
    Private indicadorPaginacionField As IndicadorPaginacionType
    
    ''' <summary>
    ''' Query result, the last element of this class and placed before any subtype's elements.
    ''' </summary>
    Private resultadoConsultaField As ResultadoConsultaType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaBCType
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
