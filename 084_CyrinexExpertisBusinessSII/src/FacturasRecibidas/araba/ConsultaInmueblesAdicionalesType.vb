' Query request for inmuebles adicionales. It inherits the Cabecera header from
' ConsultaInformacion and adds one filter, which is serialized after the header.
Imports System.Xml.Serialization


Namespace FacturasRecibidas.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        ''' <summary>
        ''' A null filter is left out of the XML, since XmlSerializer writes no empty element for
        ''' it, so the request would consist of the header alone.
        ''' </summary>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
End Namespace
