' Defines an XML-serializable ConsultaLR query request that adds one filter, of type
' LRFiltroOperacionesSegurosType, to the members inherited from ConsultaInformacion. XmlSerializer
' emits the inherited members before this FiltroConsulta element.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRConsultaLROperacionesSegurosType
    Inherits ConsultaInformacion
    
    ''' <summary>
    ''' Wraps LRFiltroOperacionesSegurosType after the inherited ConsultaInformacion members. If it
    ''' is Nothing, the FiltroConsulta element is omitted.
    ''' </summary>
    Private filtroConsultaField As LRFiltroOperacionesSegurosType
    
    ''' <summary>
    ''' The element name FiltroConsulta is taken from this property name, because no XmlElement
    ''' attribute overrides it.
    ''' </summary>
    Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
        Get
            Return Me.filtroConsultaField
        End Get
        Set
            ' The setter performs no validation, so Nothing is accepted.
            Me.filtroConsultaField = value
        End Set
    End Property
End Class
End Namespace
