' Defines two XML-serializable query filters for the ConsultaLR schema, one for received invoices
' and one for issued invoices, both derived from RegistroSii. Each filter holds an invoice
' identifier, two date ranges of the same range type, optional FacturaModificada and EstadoCuadre
' values, and a ClavePaginacion typed as an invoice identifier. XmlSerializer maps each public
' property to an element. FacturaModificada and EstadoCuadre are written only while their paired
' Specified flags are True, so callers must set each flag alongside its value. The classes only
' store values and run no other logic.
Option Compare Text

Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace CobrosEmitidos.gipuzkoa
''' <summary>
''' XmlType puts this type's elements under the ConsultaLR.xsd namespace, so changing that string
''' would stop the output from matching the schema. DebuggerStepThrough makes the debugger step over
''' these accessors.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroRecibidasType
    Inherits RegistroSii

    ''' <summary>
    ''' Typed IDFacturaConsulta1Type here, while the issued-invoice filter uses
    ''' IDFacturaConsulta2Type, so one filter's identifier cannot be assigned to the other.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private fechaCuadreField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Presence switch for FacturaModificada. While it is False, XmlSerializer leaves that element
    ''' out of the output. When reading XML, the serializer sets it to True only if the element is
    ''' present.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    Private estadoCuadreField As EstadoCuadreType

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
    ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer links it to FacturaModificada
    ''' through the Specified name suffix, so renaming either property breaks the link.
    ''' </summary>
    <XmlIgnore()> _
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

    ''' <summary>
    ''' For example, setting EstadoCuadre without also setting EstadoCuadreSpecified to True sends a
    ''' filter with no EstadoCuadre element.
    ''' </summary>
    <XmlIgnore()> _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Typed IDFacturaRecibidaNombreBCType here, but IDFacturaExpedidaBCType in the issued-invoice
    ''' filter. A Nothing value adds no element to the serialized filter.
    ''' </summary>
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
''' Mirrors LRFiltroRecibidasType, but adds Contraparte and uses different types for IDFactura and
''' ClavePaginacion. The Specified flags follow the same presence rule.
''' </summary>
<System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroEmitidasType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaConsulta2Type

    ''' <summary>
    ''' Contraparte exists only on this filter. If it is left as Nothing, no element is written for
    ''' it.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private fechaCuadreField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    ''' <summary>
    ''' Must be True for FacturaModificada to be serialized. A default False drops the value
    ''' silently, even if FacturaModificada was assigned.
    ''' </summary>
    Private facturaModificadaFieldSpecified As Boolean

    Private estadoCuadreField As EstadoCuadreType

    ''' <summary>
    ''' Must be True for EstadoCuadre to be serialized. It is filled in on deserialization when the
    ''' element appears in the XML.
    ''' </summary>
    Private estadoCuadreFieldSpecified As Boolean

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

    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML, and the Specified suffix ties it to
    ''' FacturaModificada, as in the received-invoice filter.
    ''' </summary>
    <XmlIgnore()> _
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

    <XmlIgnore()> _
    Public Property EstadoCuadreSpecified() As Boolean
        Get
            Return Me.estadoCuadreFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.estadoCuadreFieldSpecified = value
        End Set
    End Property

    ''' <summary>
    ''' Uses the issued-invoice identifier type, so a key read from a received-invoice query cannot
    ''' be passed here unchanged.
    ''' </summary>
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
