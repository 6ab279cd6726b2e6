' Holds the XML-serializable shapes for one response message, one entry type and the result
' wrapper for an asynchronous call. IESM1V1SalType is the outer response and holds either an error
' message or an IESM1V1Sal, which carries a header plus a list of Asiento entries. AsientoSM1TyPe
' groups an entry's data blocks, with its identifying numbers in
' AsientoSM1TyPeDatosIdentificativosAsiento. IESM1V1CompletedEventArgs passes the raw result array
' from an asynchronous call to the caller and turns it into an IESM1V1SalType on demand.
Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace ImpuestosAlmacenesSuministro

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
  System.SerializableAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" & _
      "at/adsi/lico/ws/v1/altas/alm/IESM1V1Sal.xsd")> _
  Partial Public Class IESM1V1Sal

    ''' <summary>
    ''' Response header, written as the child element Cabecera; when null the element is left out.
    ''' </summary>
    Private cabeceraField As CabeceraMensajeTypeResponse

    ''' <summary>
    ''' Written as a Cuerpo wrapper with one Asiento child per item. A null array omits Cuerpo
    ''' entirely, and because IsNullable is False a null item is skipped instead of being written as
    ''' a nil element.
    ''' </summary>
    Private cuerpoField() As AsientoRespuestaSM1TyPe

    ''' <summary>
    ''' Id and Test are written as attributes on the root element, not as child elements, because of
    ''' XmlAttributeAttribute; a null value omits the attribute.
    ''' </summary>
    Private idField As String

    Private testField As String

    '''<remarks/>
    Public Property Cabecera() As CabeceraMensajeTypeResponse
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraMensajeTypeResponse)
        Me.cabeceraField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=False)> _
    Public Property Cuerpo() As AsientoRespuestaSM1TyPe()
      Get
        Return Me.cuerpoField
      End Get
      Set(ByVal value As AsientoRespuestaSM1TyPe())
        Me.cuerpoField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Id() As String
      Get
        Return Me.idField
      End Get
      Set(ByVal value As String)
        Me.idField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()> _
    Public Property Test() As String
      Get
        Return Me.testField
      End Get
      Set(ByVal value As String)
        Me.testField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" & _
      "at/adsi/lico/ws/v1/altas/alm/IESM1V1.wsdl")> _
  Partial Public Class IESM1V1SalType

    ''' <summary>
    ''' Holds exactly one of two element choices. The serializer picks the element name from the
    ''' runtime type: a MensajeError is written as ErrorSalida in the error namespace, and an
    ''' IESM1V1Sal is written as IESM1V1Sal. Serializing any other type fails.
    ''' </summary>
    Private itemField As Object

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" & _
        "at/adsi/lico/ws/v1/comun/Error.xsd"), _
     System.Xml.Serialization.XmlElementAttribute("IESM1V1Sal", GetType(IESM1V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" & _
        "at/adsi/lico/ws/v1/altas/alm/IESM1V1Sal.xsd")> _
    Public Property Item() As Object
      Get
        ' Callers must test the runtime type, for example TypeOf Item Is MensajeError, before
        ' casting. On read, the element that is present decides which type comes back.
        Return Me.itemField
      End Get
      Set(ByVal value As Object)
        Me.itemField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" & _
      "at/adsi/lico/ws/v1/altas/alm/IESM1V1Ent.xsd")> _
  Partial Public Class AsientoSM1TyPe

    ''' <summary>
    ''' Each data block of an entry is a separate child element, written in declaration order. A
    ''' block left as Nothing is omitted from the XML.
    ''' </summary>
    Private datosIdentificativosAsientoField As AsientoSM1TyPeDatosIdentificativosAsiento

    Private datosFechaField As DatosFechaType

    Private datosMovimientoField As DatosMovimientoType

    Private datosJustificanteField As DatosJustificanteType

    Private datosOrigenDestinoField As DatosOrigenDestinoType

    Private datosRepercusionField As DatosRepercusionType

    Private datosProductoField As DatosProductoAlmDepType

    ''' <summary>
    ''' IsNullable True means a null Observaciones is written as an empty element with
    ''' xsi:nil="true" instead of being dropped, so the element is always present.
    ''' </summary>
    Private observacionesField As String

    '''<remarks/>
    Public Property DatosIdentificativosAsiento() As AsientoSM1TyPeDatosIdentificativosAsiento
      Get
        Return Me.datosIdentificativosAsientoField
      End Get
      Set(ByVal value As AsientoSM1TyPeDatosIdentificativosAsiento)
        Me.datosIdentificativosAsientoField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosFecha() As DatosFechaType
      Get
        Return Me.datosFechaField
      End Get
      Set(ByVal value As DatosFechaType)
        Me.datosFechaField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosMovimiento() As DatosMovimientoType
      Get
        Return Me.datosMovimientoField
      End Get
      Set(ByVal value As DatosMovimientoType)
        Me.datosMovimientoField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosJustificante() As DatosJustificanteType
      Get
        Return Me.datosJustificanteField
      End Get
      Set(ByVal value As DatosJustificanteType)
        Me.datosJustificanteField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosOrigenDestino() As DatosOrigenDestinoType
      Get
        Return Me.datosOrigenDestinoField
      End Get
      Set(ByVal value As DatosOrigenDestinoType)
        Me.datosOrigenDestinoField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosRepercusion() As DatosRepercusionType
      Get
        Return Me.datosRepercusionField
      End Get
      Set(ByVal value As DatosRepercusionType)
        Me.datosRepercusionField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosProducto() As DatosProductoAlmDepType
      Get
        Return Me.datosProductoField
      End Get
      Set(ByVal value As DatosProductoAlmDepType)
        Me.datosProductoField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property Observaciones() As String
      Get
        Return Me.observacionesField
      End Get
      Set(ByVal value As String)
        Me.observacionesField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae" & _
      "at/adsi/lico/ws/v1/altas/alm/IESM1V1Ent.xsd")> _
  Partial Public Class AsientoSM1TyPeDatosIdentificativosAsiento

    ''' <summary>
    ''' Both identifiers are nillable. A null value still produces the element, marked xsi:nil.
    ''' </summary>
    Private numReferenciaInternoField As String

    Private numAsientoPrevioField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property NumReferenciaInterno() As String
      Get
        Return Me.numReferenciaInternoField
      End Get
      Set(ByVal value As String)
        Me.numReferenciaInternoField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
    Public Property NumAsientoPrevio() As String
      Get
        Return Me.numAsientoPrevioField
      End Get
      Set(ByVal value As String)
        Me.numAsientoPrevioField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code")> _
  Partial Public Class IESM1V1CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Raw result array taken from the completed invocation; index 0 holds the response object.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      ' The base class keeps the error, the cancel flag and the user state, which
      ' RaiseExceptionIfNecessary checks later.
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As IESM1V1SalType
      Get
        ' Throws before the results are touched if the call was cancelled or failed, with the
        ' failure wrapped as the inner exception. So reading Result on a failed call never returns
        ' Nothing silently.
        Me.RaiseExceptionIfNecessary()
        ' The cast throws InvalidCastException if slot 0 holds another type.
        Return CType(Me.results(0), IESM1V1SalType)
      End Get
    End Property
  End Class
End Namespace
