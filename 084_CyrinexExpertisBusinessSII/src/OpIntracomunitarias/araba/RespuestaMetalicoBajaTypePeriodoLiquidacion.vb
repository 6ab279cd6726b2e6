' Holds the exercise and period for a cash-collection cancellation response. As an anonymous type,
' it is serialized only inline as the PeriodoLiquidacion element of RespuestaMetalicoBajaType.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Representa la parte de la respuesta del flujo de suministro que contiene el ejercicio y el periodo
    ''' </summary>
    <Serializable(),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     XmlType(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),
     DebuggerStepThrough(),
     DesignerCategory("code")>
    Partial Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Exercise kept as a String and copied verbatim in both directions.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period with no Specified flag, so no flag gates whether it is written.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(value As String)
                Me.ejercicioField = Value
            End Set
        End Property

        ''' <remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = Value
            End Set
        End Property
    End Class

End Namespace
