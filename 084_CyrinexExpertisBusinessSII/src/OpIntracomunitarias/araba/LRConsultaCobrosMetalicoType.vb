' Builds a query for cash-collection records in the ConsultaLR namespace. It adds one
' FiltroConsulta element to ConsultaInformacion and keeps the filter as given.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase que implementa la consulta de cobros en metálico
    ''' </summary>
    <Serializable(),
     DesignerCategory("code"),
     DebuggerStepThrough(),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     XmlType(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>
    Partial Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Typed as LRFiltroCobrosMetalicoType. The FiltroConsulta element is written only when
        ''' this is not Nothing.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        ''' <remarks/>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = Value
            End Set
        End Property
    End Class

End Namespace
