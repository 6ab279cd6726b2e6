' Builds a query for received invoices in the ConsultaLR namespace. It adds a single
' FiltroConsulta element to ConsultaInformacion and does no checking.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase que implementa la consulta xml de facturas recibidas
    ''' </summary>
    <Serializable(),
     DesignerCategory("code"),
     DebuggerStepThrough(),
     XmlType(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),
     GeneratedCode("System.Xml", "2.0.50727.8018")>
    Partial Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Typed as LRFiltroRecibidasType. The FiltroConsulta element appears only when this is not
        ''' Nothing.
        ''' </summary>
        Private filtroConsultaField As LRFiltroRecibidasType

        ''' <remarks/>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroRecibidasType)
                Me.filtroConsultaField = Value
            End Set
        End Property
    End Class

End Namespace
