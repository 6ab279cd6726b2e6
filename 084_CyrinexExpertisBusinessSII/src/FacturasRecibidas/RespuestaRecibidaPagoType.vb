' Describes one result line of a RespuestaLRBajaFRecibidasPagosType reply, keyed by an
' IDFacturaRecibidaNombreBCType invoice identifier, with a state, an error code and an error text.
' Unlike the other line types in this document, it has no CSV or RegistroDuplicado member, and
' each property only reads or writes its field.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaRecibidaPagoType

    ''' <summary>
    ''' Invoice key for the line; when it is Nothing, no IDFactura element is written.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Typed xsd:integer in the XML but a String here, so the code is not converted or
    ''' range-checked.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaRecibidaNombreBCType)
        Me.iDFacturaField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = Value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = Value
      End Set
    End Property
  End Class
End Namespace
