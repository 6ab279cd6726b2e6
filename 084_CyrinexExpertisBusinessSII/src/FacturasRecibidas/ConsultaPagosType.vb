' Extends ConsultaInformacion with a single FiltroConsultaPagos element of type LRFiltroPagosType.
' On serialization the inherited members come first and this element follows in the ConsultaLR.xsd
' namespace; it is skipped entirely while the property holds Nothing.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class ConsultaPagosType
    Inherits ConsultaInformacion
    
    Private filtroConsultaPagosField As LRFiltroPagosType
    
    Public Property FiltroConsultaPagos() As LRFiltroPagosType
        Get
            Return Me.filtroConsultaPagosField
        End Get
        Set
            Me.filtroConsultaPagosField = value
        End Set
    End Property
End Class
End Namespace
