' A query filter for issued invoices in the ConsultaLR schema: an invoice key without issuer, a
' counterpart, two date ranges, a modified-invoice value, a reconciliation state and a pagination
' key, after RegistroSii's members. FacturaModificada and EstadoCuadre each reach the XML only
' when their Specified flag is True, and the other members are dropped when Nothing. Element order
' follows declaration order.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroEmitidasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaConsulta2Type
    
    Private contraparteField As ContraparteConsultaType
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    ''' <summary>
    ''' FechaCuadre reuses RangoFechaPresentacionType, so both date filters share the same range
    ''' shape.
    ''' </summary>
    Private fechaCuadreField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    Private facturaModificadaFieldSpecified As Boolean
    
    Private estadoCuadreField As EstadoCuadreType
    
    ''' <summary>
    ''' EstadoCuadre is written only when this flag is True, and the serializer sets the flag to
    ''' True when it reads the element. While the flag is False, any EstadoCuadre value assigned is
    ''' ignored.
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
    ''' XmlIgnore keeps this flag out of the XML. The serializer finds the flag by the name
    ''' EstadoCuadre plus Specified, so renaming either property breaks the pairing.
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
    ''' The pagination key is IDFacturaExpedidaBCType, which is a different type from IDFactura's
    ''' IDFacturaConsulta2Type.
    ''' </summary>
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
