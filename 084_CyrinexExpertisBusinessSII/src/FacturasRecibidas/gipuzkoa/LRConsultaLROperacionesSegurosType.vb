' A query request that extends ConsultaInformacion: it carries the inherited Cabecera plus one
' LRFiltroOperacionesSegurosType filter in FiltroConsulta. The base class lists it with
' XmlInclude, so the serializer accepts it where a ConsultaInformacion is declared.
Option Compare Text

Namespace FacturasRecibidas.gipuzkoa
    <System.SerializableAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Left as Nothing, the FiltroConsulta element is omitted; the class enforces nothing else.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
End Namespace
