' XML-serializable query message extending ConsultaInformacion with an element typed
' LRFiltroOperacionesSegurosType, serialized in the ConsultaLR.xsd namespace after the base
' members. The element takes its name from the property, FiltroConsulta, and a Nothing value omits
' it.
Namespace OpIntracomunitarias.bizkaia

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
End Namespace
