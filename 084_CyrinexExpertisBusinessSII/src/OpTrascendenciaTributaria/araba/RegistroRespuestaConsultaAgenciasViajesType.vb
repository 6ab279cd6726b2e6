' Describes one travel-agency entry in a consultation response: the agency data, the presentation
' details and the record status, each a property that only reads or writes a private field.
' XmlSerializer maps the class to the RespuestaConsultaLR namespace, and because no property has
' its own attribute, each element takes its property's name. No value is checked or defaulted, so
' a reference left as Nothing is absent from the XML.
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
  Public Class RegistroRespuestaConsultaAgenciasViajesType

    ''' <summary>
    ''' Travel-agency data reuses RespuestaCobrosMetalicoType. It therefore has the same
    ''' Contraparte, ImporteTotal and EntidadSucedida elements as a cash-receipt response, and a
    ''' change to that type changes both.
    ''' </summary>
    Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoAgenciasViajesField As EstadoFactura2Type

    Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
      Get
        Return Me.datosAgenciasViajesField
      End Get
      Set(value As RespuestaCobrosMetalicoType)
        Me.datosAgenciasViajesField = value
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
    ''' Uses the same status type as invoice records, so status handling written for invoices also
    ''' applies here.
    ''' </summary>
    Public Property EstadoAgenciasViajes() As EstadoFactura2Type
      Get
        Return Me.estadoAgenciasViajesField
      End Get
      Set(value As EstadoFactura2Type)
        Me.estadoAgenciasViajesField = value
      End Set
    End Property

  End Class

End Namespace
