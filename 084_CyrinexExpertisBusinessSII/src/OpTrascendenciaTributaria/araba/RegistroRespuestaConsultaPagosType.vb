' Maps one record returned by the Araba SII query of payments. It mirrors the collections record,
' with DatosPago in place of DatosCobro holding the same DatosPagoCobroType date, amount and
' means, alongside the presentation data.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.araba
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaPagosType

    ''' <summary>
    ''' If the DatosPago element is absent from the response, this stays Nothing, so readers must
    ''' check it before using its members.
    ''' </summary>
    Private datosPagoField As DatosPagoCobroType

    Private datosPresentacionField As DatosPresentacion2Type

    Public Property DatosPago() As DatosPagoCobroType
      Get
        Return Me.datosPagoField
      End Get
      Set(value As DatosPagoCobroType)
        Me.datosPagoField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacion2Type
      Get
        Return Me.datosPresentacionField
      End Get
      Set(value As DatosPresentacion2Type)
        Me.datosPresentacionField = value
      End Set
    End Property

  End Class

End Namespace
