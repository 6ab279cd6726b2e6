' Models the cash-receipt entries of a consultation response. RespuestaCobrosMetalicoType carries
' the counterparty, total amount and succeeded entity. RegistroRespuestaConsultaCobrosMetalicoType
' wraps it with presentation data and a status to form one record. Both classes are plain
' containers whose properties only read or write private fields, mapped by XmlSerializer to the
' RespuestaConsultaLR namespace.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.araba
  ''' <summary>
  ''' The response-side counterpart of LRCobrosMetalicoType, with the same three elements. It is
  ''' declared in the RespuestaConsultaLR namespace and has no RegistroSii base members. It is also
  ''' used for travel-agency data.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RespuestaCobrosMetalicoType

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' The total is kept as a String, so the serializer copies the text unchanged. Callers must
    ''' parse it themselves, and no number format or range is enforced here.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' This is a different type from Contraparte, so code that fills both cannot pass the same
    ''' object to both properties.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    Public Property ImporteTotal() As String
      Get
        Return Me.importeTotalField
      End Get
      Set(value As String)
        Me.importeTotalField = value
      End Set
    End Property

    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
      Get
        Return Me.entidadSucedidaField
      End Get
      Set(value As PersonaFisicaJuridicaUnicaESType)
        Me.entidadSucedidaField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Mirrors the travel-agency record field for field, except for the names of the data and status
  ''' elements.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaCobrosMetalicoType

    ''' <summary>
    ''' Each property maps to one element, written in declaration order: DatosCobroMetalico,
    ''' DatosPresentacion, EstadoCobroMetalico.
    ''' </summary>
    Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoCobroMetalicoField As EstadoFactura2Type

    Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
      Get
        Return Me.datosCobroMetalicoField
      End Get
      Set(value As RespuestaCobrosMetalicoType)
        Me.datosCobroMetalicoField = value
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
    ''' The status uses the invoice status type EstadoFactura2Type, as the other record types do,
    ''' and it is omitted from the XML if left as Nothing.
    ''' </summary>
    Public Property EstadoCobroMetalico() As EstadoFactura2Type
      Get
        Return Me.estadoCobroMetalicoField
      End Get
      Set(value As EstadoFactura2Type)
        Me.estadoCobroMetalicoField = value
      End Set
    End Property

  End Class

End Namespace
