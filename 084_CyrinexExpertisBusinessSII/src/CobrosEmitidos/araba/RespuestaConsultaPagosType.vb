' Adds record entries and a numeric pagination key to the layout of
' RespuestaConsultaFacturaPagosType, in the RespuestaConsultaLR namespace. The full element
' sequence is Cabecera, IDFactura, IndicadorPaginacion, ResultadoConsulta, then these members.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018")>
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' Written as repeated RegistroRespuestaConsultaPagos elements with no wrapper; Nothing or
        ''' an empty array writes none.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' A Double, so it cannot be Nothing and starts at 0; only the companion flag says whether
        ''' a key exists. For example, a key of 0 with ClavePaginacionSpecified False is not
        ''' written, while 0 with the flag True goes out as an element holding 0.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        <System.Xml.Serialization.XmlElement("RegistroRespuestaConsultaPagos")>
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(value As RegistroRespuestaConsultaPagosType())
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property

    End Class
End Namespace
