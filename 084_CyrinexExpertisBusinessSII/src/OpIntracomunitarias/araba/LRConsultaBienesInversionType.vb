' Builds a query for capital-goods records in the ConsultaLR namespace. It extends
' ConsultaInformacion with a single FiltroConsulta element that is stored and returned unchanged.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase que representa el xml para la consulta de bienes de inversión
    ''' </summary>
    <Serializable(),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     DesignerCategory("code"),
     DebuggerStepThrough(),
     XmlType(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>
    Partial Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Typed as LRFiltroBienInversionType, so only that filter shape can be assigned. A Nothing
        ''' value omits FiltroConsulta from the XML.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType

        ''' <remarks/>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroBienInversionType)
                Me.filtroConsultaField = Value
            End Set
        End Property
    End Class

End Namespace
