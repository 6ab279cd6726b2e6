' Completes a RespuestaConsultaPagos response. On top of the Cabecera, IDFactura,
' IndicadorPaginacion and ResultadoConsulta inherited through RespuestaConsultaFacturaPagosType,
' it holds the returned records and a numeric paging key, written in that order.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaConsultaPagosType
    Inherits RespuestaConsultaFacturaPagosType
    
    ''' <summary>
    ''' Written as repeated RegistroRespuestaConsultaPagos elements with no wrapper; a null array
    ''' writes none.
    ''' </summary>
    Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
    
    ''' <summary>
    ''' Numeric paging key, unlike the object keys in the filters. As a Double, its default of 0
    ''' cannot be told apart from an unset value, hence the flag below.
    ''' </summary>
    Private clavePaginacionField As Double
    
    ''' <summary>
    ''' Must be True for ClavePaginacion to be serialized; deserialization sets it when the element
    ''' is present.
    ''' </summary>
    Private clavePaginacionFieldSpecified As Boolean
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
    Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
        Get
            Return Me.registroRespuestaConsultaPagosField
        End Get
        Set
            Me.registroRespuestaConsultaPagosField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClavePaginacion() As Double
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClavePaginacionSpecified() As Boolean
        Get
            Return Me.clavePaginacionFieldSpecified
        End Get
        Set
            Me.clavePaginacionFieldSpecified = value
        End Set
    End Property
End Class
End Namespace
