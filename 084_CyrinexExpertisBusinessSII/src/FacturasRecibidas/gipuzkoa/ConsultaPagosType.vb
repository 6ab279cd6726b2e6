' A query request that extends ConsultaInformacion: it carries the inherited Cabecera plus one
' LRFiltroPagosType filter. XmlSerializer writes it under the ConsultaLR.xsd namespace and accepts
' it as a ConsultaInformacion through the base class's XmlInclude list.
Option Compare Text

Namespace FacturasRecibidas.gipuzkoa
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The filter is optional as far as this class goes; left as Nothing, the element is simply
        ''' omitted.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class
End Namespace
