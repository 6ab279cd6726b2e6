' Holds one result entry from the supply response for an intra-community operation cancellation in
' the RespuestaSuministro namespace. The record is identified by IDFactura and RefExterna rather
' than by a period and counterparty. It also carries the record status, an error code and
' description, and a CSV string. Each property only stores and returns its field.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpIntracomunitarias.araba
    ''' <summary>
    ''' Clase que representa la respuesta flujoSuministo de una baja de operaciones comunitarias
    ''' </summary>
    <Serializable(),
     XmlType(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"),
     GeneratedCode("System.Xml", "2.0.50727.8018"),
     DesignerCategory("code"),
     DebuggerStepThrough()>
    Partial Public Class RespuestaComunitariaBajaType

        ''' <summary>
        ''' Typed as IDFacturaComunitariaType, which differs from the identifier types used by the
        ''' issued-invoice classes.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' External reference as plain text. It is left out of the XML when Nothing.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Stored as a String while its property marks the element as xsd:integer, so the code
        ''' remains text rather than a parsed number.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' CSV value read as text and kept unchanged.
        ''' </summary>
        Private cSVField As String

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = Value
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
