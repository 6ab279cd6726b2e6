' Represents an XML-serializable query request in the ConsultaLR schema namespace that extends
' ConsultaInformacion with a single filter of type LRFiltroInmueblesAdicionalesType. When
' serialized, XmlSerializer writes the inherited ConsultaInformacion members first and this filter
' after them.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class ConsultaInmueblesAdicionalesType
    Inherits ConsultaInformacion
    
    ''' <summary>
    ''' Pairs the inherited ConsultaInformacion members with one filter. Leaving the filter as
    ''' Nothing omits the FiltroConsultaInmueblesAdicionales element entirely.
    ''' </summary>
    Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
    
    ''' <summary>
    ''' No XmlElement attribute is applied, so the serialized element name comes straight from this
    ''' property name.
    ''' </summary>
    Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
        Get
            Return Me.filtroConsultaInmueblesAdicionalesField
        End Get
        Set
            ' Any value, including Nothing, is stored without checks.
            Me.filtroConsultaInmueblesAdicionalesField = value
        End Set
    End Property
End Class
End Namespace
