' A query filter for intra-community operation details: an invoice key, a presentation-date range,
' a modified-invoice value and a pagination key, after RegistroSii's members. It matches
' LRFiltroBienInversionType without IdentificacionBien. Its pagination key reuses
' IDFacturaComunitariaType, the same type LROperacionIntracomunitariaType stores as IDFactura, and
' references left as Nothing are omitted from the XML.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroDetOperIntracomunitariasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaConsulta1Type
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    ''' <summary>
    ''' Controls FacturaModificada: False keeps the element out even if a value was assigned, and
    ''' True writes it. The serializer sets this flag to True when it reads the element.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean
    
    Private clavePaginacionField As IDFacturaComunitariaType
    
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
    
    ''' <summary>
    ''' IDFactura uses IDFacturaConsulta1Type, which differs from this key's type, so a key taken
    ''' from IDFactura cannot be assigned here directly.
    ''' </summary>
    Public Property ClavePaginacion() As IDFacturaComunitariaType
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
End Class
End Namespace
