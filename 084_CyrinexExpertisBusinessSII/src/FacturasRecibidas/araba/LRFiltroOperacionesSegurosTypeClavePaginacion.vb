' Pagination key nested in LRFiltroOperacionesSegurosType that carries a counterparty and an
' operation key. AnonymousType means the schema type has no name of its own, so its content
' appears only inside the ClavePaginacion element.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike the filter's ClaveOperacion, this property has no Specified companion, so no flag
        ''' governs whether it appears in the XML.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

End Namespace
