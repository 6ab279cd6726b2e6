' Holds one result of a property query for XmlSerializer in the RespuestaConsultaLR.xsd namespace.
' IDFactura names an issued invoice and ResultadoConsulta holds the query outcome, after any
' members from ConsultaInformacion. A reference typed as this class may hold the included
' subclass, so check it with TypeOf before reading any subclass members.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
''' <summary>
''' Property-query response. Unlike the payments and collections responses it has no
''' IndicadorPaginacion. The XmlInclude admits RespuestaConsultaInmueblesAdicionalesType under this
''' declared type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))>  _
Public Class RespuestaConsultaInmueblesType
    Inherits ConsultaInformacion
    
    ''' <summary>
    ''' A value of Nothing means the IDFactura element was missing from the deserialized XML, or
    ''' that it will be omitted on output.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType
    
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
