' Maps the records returned by the Araba SII query of insurance operations. Each
' RegistroRespuestaConsultaOperacionesSegurosType holds the operation data, the presentation data
' and an EstadoFactura2Type state block. That block reports when the record was last changed, its
' state, and any error code and text. XmlSerializer reads the response into this tree, mapping
' each property to a child element of the same name.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.araba
  ''' <summary>
  ''' TypeName fixes the XML type name as RespuestaOperacionesSegurosType even though the class name
  ''' ends in 1. The class can be renamed without changing the name on the wire, as long as this
  ''' attribute stays.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(TypeName:="RespuestaOperacionesSegurosType", [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RespuestaOperacionesSegurosType1

    Private contraparteField As PersonaFisicaJuridicaType

    Private claveOperacionField As ClaveOperacionType

    ''' <summary>
    ''' The total amount is text: "2500.00" is read and written as exactly those characters, with no
    ''' numeric parsing or rounding.
    ''' </summary>
    Private importeTotalField As String

    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    Public Property ClaveOperacion() As ClaveOperacionType
      Get
        Return Me.claveOperacionField
      End Get
      Set(value As ClaveOperacionType)
        Me.claveOperacionField = value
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
  ''' Clase de mapeo de la respuesta de la consulta de Operaciones de Seguro servicio de Araba
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaOperacionesSegurosType

    ''' <summary>
    ''' Any of the three members may be Nothing when the response omits its element, so check each
    ''' before reading its members.
    ''' </summary>
    Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' Reuses EstadoFactura2Type, the same state block attached to intra-community records, here
    ''' under the element name EstadoOperacionesSeguros.
    ''' </summary>
    Private estadoOperacionesSegurosField As EstadoFactura2Type

    Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
      Get
        Return Me.datosOperacionesSegurosField
      End Get
      Set(value As RespuestaOperacionesSegurosType1)
        Me.datosOperacionesSegurosField = value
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

    Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
      Get
        Return Me.estadoOperacionesSegurosField
      End Get
      Set(value As EstadoFactura2Type)
        Me.estadoOperacionesSegurosField = value
      End Set
    End Property

  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class EstadoFactura2Type

    ''' <summary>
    ''' The timestamp is kept as the text received; nothing converts it to a date.
    ''' </summary>
    Private timestampUltimaModificacionField As String

    Private estadoRegistroField As EstadoRegistroSIIType1

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Public Property TimestampUltimaModificacion() As String
      Get
        Return Me.timestampUltimaModificacionField
      End Get
      Set(value As String)
        Me.timestampUltimaModificacionField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroSIIType1
      Get
        Return Me.estadoRegistroField
      End Get
      Set(value As EstadoRegistroSIIType1)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' DataType integer declares the schema type xs:integer while the value stays a String, so the
    ''' code is read and written without conversion to a .NET number. It stays Nothing when the
    ''' element is absent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' Free-text description that accompanies CodigoErrorRegistro. Both are omitted from the output
    ''' when Nothing.
    ''' </summary>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

  End Class

End Namespace
