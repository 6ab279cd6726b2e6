' Extends RespuestaConsultaInmueblesType with an array of
' RegistroRespuestaConsultaInmueblesAdicionalesType records, in the RespuestaConsultaLR namespace.
' The full element sequence is Cabecera, IDFactura, ResultadoConsulta and then the records.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba
    ''' <remarks/>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' XmlSerializer writes this array as one RegistroRespuestaConsultaInmueblesAdicionales
        ''' element per item, with no wrapper element. Nothing and an empty array both produce no
        ''' elements.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        <System.Xml.Serialization.XmlElement("RegistroRespuestaConsultaInmueblesAdicionales")>
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property

    End Class
End Namespace
