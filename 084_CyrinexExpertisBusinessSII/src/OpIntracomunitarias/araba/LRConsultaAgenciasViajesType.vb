' Builds a query for travel-agency records in the ConsultaLR namespace. It adds only the
' FiltroConsulta element to what it inherits from ConsultaInformacion and stores the filter
' unchanged.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase usada desde el XSD de la consulta a la agencia de viajes
    ''' </summary>
    <Serializable(),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     DesignerCategory("code"),
     DebuggerStepThrough(),
     XmlType(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>
    Partial Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter written as the FiltroConsulta element. While it is Nothing the serializer leaves
        ''' the element out.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        ''' <remarks/>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = Value
            End Set
        End Property
    End Class

End Namespace
