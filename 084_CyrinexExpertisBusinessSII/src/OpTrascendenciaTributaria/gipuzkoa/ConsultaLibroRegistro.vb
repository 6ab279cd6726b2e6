' Declares three query request types for register-book consultations. Each extends
' ConsultaInformacion with a single FiltroConsulta property typed to its own filter class. There
' is no logic: XmlSerializer writes the filter as a child element in the ConsultaLR schema
' namespace, after the elements contributed by ConsultaInformacion, and leaves it out while it is
' Nothing.
Option Compare Text

Imports Lornezo.Business.SII.OpTrascendenciaTributaria.gipuzkoa

Namespace OpTrascendenciaTributaria.gipuzkoa

    ''' <summary>
    ''' Tipo base para consulta de información recibida en el libro de registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' This is the only state the class adds. A query sent without assigning it carries no
        ''' FiltroConsulta element, and nothing here rejects a missing filter.
        ''' </summary>
        Private mfiltroConsultaField As LRFiltroDetOperIntracomunitariasType

        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType

            Get
                Return Me.mfiltroConsultaField
            End Get
            Set(ByVal value As LRFiltroDetOperIntracomunitariasType)
                Me.mfiltroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo base para consulta de información recibida en el libro de registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Same shape as LRConsultaDetOperIntracomunitariasType. Only the declared filter type
        ''' differs, and that type alone decides which child elements appear under FiltroConsulta.
        ''' </summary>
        Private mfiltroConsultaField As LRFiltroCobrosMetalicoType

        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType

            Get
                Return Me.mfiltroConsultaField
            End Get
            Set(ByVal value As LRFiltroCobrosMetalicoType)
                Me.mfiltroConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Tipo base para consulta de información recibida en el libro de registro
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Getter and setter pass the reference straight through, so the filter object is shared
        ''' with the caller. Changing it after assignment changes what gets serialized.
        ''' </summary>
        Private mfiltroConsultaField As LRFiltroAgenciasViajesType

        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType

            Get
                Return Me.mfiltroConsultaField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesType)
                Me.mfiltroConsultaField = value
            End Set
        End Property
    End Class


End Namespace
