' Defines a query filter record that inherits RegistroSii, together with the anonymous nested type
' used for its ClavePaginacion, in the namespace named on the class. The filter mixes counterparty
' types: Contraparte uses ContraparteConsultaType, while the ClavePaginacion element carries a
' PersonaFisicaJuridicaType. A counterparty taken from a stored record therefore fits the key but
' not the filter's Contraparte. RegistroModificado is paired with a Specified flag, and that flag
' alone decides whether the element is written.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrFiltroAgenciasViajesType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroAgenciasViajesType
    Inherits RegistroSii
    
    Private contraparteField As ContraparteConsultaType
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private registroModificadoField As FacturaModificadaType
    
    ''' <summary>
    ''' Gate for RegistroModificado. It defaults to False, so the element is omitted until a caller
    ''' sets it to True.
    ''' </summary>
    Private registroModificadoFieldSpecified As Boolean
    
    Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
    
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
    
    Public Property RegistroModificado() As FacturaModificadaType
        Get
            Return Me.registroModificadoField
        End Get
        Set
            Me.registroModificadoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML. XmlSerializer reads it to decide whether to write
    ''' RegistroModificado, and sets it to True when it reads that element back.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RegistroModificadoSpecified() As Boolean
        Get
            Return Me.registroModificadoFieldSpecified
        End Get
        Set
            Me.registroModificadoFieldSpecified = value
        End Set
    End Property
    
    Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci"& _ 
    "ones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion
    
    ''' <summary>
    ''' Because its class is mapped as an anonymous type, this member is written inside the
    ''' ClavePaginacion element rather than under a named schema type.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
End Class
End Namespace
