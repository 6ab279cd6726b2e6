' Defines two XML filter records for ledger queries, one for received invoices and one for issued
' invoices, and both derive from RegistroSii. A caller fills the properties and passes the object
' to XmlSerializer. The serializer writes each property that holds a value as a child element in
' the ConsultaLR.xsd namespace and leaves out members set to Nothing. FacturaModificada and
' EstadoCuadre are written only while their paired Specified flag is True, so turning on either
' filter takes two assignments. Every accessor only stores or returns its backing field, so no
' validation happens here.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace InmueblesAdicionales.bizkaia
''' <summary>
''' Filter for received-invoice queries. It matches LRFiltroEmitidasType except that it has no
''' Contraparte, and its identifier and pagination key use the received-invoice types
''' IDFacturaConsulta1Type and IDFacturaRecibidaNombreBCType. Any serialized members inherited from
''' RegistroSii are written before these.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
Public Class LRFiltroRecibidasType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    ''' <summary>
    ''' Uses the same range type as FechaPresentacion, so both date filters are built the same way.
    ''' </summary>
    Private fechaCuadreField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Controls whether FacturaModificada is written. XmlSerializer writes that element only while
    ''' this flag is True. When reading, the serializer sets the flag to True only if the element
    ''' was present, so a value assigned while the flag stays False never reaches the XML.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    Private estadoCuadreField As EstadoCuadreType

    ''' <summary>
    ''' Works the same way for EstadoCuadre. For example, assigning EstadoCuadre but leaving this
    ''' flag at its default False produces a filter with no EstadoCuadre element at all.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean

    Private clavePaginacionField As IDFacturaRecibidaNombreBCType

    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    Public Property FechaCuadre() As RangoFechaPresentacionType
        Get
            Return Me.fechaCuadreField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaCuadreField = value
        End Set
    End Property

    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML itself, so it only steers the serializer and is
    ''' never sent.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set(ByVal value As EstadoCuadreType)
            Me.estadoCuadreField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property

    Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Issued-invoice counterpart of LRFiltroRecibidasType. Its identifier uses IDFacturaConsulta2Type
''' and its pagination key uses IDFacturaExpedidaBCType. It also adds Contraparte, which is written
''' second, right after IDFactura.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
Public Class LRFiltroEmitidasType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaConsulta2Type

    Private contraparteField As ContraparteConsultaType

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private fechaCuadreField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Same rule as in the received filter: FacturaModificada is emitted only while this is True.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    Private estadoCuadreField As EstadoCuadreType

    Private estadoCuadreFieldSpecified As Boolean

    ''' <summary>
    ''' Uses the same identifier type as LRBajaExpedidasType.IDFactura and the IDFactura of the
    ''' InmueblesAdicionales and collections responses. When left Nothing, no key element is sent.
    ''' </summary>
    Private clavePaginacionField As IDFacturaExpedidaBCType

    Public Property IDFactura() As IDFacturaConsulta2Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta2Type)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    Public Property FechaCuadre() As RangoFechaPresentacionType
        Get
            Return Me.fechaCuadreField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaCuadreField = value
        End Set
    End Property

    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    Public Property EstadoCuadre() As EstadoCuadreType
        Get
            Return Me.estadoCuadreField
        End Get
        Set(ByVal value As EstadoCuadreType)
            Me.estadoCuadreField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property

    Public Property ClavePaginacion() As IDFacturaExpedidaBCType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class


End Namespace
