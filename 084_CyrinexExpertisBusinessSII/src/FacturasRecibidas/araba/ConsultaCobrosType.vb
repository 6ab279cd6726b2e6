' Query request for cobros. It adds one filter element to the Cabecera header inherited from
' ConsultaInformacion, so XmlSerializer writes Cabecera first and FiltroConsultaCobros after it.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        Private filtroConsultaCobrosField As LRFiltroCobrosType

        ''' <summary>
        ''' When this is null, XmlSerializer writes no FiltroConsultaCobros element, and the request
        ''' carries only the inherited header.
        ''' </summary>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

End Namespace
