' A query filter for cash-collection records: a counterpart, a presentation-date range, a
' modified-collection value and a pagination key holding a counterpart, after RegistroSii's
' members. The properties are field wrappers serialized in declaration order. References left as
' Nothing drop their elements, and CobroModificado is written only when CobroModificadoSpecified
' is True.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosMetalicoType
    Inherits RegistroSii
    
    Private contraparteField As ContraparteConsultaType
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private cobroModificadoField As FacturaModificadaType
    
    ''' <summary>
    ''' CobroModificado reaches the XML only when this flag is True. Deserialization sets the flag
    ''' to True when the element is present, so a False flag after reading means the element was
    ''' absent.
    ''' </summary>
    Private cobroModificadoFieldSpecified As Boolean
    
    ''' <summary>
    ''' The pagination key is an anonymous type holding only a PersonaFisicaJuridicaType, whereas
    ''' Contraparte uses ContraparteConsultaType, so a counterpart object from one cannot be
    ''' assigned to the other.
    ''' </summary>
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
    
    <Global.System.Xml.Serialization.XmlIgnoreAttribute()>  _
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
End Namespace
