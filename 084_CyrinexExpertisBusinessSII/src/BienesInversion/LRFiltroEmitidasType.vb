' Defines a query filter record that inherits RegistroSii, and the IDFacturaConsulta2Type it uses
' for IDFactura. Unlike IDFacturaConsulta1Type, IDFacturaConsulta2Type has no issuer and carries
' only the invoice number and date strings. The filter combines IDFactura, Contraparte, two date
' ranges of the same RangoFechaPresentacionType, and two gated criteria, FacturaModificada and
' EstadoCuadre, each written only when its Specified flag is True. ClavePaginacion is an
' IDFacturaExpedidaBCType value.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrFiltroEmitidasType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroEmitidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaConsulta2Type
    
    Private contraparteField As ContraparteConsultaType
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    ''' <summary>
    ''' Shares RangoFechaPresentacionType with FechaPresentacion, so a range built for one can be
    ''' assigned to the other, but they still serialize as separate elements.
    ''' </summary>
    Private fechaCuadreField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    ''' <summary>
    ''' False by default, which leaves FacturaModificada out of the filter.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean
    
    Private estadoCuadreField As EstadoCuadreType
    
    ''' <summary>
    ''' The two flags are independent. With FacturaModificadaSpecified True and this one False, only
    ''' FacturaModificada is sent, and EstadoCuadre is dropped even if it is set.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    Private clavePaginacionField As IDFacturaExpedidaBCType
    
    Public Property IDFactura() As IDFacturaConsulta2Type
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
    
    Public Property FechaCuadre() As RangoFechaPresentacionType
        Get
            Return Me.fechaCuadreField
        End Get
        Set
            Me.fechaCuadreField = value
        End Set
    End Property
    
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set
            Me.facturaModificadaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer checks it before writing
    ''' FacturaModificada, and sets it True when it reads that element.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property
    
    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set
            Me.estadoCuadreField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same mechanism for EstadoCuadre: the serializer writes that element only while this is True,
    ''' and sets it True when it reads one back.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property
    
    Public Property ClavePaginacion() As IDFacturaExpedidaBCType
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaConsulta2Type
    
    ''' <summary>
    ''' These elements are written in the namespace named on this class, not the filter's, because
    ''' the serializer uses each type's own namespace for its members.
    ''' </summary>
    Private numSerieFacturaEmisorField As String
    
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property
    
    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property
End Class
End Namespace
