' Maps one record returned by the Araba SII query of additional properties. XmlSerializer builds a
' RegistroRespuestaConsultaInmueblesAdicionalesType holding a DatosInmuebleType, with the
' property's situation and cadastral reference, plus the shared presentation data. Each class only
' holds data: element names come from the property names, and namespaces come from each class's
' XmlType attribute.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.araba
  ''' <summary>
  ''' Clase de mapeo de la respuesta de la consulta de Inmuebles Adicionales del servicio de Araba
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>
  Public Class RegistroRespuestaConsultaInmueblesAdicionalesType

    ''' <summary>
    ''' Written under the RespuestaConsultaLR namespace, while SituacionInmueble and
    ''' ReferenciaCatastral inside it use SuministroInformacion, the namespace of DatosInmuebleType.
    ''' It stays Nothing when the element is missing.
    ''' </summary>
    Private datosInmueblesAdicionalesField As DatosInmuebleType

    Private datosPresentacionField As DatosPresentacion2Type

    Public Property DatosInmueblesAdicionales() As DatosInmuebleType
      Get
        Return Me.datosInmueblesAdicionalesField
      End Get
      Set(value As DatosInmuebleType)
        Me.datosInmueblesAdicionalesField = value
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

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class DatosInmuebleType

    Private situacionInmuebleField As SituacionInmuebleType

    ''' <summary>
    ''' The cadastral reference is kept as text exactly as received, so no length or format check
    ''' happens on reading or writing.
    ''' </summary>
    Private referenciaCatastralField As String

    Public Property SituacionInmueble() As SituacionInmuebleType
      Get
        Return Me.situacionInmuebleField
      End Get
      Set(value As SituacionInmuebleType)
        Me.situacionInmuebleField = value
      End Set
    End Property

    Public Property ReferenciaCatastral() As String
      Get
        Return Me.referenciaCatastralField
      End Get
      Set(value As String)
        Me.referenciaCatastralField = value
      End Set
    End Property

  End Class

End Namespace
