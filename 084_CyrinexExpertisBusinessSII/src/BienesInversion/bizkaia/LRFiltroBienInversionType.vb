' A query filter for investment-good records in the ConsultaLR schema: an invoice key, a
' presentation-date range, a modified-invoice value, a good identification and a pagination key,
' after RegistroSii's members. A reference-typed property left as Nothing is omitted, while
' FacturaModificada is written only when FacturaModificadaSpecified is True. The ClavePaginacion
' type holds the same fields as IDFactura plus IdentificacionBien.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroBienInversionType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaConsulta1Type
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    ''' <summary>
    ''' Pairs with facturaModificadaField: the XmlSerializer writes FacturaModificada only while
    ''' this flag is True and sets the flag to True when it reads the element, so setting
    ''' FacturaModificada alone does not send it.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean
    
    Private identificacionBienField As String
    
    Private clavePaginacionField As ClavePaginacionBienType
    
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
    
    ''' <summary>
    ''' XmlIgnore keeps the flag itself out of the XML; it only decides whether FacturaModificada is
    ''' emitted.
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
    
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set
            Me.identificacionBienField = value
        End Set
    End Property
    
    Public Property ClavePaginacion() As ClavePaginacionBienType
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
End Class
End Namespace
