' A query request that extends ConsultaInformacion: it carries the inherited Cabecera header plus
' one LRFiltroCobrosType filter. XmlSerializer writes it under the ConsultaLR.xsd namespace, and
' because the base class lists it with XmlInclude it can also stand wherever a ConsultaInformacion
' is declared.
Option Compare Text

Namespace FacturasRecibidas.gipuzkoa
    <System.SerializableAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Nothing here requires the filter, so a request sent with this left as Nothing omits the
        ''' element.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class
End Namespace
