' Holds one capital-goods entry in a consultation response as four properties, each a pass-through
' to a private field with no validation. XmlSerializer reads or writes them as elements named
' after the properties, in the RespuestaConsultaLR namespace. The record joins three types shared
' with other response records: the intra-community invoice key, the presentation data and the
' status type.
Option Compare Text

Namespace OpTrascendenciaTributaria.araba
  ''' <summary>
  ''' Capital-goods response, keyed by the same IDFacturaComunitariaType as the intra-community
  ''' response. The asset data is held in BienDeInversionType.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaBienesType

    Private iDFacturaField As IDFacturaComunitariaType

    Private datosBienInversionField As BienDeInversionType

    ''' <summary>
    ''' This is the same DatosPresentacion2Type as in the cash-receipt and travel-agency records, so
    ''' presentation data is read the same way for all three.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoFacturaField As EstadoFactura2Type

    Public Property IDFactura() As IDFacturaComunitariaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(value As IDFacturaComunitariaType)
        Me.iDFacturaField = value
      End Set
    End Property

    ''' <summary>
    ''' The asset details are independent of IDFactura, and setting one does not fill the other.
    ''' </summary>
    Public Property DatosBienInversion() As BienDeInversionType
      Get
        Return Me.datosBienInversionField
      End Get
      Set(value As BienDeInversionType)
        Me.datosBienInversionField = value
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

    ''' <summary>
    ''' Record status. If left as Nothing, the EstadoFactura element is omitted.
    ''' </summary>
    Public Property EstadoFactura() As EstadoFactura2Type
      Get
        Return Me.estadoFacturaField
      End Get
      Set(value As EstadoFactura2Type)
        Me.estadoFacturaField = value
      End Set
    End Property

  End Class

End Namespace
