' Defines a query filter record based on RegistroSii plus the two types that make up its
' ClavePaginacion. The filter selects by IDFactura, FechaPresentacion, FacturaModificada and
' IdentificacionBien. ClavePaginacionBienType holds an issuer, an invoice number and date, and an
' IdentificacionBien. Its issuer is a nested anonymous type that stores either a NIF string or an
' IDOtroType in a single Item slot. The filter sits in one schema namespace and the key types in
' another, so their child elements are written under different namespaces.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroBienInversionType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Uses IDFacturaConsulta1Type, the same invoice shape that
    ''' LRFiltroDetOperIntracomunitariasType and LRFiltroRecibidasType filter on.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    ''' <summary>
    ''' Defaults to False, so FacturaModificada is not sent unless the caller also sets this flag.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean
    
    ''' <summary>
    ''' Plain text with no trimming or checks here; a Nothing value omits the element.
    ''' </summary>
    Private identificacionBienField As String
    
    ''' <summary>
    ''' Unlike the sibling filters, the key here is a dedicated type that repeats IdentificacionBien
    ''' alongside the invoice fields.
    ''' </summary>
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
    ''' Hidden from the XML by XmlIgnore; XmlSerializer consults it before writing
    ''' FacturaModificada. For example, if FacturaModificada is set but this flag is False, the
    ''' filter goes out with no FacturaModificada element.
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

'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class ClavePaginacionBienType
    
    Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' The date is a string, not a Date, so its format is whatever the caller supplies; nothing
    ''' here converts or checks it.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    Private identificacionBienField As String
    
    Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set
            Me.iDEmisorFacturaField = value
        End Set
    End Property
    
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
    
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set
            Me.identificacionBienField = value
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _ 
    "ones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Partial Public Class ClavePaginacionBienTypeIDEmisorFactura
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Holds one of two shapes chosen at run time, and the XmlElement attributes on Item decide the
    ''' element name from the value's type.
    ''' </summary>
    Private itemField As Object
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The value's runtime type picks the element: a String such as "ABC123" is written as NIF, and
    ''' an IDOtroType instance is written as IDOtro. Any other type has no mapping and makes
    ''' serialization fail. On reading, whichever of the two elements is present sets Item.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class
End Namespace
