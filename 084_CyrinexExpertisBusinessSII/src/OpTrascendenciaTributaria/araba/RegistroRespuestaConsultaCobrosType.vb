' Maps one record returned by the Araba SII read-only query of collections. XmlSerializer fills
' DatosCobro with the date, amount, means and account of the collection, and DatosPresentacion
' with who submitted it and when.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.araba

  ''' <summary>
  ''' Clase de mapeo de la respuesta de la consulta de Solo Lectura de Cobros servicio de Araba
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaCobrosType

    ''' <summary>
    ''' Both elements sit in the RespuestaConsultaLR namespace of this type, while their inner
    ''' elements use SuministroInformacion. Either property stays Nothing when its element is absent
    ''' from the response.
    ''' </summary>
    Private datosCobroField As DatosPagoCobroType

    Private datosPresentacionField As DatosPresentacion2Type

    Public Property DatosCobro() As DatosPagoCobroType
      Get
        Return Me.datosCobroField
      End Get
      Set(value As DatosPagoCobroType)
        Me.datosCobroField = value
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
