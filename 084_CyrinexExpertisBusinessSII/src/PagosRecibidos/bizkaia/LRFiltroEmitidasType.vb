' Holds the LRFiltroEmitidas filter of the ConsultaLR schema: invoice identifier, counterpart, two
' date ranges, two flagged values and a paging key. XmlSerializer omits null object properties.
' FacturaModificada and EstadoCuadre are written only when their Specified flags are True.
' Elements follow the RegistroSii members in declaration order.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroEmitidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaConsulta2Type
    
    ''' <summary>
    ''' Contraparte appears in this filter but not in LRFiltroRecibidasType.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType
    
    ''' <summary>
    ''' FechaPresentacion and FechaCuadre share RangoFechaPresentacionType, so both are range
    ''' filters of the same shape.
    ''' </summary>
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private fechaCuadreField As RangoFechaPresentacionType
    
    ''' <summary>
    ''' Sent only when FacturaModificadaSpecified is True. With the flag False, the element is left
    ''' out whatever this field holds.
    ''' </summary>
    Private facturaModificadaField As FacturaModificadaType
    
    ''' <summary>
    ''' Set this to True after assigning FacturaModificada, or the value is dropped on
    ''' serialization. XmlSerializer also sets it to True when reading a document that contains the
    ''' element.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean
    
    ''' <summary>
    ''' Controlled by estadoCuadreFieldSpecified in the same way as FacturaModificada.
    ''' </summary>
    Private estadoCuadreField As EstadoCuadreType
    
    Private estadoCuadreFieldSpecified As Boolean
    
    ''' <summary>
    ''' Paging key of type IDFacturaExpedidaBCType, the same type as
    ''' RespuestaConsultaFacturaCobrosType.IDFactura. It is written last, after EstadoCuadre.
    ''' </summary>
    Private clavePaginacionField As IDFacturaExpedidaBCType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta2Type
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaCuadre() As RangoFechaPresentacionType
        Get
            Return Me.fechaCuadreField
        End Get
        Set
            Me.fechaCuadreField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set
            Me.facturaModificadaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set
            Me.estadoCuadreField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClavePaginacion() As IDFacturaExpedidaBCType
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
End Class
End Namespace
