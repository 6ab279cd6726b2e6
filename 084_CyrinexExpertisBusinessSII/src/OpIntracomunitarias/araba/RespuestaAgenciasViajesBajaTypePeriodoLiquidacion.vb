' Holds the exercise and period for a travel-agency cancellation response. Being an anonymous
' type, it has no named XML type and is serialized inline as the PeriodoLiquidacion element of
' RespuestaAgenciasViajesBajaType.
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
     XmlType(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     DesignerCategory("code"),
     DebuggerStepThrough()>
    Partial Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Exercise held as text and read or written verbatim, with no conversion to a number.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period with no Specified companion, so its presence in the XML is not controlled by a
        ''' flag.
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
