' Maps the XML sent to the Araba SII service to supply records of cash collections. A
' SuministroLRCobrosMetalico carries a list of LRCobrosMetalicoType records, and each record names
' its counterparty through PersonaFisicaJuridicaType, which identifies the party either by NIF
' text or by an IDOtroType foreign identifier. XmlSerializer drives all of it: the classes hold
' only fields behind plain properties, and each class's XmlType namespace decides whether its
' child elements fall under the SuministroLR or the SuministroInformacion schema namespace.
' DatosPagoCobroType, DatosPresentacion2Type and PersonaFisicaJuridicaUnicaESType are reused by
' the response classes in the other files.
Option Compare Text

Namespace OpTrascendenciaTributaria.araba
  ''' <summary>
  ''' Suministro de registros de los cobros en metalico
  ''' </summary>
  ''' <remarks>
  ''' </remarks>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>
  Public Class SuministroLRCobrosMetalico
    Inherits SuministroInformacion

    ''' <summary>
    ''' Backing array for the records. Nothing and an empty array both produce no
    ''' RegistroLRCobrosMetalico elements. Members inherited from SuministroInformacion are written
    ''' before this array, because XmlSerializer serializes base class members first.
    ''' </summary>
    Private registroLRCobrosMetalicoField() As LRCobrosMetalicoType

    ''' <summary>
    ''' With no XmlArray wrapper the array is flattened: each item is written as its own
    ''' RegistroLRCobrosMetalico element directly inside the parent. On reading, every such element
    ''' becomes one array entry, in document order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobrosMetalico")>
    Public Property RegistroLRCobrosMetalico() As LRCobrosMetalicoType()
      Get
        Return Me.registroLRCobrosMetalicoField
      End Get
      Set(value As LRCobrosMetalicoType())
        Me.registroLRCobrosMetalicoField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' One cash-collection record, with the schema type name LRCobrosMetalicoType. The members it
  ''' inherits from RegistroSii come before Contraparte, ImporteTotal and EntidadSucedida in the
  ''' output.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>
  Public Class LRCobrosMetalicoType
    Inherits RegistroSii

    ''' <summary>
    ''' The Contraparte element itself is qualified with this type's SuministroLR namespace. The
    ''' elements inside it take the SuministroInformacion namespace of PersonaFisicaJuridicaType, so
    ''' one record mixes both namespaces.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' The amount is kept as text and written exactly as set, so decimal places and the separator
    ''' are up to the caller. For example, "1500.50" goes out unchanged, while 1500.5 formatted
    ''' under a culture that uses a comma would go out as "1500,5".
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' When this is left as Nothing, the EntidadSucedida element is omitted entirely rather than
    ''' written empty.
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

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class PersonaFisicaJuridicaType

    ''' <summary>
    ''' NombreRazon and NIFRepresentante are written before the Item choice because members
    ''' serialize in declaration order. Each is omitted when Nothing.
    ''' </summary>
    Private nombreRazonField As String

    Private nIFRepresentanteField As String

    ''' <summary>
    ''' Holds either a String or an IDOtroType. The element name used for it depends on the runtime
    ''' type of the value.
    ''' </summary>
    Private itemField As Object

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    Public Property NIFRepresentante() As String
      Get
        Return Me.nIFRepresentanteField
      End Get
      Set(value As String)
        Me.nIFRepresentanteField = value
      End Set
    End Property

    ''' <summary>
    ''' The serializer picks the element from the runtime type: a String is written as NIF and an
    ''' IDOtroType as IDOtro, while any other type makes serialization throw
    ''' InvalidOperationException. On reading, callers must test which type came back, for instance
    ''' with TypeOf p.Item Is String.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(value As Object)
        Me.itemField = value
      End Set
    End Property

  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class IDOtroType

    ''' <summary>
    ''' Paired with CodigoPaisSpecified: XmlSerializer writes CodigoPais only when that flag is
    ''' True. When reading a document that contains the element, it sets the flag to True.
    ''' </summary>
    Private codigoPaisField As CountryType2

    Private codigoPaisFieldSpecified As Boolean

    Private iDTypeField As PersonaFisicaJuridicaIDTypeType

    Private idField As String

    Public Property CodigoPais() As CountryType2
      Get
        Return Me.codigoPaisField
      End Get
      Set(value As CountryType2)
        Me.codigoPaisField = value
      End Set
    End Property

    ''' <summary>
    ''' Excluded from the XML itself. Its default is False, so a value assigned to CodigoPais is
    ''' silently left out of the output unless this flag is also set to True.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property CodigoPaisSpecified() As Boolean
      Get
        Return Me.codigoPaisFieldSpecified
      End Get
      Set(value As Boolean)
        Me.codigoPaisFieldSpecified = value
      End Set
    End Property

    Public Property IDType() As PersonaFisicaJuridicaIDTypeType
      Get
        Return Me.iDTypeField
      End Get
      Set(value As PersonaFisicaJuridicaIDTypeType)
        Me.iDTypeField = value
      End Set
    End Property

    Public Property ID() As String
      Get
        Return Me.idField
      End Get
      Set(value As String)
        Me.idField = value
      End Set
    End Property

  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class DatosPagoCobroType

    ''' <summary>
    ''' Date and amount are held as text, so they are read and written without parsing. Nothing here
    ''' checks their format.
    ''' </summary>
    Private fechaField As String

    Private importeField As String

    Private medioField As MedioPagoType

    Private cuenta_O_MedioField As String

    Public Property Fecha() As String
      Get
        Return Me.fechaField
      End Get
      Set(value As String)
        Me.fechaField = value
      End Set
    End Property

    Public Property Importe() As String
      Get
        Return Me.importeField
      End Get
      Set(value As String)
        Me.importeField = value
      End Set
    End Property

    Public Property Medio() As MedioPagoType
      Get
        Return Me.medioField
      End Get
      Set(value As MedioPagoType)
        Me.medioField = value
      End Set
    End Property

    Public Property Cuenta_O_Medio() As String
      Get
        Return Me.cuenta_O_MedioField
      End Get
      Set(value As String)
        Me.cuenta_O_MedioField = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Presentation data attached to each consulted record in the response classes. All three values
  ''' are plain text, passed through unchanged.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class DatosPresentacion2Type

    Private nIFPresentadorField As String

    Private timestampPresentacionField As String

    Private cSVField As String

    Public Property NIFPresentador() As String
      Get
        Return Me.nIFPresentadorField
      End Get
      Set(value As String)
        Me.nIFPresentadorField = value
      End Set
    End Property

    Public Property TimestampPresentacion() As String
      Get
        Return Me.timestampPresentacionField
      End Get
      Set(value As String)
        Me.timestampPresentacionField = value
      End Set
    End Property

    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(value As String)
        Me.cSVField = value
      End Set
    End Property

  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
  Public Class PersonaFisicaJuridicaUnicaESType

    ''' <summary>
    ''' Unlike PersonaFisicaJuridicaType, this type has no choice element: the party is identified
    ''' only by a NIF string, with no IDOtro alternative.
    ''' </summary>
    Private nombreRazonField As String

    Private nIFField As String

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    Public Property NIF() As String
      Get
        Return Me.nIFField
      End Get
      Set(value As String)
        Me.nIFField = value
      End Set
    End Property

  End Class

End Namespace
