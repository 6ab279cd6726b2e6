' Maps one result line of a RespuestaLRBajaFEmitidasType reply, which holds an array of these
' lines in RespuestaLinea. It has the same invoice key, external reference, state, error and CSV
' fields as the other line types, but no RegistroDuplicado member, so it has no property to
' receive a duplicate-record block.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaExpedidaBajaType

    ''' <summary>
    ''' The invoice key is typed IDFacturaExpedidaType, which differs from the
    ''' IDFacturaComunitariaType key used by RespuestaComunitariaType.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType

    Private refExternaField As String

    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' The schema types this element as xsd:integer, yet it is stored as a String, so no numeric
    ''' conversion or range check applies.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    ''' <summary>
    ''' Stored unchanged; when it is Nothing, the element is left out of the serialized output.
    ''' </summary>
    Private cSVField As String

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaExpedidaType)
        Me.iDFacturaField = Value
      End Set
    End Property

    '''<remarks/>
    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = Value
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

    '''<remarks/>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = Value
      End Set
    End Property
  End Class

End Namespace
