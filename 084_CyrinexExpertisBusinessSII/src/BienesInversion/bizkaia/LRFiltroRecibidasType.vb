' Describes the filter for a received-invoices query: an invoice identifier, two date ranges, two
' optional criteria guarded by Specified flags, and a pagination key. Every member is a plain
' get/set wrapper over a private field with no cross-checks, so the caller must set each value and
' its flag together. XmlSerializer reads FacturaModificadaSpecified and EstadoCuadreSpecified to
' decide whether the paired elements are written, and sets them when it parses input; because of
' XmlIgnore, the flags never appear as elements themselves.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
''' <summary>
''' Received-invoices query filter in the ConsultaLR namespace.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroRecibidasType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Identifier that includes the issuer, unlike the issuer-less one used by the issued-invoices
    ''' filter.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    ''' <summary>
    ''' Uses the same range type as FechaPresentacion, so both date filters take the same shape.
    ''' </summary>
    Private fechaCuadreField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    ''' <summary>
    ''' Defaults to False, so a new filter leaves FacturaModificada out until the caller opts in; on
    ''' reading, the serializer sets it to True when the element is present.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean
    
    Private estadoCuadreField As EstadoCuadreType
    
    ''' <summary>
    ''' Same rule as the FacturaModificada flag: False by default, and set to True by the serializer
    ''' when EstadoCuadre is read from the input.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean
    
    Private clavePaginacionField As IDFacturaRecibidaNombreBCType
    
    ''' <summary>
    ''' A Nothing identifier is left out of the output rather than rejected, so a filter can be sent
    ''' with only the other criteria filled in.
    ''' </summary>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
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
    ''' Without this set to True, FacturaModificada is omitted even if assigned.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
    ''' Without this set to True, EstadoCuadre is omitted even if assigned.
    ''' </summary>
    <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same type as the received-invoice cancellation identifier. Omitted when Nothing.
    ''' </summary>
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
