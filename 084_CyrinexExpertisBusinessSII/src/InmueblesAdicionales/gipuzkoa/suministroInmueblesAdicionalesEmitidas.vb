' Holds query-filter classes, and the identifier shapes they nest, as plain classes that
' XmlSerializer maps to XML. LRFiltroPagosType and LRFiltroCobrosType each pair an invoice
' identifier with an optional numeric pagination key. Several identifier classes name the issuer
' by NombreRazon together with exactly one of a NIF string or an IDOtroType, and that choice is
' resolved by the runtime type of Item. The filter classes use the query schema namespace and the
' identifier classes use the supply-information namespace, which decides the namespace of each
' child element written. Nothing computes or validates: dates and names are raw text, and the
' pagination key is sent only while its Specified flag is True.
Option Compare Text
Option Explicit On
Option Strict On

Namespace InmueblesAdicionales.gipuzkoa

  ''' <summary>
  ''' Payment filter. IDFactura selects the invoice by issuer, number and date, and ClavePaginacion
  ''' optionally adds a numeric pagination key.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
  Public Class LRFiltroPagosType

    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    ''' <summary>
    ''' A Double can hold fractional values, so the key is not limited to whole numbers. Its default
    ''' of 0 is never sent while the companion flag is False.
    ''' </summary>
    Private clavePaginacionField As Double

    ''' <summary>
    ''' For example, ClavePaginacion = 3 with this flag False sends no element, and setting the flag
    ''' to True sends 3. After reading, a 0 with the flag False means the element was absent, not a
    ''' key of 0.
    ''' </summary>
    Private clavePaginacionFieldSpecified As Boolean

    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaRecibidaNombreBCType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property ClavePaginacion() As Double
      Get
        Return Me.clavePaginacionField
      End Get
      Set(ByVal value As Double)
        Me.clavePaginacionField = value
      End Set
    End Property

    ''' <summary>
    ''' XmlIgnore keeps this flag out of the XML itself. It is matched to ClavePaginacion only by
    ''' its name, so both must be renamed together.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClavePaginacionSpecified() As Boolean
      Get
        Return Me.clavePaginacionFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.clavePaginacionFieldSpecified = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Invoice identifier whose issuer is the anonymous IDFacturaRecibidaNombreBCTypeIDEmisorFactura.
  ''' The number and date are raw strings with no format check.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class IDFacturaRecibidaNombreBCType

    Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
      Get
        Return Me.iDEmisorFacturaField
      End Get
      Set(ByVal value As IDFacturaRecibidaNombreBCTypeIDEmisorFactura)
        Me.iDEmisorFacturaField = value
      End Set
    End Property

    Public Property NumSerieFacturaEmisor() As String
      Get
        Return Me.numSerieFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorField = value
      End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
      Get
        Return Me.fechaExpedicionFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.fechaExpedicionFacturaEmisorField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Anonymous issuer type, written only as the content of its parent's IDEmisorFactura element. It
  ''' holds a NombreRazon plus one identity element.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

    Private nombreRazonField As String

    ''' <summary>
    ''' Holds either a String, written as NIF, or an IDOtroType, written as IDOtro. Since it is a
    ''' single object, both can never be present at once.
    ''' </summary>
    Private itemField As Object

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(ByVal value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    ''' <summary>
    ''' The serializer chooses the element name from Item's runtime type and, on reading, creates
    ''' the matching type. Assigning any other type makes serialization fail, so check TypeOf Item
    ''' before casting.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Collection filter. It has the same shape as LRFiltroPagosType but uses IDFacturaExpedidaBCType
  ''' for the invoice, so the two filters cannot share identifier objects.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
  Public Class LRFiltroCobrosType

    Private iDFacturaField As IDFacturaExpedidaBCType

    Private clavePaginacionField As Double

    ''' <summary>
    ''' The same rule as the payment filter applies: ClavePaginacion is written only while this flag
    ''' is True, and after reading the flag shows whether the element was present.
    ''' </summary>
    Private clavePaginacionFieldSpecified As Boolean

    Public Property IDFactura() As IDFacturaExpedidaBCType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaExpedidaBCType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property ClavePaginacion() As Double
      Get
        Return Me.clavePaginacionField
      End Get
      Set(ByVal value As Double)
        Me.clavePaginacionField = value
      End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClavePaginacionSpecified() As Boolean
      Get
        Return Me.clavePaginacionFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.clavePaginacionFieldSpecified = value
      End Set
    End Property

  End Class

  ''' <summary>
  ''' Identifies one good within an invoice, made of the invoice identity plus IdentificacionBien.
  ''' All four members are reference-typed, so each is omitted when Nothing.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class ClavePaginacionBienType

    Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    ''' <summary>
    ''' IdentificacionBien is kept as free text and is never parsed or checked here.
    ''' </summary>
    Private identificacionBienField As String

    Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
      Get
        Return Me.iDEmisorFacturaField
      End Get
      Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
        Me.iDEmisorFacturaField = value
      End Set
    End Property

    Public Property NumSerieFacturaEmisor() As String
      Get
        Return Me.numSerieFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorField = value
      End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
      Get
        Return Me.fechaExpedicionFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.fechaExpedicionFacturaEmisorField = value
      End Set
    End Property

    Public Property IdentificacionBien() As String
      Get
        Return Me.identificacionBienField
      End Get
      Set(ByVal value As String)
        Me.identificacionBienField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Another anonymous issuer type with the same members as the other issuer classes in this file.
  ''' Each parent nests its own copy, so a change must be repeated in every one.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class ClavePaginacionBienTypeIDEmisorFactura

    Private nombreRazonField As String

    Private itemField As Object

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(ByVal value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    ''' <summary>
    ''' The same NIF or IDOtro choice as the other issuer classes: a String is written as NIF, an
    ''' IDOtroType as IDOtro, and any other type causes serialization to fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Invoice identifier with a named issuer, structurally the same as IDFacturaRecibidaNombreBCType
  ''' but kept as a distinct XML type.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class IDFacturaConsulta1Type

    Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
      Get
        Return Me.iDEmisorFacturaField
      End Get
      Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
        Me.iDEmisorFacturaField = value
      End Set
    End Property

    Public Property NumSerieFacturaEmisor() As String
      Get
        Return Me.numSerieFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorField = value
      End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
      Get
        Return Me.fechaExpedicionFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.fechaExpedicionFacturaEmisorField = value
      End Set
    End Property
  End Class

  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class IDFacturaConsulta1TypeIDEmisorFactura

    Private nombreRazonField As String

    Private itemField As Object

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(ByVal value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    ''' <summary>
    ''' The runtime type of Item again picks the element name, NIF or IDOtro. After deserialization,
    ''' test the type before casting.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Date range kept as two raw strings. Nothing checks their format or that Desde comes before
  ''' Hasta, and either bound left as Nothing is omitted.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class RangoFechaPresentacionType

    Private desdeField As String

    Private hastaField As String

    Public Property Desde() As String
      Get
        Return Me.desdeField
      End Get
      Set(ByVal value As String)
        Me.desdeField = value
      End Set
    End Property

    Public Property Hasta() As String
      Get
        Return Me.hastaField
      End Get
      Set(ByVal value As String)
        Me.hastaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Counterparty identity declared as a named top-level type, unlike the anonymous issuer classes.
  ''' It holds NombreRazon plus the same choice between NIF and IDOtro.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class ContraparteConsultaType

    Private nombreRazonField As String

    Private itemField As Object

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(ByVal value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    ''' <summary>
    ''' A String in Item is written as NIF and an IDOtroType as IDOtro. Any other runtime type
    ''' causes serialization to fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
    Public Property Item() As Object
      Get
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' The lightest identifier in this file: only a series number and a date, with no issuer element
  ''' at all.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
  Public Class IDFacturaConsulta2Type

    Private numSerieFacturaEmisorField As String

    Private fechaExpedicionFacturaEmisorField As String

    Public Property NumSerieFacturaEmisor() As String
      Get
        Return Me.numSerieFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.numSerieFacturaEmisorField = value
      End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
      Get
        Return Me.fechaExpedicionFacturaEmisorField
      End Get
      Set(ByVal value As String)
        Me.fechaExpedicionFacturaEmisorField = value
      End Set
    End Property
  End Class

End Namespace
