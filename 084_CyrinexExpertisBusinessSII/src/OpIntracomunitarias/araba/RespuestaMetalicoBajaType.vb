' Holds one result entry from the supply response for a cash-collection cancellation in the
' RespuestaSuministro namespace. It carries the settlement period, the counterparty, the record
' status, an error code and description, and a CSV string. All properties are plain storage, so
' any interpretation of status against error fields happens in the caller.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase que representa la respuesta flujoSuministo de una baja de cobros en metálico
    ''' </summary>
    <Serializable(),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     XmlType(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),
     DesignerCategory("code"),
     DebuggerStepThrough()>
    Partial Public Class RespuestaMetalicoBajaType

        ''' <summary>
        ''' Anonymous nested type with the exercise and period, written inline as
        ''' PeriodoLiquidacion.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Counterparty of the cancelled record. It is omitted from the XML when Nothing.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Kept as text even though the property declares it as xsd:integer, so reading it as a
        ''' number is left to the caller.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV text as received; not derived or validated here.
        ''' </summary>
        Private cSVField As String

        ''' <remarks/>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RespuestaMetalicoBajaTypePeriodoLiquidacion)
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
