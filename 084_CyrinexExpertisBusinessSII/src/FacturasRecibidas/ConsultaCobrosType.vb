' Adds one element, FiltroConsultaCobros of type LRFiltroCobrosType, to the members inherited from
' ConsultaInformacion. XmlSerializer writes the inherited elements first and then this one in the
' ConsultaLR.xsd namespace, and leaves it out while the property is Nothing.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class ConsultaCobrosType
    Inherits ConsultaInformacion
    
    Private filtroConsultaCobrosField As LRFiltroCobrosType
    
    Public Property FiltroConsultaCobros() As LRFiltroCobrosType
        Get
            Return Me.filtroConsultaCobrosField
        End Get
        Set
            Me.filtroConsultaCobrosField = value
        End Set
    End Property
End Class
End Namespace
