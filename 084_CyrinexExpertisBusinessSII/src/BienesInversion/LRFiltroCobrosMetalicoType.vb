' Defines a query filter record that inherits RegistroSii, and the anonymous nested type behind
' its ClavePaginacion. It is laid out like the filter in LRFiltroAgenciasViajesType, with
' CobroModificado in place of RegistroModificado. Contraparte here takes ContraparteConsultaType,
' whereas the ClavePaginacion element holds a PersonaFisicaJuridicaType, so the two counterparty
' values are of different types. CobroModificado is written only when CobroModificadoSpecified is
' True.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrFiltroCobroMetalicoType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroCobrosMetalicoType
    Inherits RegistroSii
    
    Private contraparteField As ContraparteConsultaType
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private cobroModificadoField As FacturaModificadaType
    
    ''' <summary>
    ''' False by default, which keeps CobroModificado out of the request until a caller sets it.
    ''' </summary>
    Private cobroModificadoFieldSpecified As Boolean
    
    Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion
    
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
    
    Public Property CobroModificado() As FacturaModificadaType
        Get
            Return Me.cobroModificadoField
        End Get
        Set
            Me.cobroModificadoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlIgnore hides this flag from the XML. XmlSerializer uses it to gate CobroModificado on
    ''' write, and sets it True on read when that element is present. For example, if
    ''' CobroModificado is set but this stays False, the filter goes out without it.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CobroModificadoSpecified() As Boolean
        Get
            Return Me.cobroModificadoFieldSpecified
        End Get
        Set
            Me.cobroModificadoFieldSpecified = value
        End Set
    End Property
    
    Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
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
Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
    
    ''' <summary>
    ''' This member is written inside the ClavePaginacion element, since its class is mapped as an
    ''' anonymous type rather than a named one.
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
