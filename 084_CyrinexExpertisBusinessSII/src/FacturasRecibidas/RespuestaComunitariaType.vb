' Models one result line for an invoice identified by an IDFacturaComunitariaType, in the
' RespuestaSuministro.xsd namespace, ready for XmlSerializer. Besides the invoice key, it carries
' an external reference, the record state, an error code and text, a CSV and an optional
' RegistroDuplicadoType block. Each property is a plain pass-through to its field, with no
' validation.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
      SerializableAttribute(), _
      System.Diagnostics.DebuggerStepThroughAttribute(), _
      System.ComponentModel.DesignerCategoryAttribute("code"), _
      XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
  Public Class RespuestaComunitariaType

    ''' <summary>
    ''' Key that ties this line back to the submitted invoice; when it is Nothing, IDFactura is
    ''' omitted on output.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Free text carried on each line; no length or content checks are made here.
    ''' </summary>
    Private refExternaField As String

    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Text field for an element typed xsd:integer, so this class never converts the values to a
    ''' number.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Filled only when the reply includes a RegistroDuplicado element; otherwise it remains
    ''' Nothing.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType

    ''' <remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaComunitariaType)
        Me.iDFacturaField = Value
      End Set
    End Property

    ''' <remarks/>
    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = Value
      End Set
    End Property

    ''' <remarks/>
    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = Value
      End Set
    End Property

    ''' <remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = Value
      End Set
    End Property

    ''' <remarks/>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = Value
      End Set
    End Property

    ''' <remarks/>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = Value
      End Set
    End Property

    ''' <remarks/>
    Public Property RegistroDuplicado() As RegistroDuplicadoType
      Get
        Return Me.registroDuplicadoField
      End Get
      Set(ByVal value As RegistroDuplicadoType)
        Me.registroDuplicadoField = Value
      End Set
    End Property
  End Class

End Namespace
