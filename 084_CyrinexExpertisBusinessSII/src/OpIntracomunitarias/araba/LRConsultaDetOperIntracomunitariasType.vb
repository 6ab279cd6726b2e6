' Builds a detailed query on intra-community operations in the ConsultaLR namespace. It adds only
' the FiltroConsulta element to ConsultaInformacion and passes the assigned filter through without
' checks.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase Que implementa la consulta xml para una consulta detallada sobre operaciones intracomunitarias
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     Serializable(),
     DesignerCategory("code"),
     DebuggerStepThrough(),
     XmlType(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>
    Partial Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Typed as LRFiltroDetOperIntracomunitariasType. When left Nothing, the FiltroConsulta
        ''' element is not written.
        ''' </summary>
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        ''' <remarks/>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = Value
            End Set
        End Property
    End Class

End Namespace
