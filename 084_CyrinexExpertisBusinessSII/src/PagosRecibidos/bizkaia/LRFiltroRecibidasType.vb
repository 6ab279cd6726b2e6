' Holds the LRFiltroRecibidas filter of the ConsultaLR schema: invoice identifier, two date
' ranges, FacturaModificada and EstadoCuadre with their Specified flags, and a paging key. Unlike
' LRFiltroEmitidasType, it has no Contraparte and uses IDFacturaConsulta1Type and
' IDFacturaRecibidaNombreBCType. Elements follow the RegistroSii members in declaration order, and
' null objects are not written.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroRecibidasType
    Inherits RegistroSii
    
    ''' <summary>
    ''' IDFacturaConsulta1Type, where LRFiltroEmitidasType uses IDFacturaConsulta2Type.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    ''' <summary>
    ''' Second range, of the same type as FechaPresentacion; either can be left null to leave that
    ''' element out.
    ''' </summary>
    Private fechaCuadreField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    ''' <summary>
    ''' Must be True for FacturaModificada to be written. XmlIgnore keeps the flag itself out of the
    ''' XML, and deserialization sets it when the element is present.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean
    
    Private estadoCuadreField As EstadoCuadreType
    
    ''' <summary>
    ''' The same rule applies to EstadoCuadre: a value assigned without setting this flag is not
    ''' sent.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    ''' <summary>
    ''' Paging key of type IDFacturaRecibidaNombreBCType, the same type as
    ''' RespuestaConsultaFacturaPagosType.IDFactura, written last.
    ''' </summary>
    Private clavePaginacionField As IDFacturaRecibidaNombreBCType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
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
    Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
End Class
End Namespace
