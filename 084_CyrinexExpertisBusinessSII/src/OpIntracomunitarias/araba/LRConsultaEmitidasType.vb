' Builds a query for issued invoices in the ConsultaLR namespace. It extends ConsultaInformacion
' with one FiltroConsulta element that is stored as given.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase que implementa la consulta xml para una consulta de facturas emitidas
    ''' </summary>
    <Serializable(),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     DebuggerStepThrough(),
     DesignerCategory("code"),
     XmlType(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>
    Partial Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Typed as LRFiltroEmitidasType. A Nothing value means the FiltroConsulta element is
        ''' omitted from the request.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType

        ''' <remarks/>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroEmitidasType)
                Me.filtroConsultaField = Value
            End Set
        End Property
    End Class

End Namespace
