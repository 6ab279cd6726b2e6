' Defines a query filter record that inherits RegistroSii, along with IDFacturaConsulta1Type and
' its anonymous issuer type; LRFiltroBienInversionType and LRFiltroRecibidasType also use
' IDFacturaConsulta1Type for IDFactura. The filter's ClavePaginacion reuses
' IDFacturaComunitariaType, the identifier type that LROperacionIntracomunitariaType and
' LRBajaOperacionIntracomunitariaType carry as IDFactura. IDFacturaConsulta1Type nests
' IDEmisorFactura, whose Item holds either a NIF string or an IDOtroType, next to the invoice
' number and date strings.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrFiltroDetOperIntracomunitariasType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroDetOperIntracomunitariasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaConsulta1Type
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    ''' <summary>
    ''' Starts False, so FacturaModificada is left out of the filter unless this is also set to
    ''' True.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean
    
    ''' <summary>
    ''' Typed as IDFacturaComunitariaType rather than a dedicated key type, so an IDFactura value
    ''' taken from LROperacionIntracomunitariaType can be assigned here directly.
    ''' </summary>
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
    
    ''' <summary>
    ''' Marked XmlIgnore so it never appears as an element. XmlSerializer reads it before writing
    ''' FacturaModificada, and sets it True when reading that element back.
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
    
    Public Property ClavePaginacion() As IDFacturaComunitariaType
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
Partial Public Class IDFacturaConsulta1Type
    
    ''' <summary>
    ''' Its child elements take the namespace named on this class, which differs from the namespace
    ''' on the filter classes that hold it.
    ''' </summary>
    Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' A string, not a Date: the serializer writes whatever text is assigned, with no format check.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
    Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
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
Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Holds either a String or an IDOtroType, and the attributes on Item map each type to its
    ''' element name.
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
    ''' The stored value's type chooses the element: a String such as "ABC123" becomes a NIF
    ''' element, an IDOtroType becomes IDOtro, and any other type cannot be serialized. Reading sets
    ''' Item from whichever of the two elements appears.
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
