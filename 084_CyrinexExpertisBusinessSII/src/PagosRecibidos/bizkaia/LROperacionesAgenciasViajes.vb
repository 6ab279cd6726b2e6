' Defines a ConsultaLR query filter keyed by counterpart, submission-date range and
' modified-record flag, together with the anonymous class used as its pagination key. The filter
' holds one key instance in ClavePaginacion, and XmlSerializer writes it as a child element whose
' schema type has no name of its own. The filter's Contraparte is declared as
' ContraparteConsultaType, while the key's Contraparte is declared as PersonaFisicaJuridicaType.
' The two are therefore set independently.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     DesignerCategoryAttribute("code"), _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion

        ''' <summary>
        ''' Sole member of the key. A Nothing value still leaves an empty ClavePaginacion element
        ''' whenever the key object itself is assigned.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

    End Class

    ''' <summary>
    ''' Clase de espera para almacenar, por separado, los datos del registro de consulta y la clave de paginación
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     DesignerCategoryAttribute("code"), _
     XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private registroModificadoField As FacturaModificadaType

        ''' <summary>
        ''' RegistroModificado reaches the XML only while this is True. Deserialization sets the
        ''' flag when the element is present, so readers can tell an absent element from a default
        ''' value.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean

        ''' <summary>
        ''' Nothing omits ClavePaginacion entirely. An instance, even one with no counterpart set,
        ''' still produces the element.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.registroModificadoField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer links this flag to RegistroModificado purely by name, so renaming either
        ''' property breaks the gating. XmlIgnore keeps the flag out of the XML.
        ''' </summary>
        <XmlIgnoreAttribute()> _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property

    End Class

End Namespace
