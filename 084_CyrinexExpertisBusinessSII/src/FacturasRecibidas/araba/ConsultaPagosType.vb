' Holds a payments query request for the XML serializer, in the ConsultaLR.xsd namespace. It adds
' one filter to what ConsultaInformacion carries, and the class keeps no other state.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Payments query request. The Cabecera inherited from ConsultaInformacion is written
        ''' before FiltroConsultaPagos.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        ''' <summary>
        ''' No XmlElement attribute is set, so the element name is the property name. A Nothing
        ''' value leaves the element out when serializing.
        ''' </summary>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class


End Namespace
