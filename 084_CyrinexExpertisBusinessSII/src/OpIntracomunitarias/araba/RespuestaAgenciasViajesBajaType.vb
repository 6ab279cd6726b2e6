' Holds one result entry from the supply response for a travel-agency cancellation in the
' RespuestaSuministro namespace. It combines the settlement period, the counterparty, the record
' status, an error code and description, and a CSV string. Every property only stores and returns
' its field, so relating EstadoRegistro to the error fields is left to the code that reads it.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase que representa la respuesta flujoSuministo de una baja de agencias de viajes
    ''' Se genera automáticamente
    ''' </summary>
    <Serializable(),
     DesignerCategory("code"),
     XmlType(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),
     DebuggerStepThrough(),
     GeneratedCode("System.Xml", "2.0.50727.8018")>
    Public Class RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' Instance of the anonymous nested type holding the exercise and period, serialized as the
        ''' PeriodoLiquidacion element.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Kept as a String even though its property declares the element as xsd:integer through
        ''' XmlElement DataType, so the code stays text in memory.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Error description as received. It is not derived from codigoErrorRegistroField.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV text kept exactly as read; nothing in this class builds or checks it.
        ''' </summary>
        Private cSVField As String

        ''' <remarks/>
        Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = Value
            End Set
        End Property

        ''' <remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = Value
            End Set
        End Property

        ''' <remarks/>
        <XmlElement(DataType:="integer")>
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = Value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = Value
            End Set
        End Property

        ''' <remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = Value
            End Set
        End Property
    End Class

End Namespace
