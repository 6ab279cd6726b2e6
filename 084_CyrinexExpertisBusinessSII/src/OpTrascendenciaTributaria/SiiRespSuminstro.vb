' Declares XmlSerializer classes for several SII request and response messages and the
' event-argument classes that deliver asynchronous web-service results. The travel-agency and
' insurance submission roots inherit the Cabecera header from SuministroInformacion and add a
' record array, while each removal (Baja) root, cash payments included, inherits from
' SuministroInformacionBaja. The investment-goods response inherits its message-level fields from
' RespuestaComunAltaType. Each CompletedEventArgs class keeps the raw results array given to its
' constructor and returns its first element, cast to one response class, only after checking that
' the call neither failed nor was cancelled.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria

  'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>
  Public Class RespuestaLRBienesInversionType
    Inherits RespuestaComunAltaType

    ''' <summary>
    ''' Filled by XmlSerializer from repeated RespuestaLinea elements, one RespuestaBienType per
    ''' element. It is Nothing until set or read, and the setter keeps the caller's array instance.
    ''' </summary>
    Private respuestaLineaField() As RespuestaBienType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>
    Public Property RespuestaLinea() As RespuestaBienType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaBienType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  'SuministroInformacion.xsd
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>
  Public Class SuministroInformacion
    ''' <summary>
    ''' The header is shared by every request root that inherits this class. XmlSerializer writes
    ''' base-class members before derived ones, so Cabecera comes before the record arrays that
    ''' SuministroLRAgenciasViajes and SuministroLROperacionesSeguros add.
    ''' </summary>
    Private cabeceraField As CabeceraSii
    '''<remarks/>
    Public Property Cabecera() As CabeceraSii
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraSii)
        Me.cabeceraField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' A named header type in the SuministroInformacion schema namespace, unlike the anonymous
  ''' request roots below. RespuestaComunAltaType also uses it, so a response carries the same
  ''' header shape as a request.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>
  Public Class CabeceraSii

    ''' <summary>
    ''' This field and the next two have no attribute overrides, so each is written as a child
    ''' element named after its property: IDVersionSii, Titular, TipoComunicacion.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType

    ''' <summary>
    ''' If the holder is left Nothing, XmlSerializer omits the Titular element instead of writing an
    ''' empty one.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaESType

    Private tipoComunicacionField As ClaveTipoComunicacionType

    '''<remarks/>
    Public Property IDVersionSii() As VersionSiiType
      Get
        Return Me.iDVersionSiiField
      End Get
      Set(ByVal value As VersionSiiType)
        Me.iDVersionSiiField = value
      End Set
    End Property

    '''<remarks/>
    Public Property Titular() As PersonaFisicaJuridicaESType
      Get
        Return Me.titularField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaESType)
        Me.titularField = value
      End Set
    End Property

    '''<remarks/>
    Public Property TipoComunicacion() As ClaveTipoComunicacionType
      Get
        Return Me.tipoComunicacionField
      End Get
      Set(ByVal value As ClaveTipoComunicacionType)
        Me.tipoComunicacionField = value
      End Set
    End Property
  End Class

  'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd
#Region "Suministro de Cobros en Metálico"
  ''' <summary>
  ''' AnonymousType:=True marks this as an inline element type in the schema, so it has no named
  ''' schema type for xsi:type. The cash-payment removal request adds only its record array to what
  ''' SuministroInformacionBaja supplies.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
  Public Class BajaLRCobrosMetalico
    Inherits SuministroInformacionBaja

    ''' <summary>
    ''' Each array item becomes one RegistroLRBajaCobrosMetalico element: three items give three
    ''' sibling elements with no wrapper, and an empty or Nothing array gives none.
    ''' </summary>
    Private registroLRBajaCobrosMetalicoField() As LRBajaCobrosMetalicoType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaCobrosMetalico")> _
    Public Property RegistroLRBajaCobrosMetalico() As LRBajaCobrosMetalicoType()
      Get
        Return Me.registroLRBajaCobrosMetalicoField
      End Get
      Set(ByVal value As LRBajaCobrosMetalicoType())
        Me.registroLRBajaCobrosMetalicoField = value
      End Set
    End Property
  End Class

#End Region

#Region "Suministro Agencias de Viajes"
  'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>
  Public Class SuministroLRAgenciasViajes
    Inherits SuministroInformacion

    ''' <summary>
    ''' Because SuministroLRAgenciasViajes inherits SuministroInformacion, a serialized message is
    ''' the Cabecera element followed by one RegistroLRAgenciasViajes element per array item.
    ''' </summary>
    Private registroLRAgenciasViajesField() As LRAgenciasViajesType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRAgenciasViajes")>
    Public Property RegistroLRAgenciasViajes() As LRAgenciasViajesType()
      Get
        Return Me.registroLRAgenciasViajesField
      End Get
      Set(ByVal value As LRAgenciasViajesType())
        Me.registroLRAgenciasViajesField = value
      End Set
    End Property
  End Class
#End Region

#Region "Baja Agencias de Viajes"
  'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>
  Public Class BajaLRAgenciasViajes
    Inherits SuministroInformacionBaja

    ''' <summary>
    ''' The items here are LRBajaAgenciasViajesType, not LRAgenciasViajesType, so records built for
    ''' the travel-agency submission cannot be placed in this removal array directly.
    ''' </summary>
    Private registroLRBajaAgenciasViajesField() As LRBajaAgenciasViajesType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaAgenciasViajes")>
    Public Property RegistroLRBajaAgenciasViajes() As LRBajaAgenciasViajesType()
      Get
        Return Me.registroLRBajaAgenciasViajesField
      End Get
      Set(ByVal value As LRBajaAgenciasViajesType())
        Me.registroLRBajaAgenciasViajesField = value
      End Set
    End Property
  End Class

#End Region

#Region "Suministros de Operaciones de Seguros"
  'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>
  Public Class SuministroLROperacionesSeguros
    Inherits SuministroInformacion

    ''' <summary>
    ''' The XML element name comes from the XmlElement attribute on the property, so renaming the
    ''' property alone leaves the serialized name RegistroLROperacionesSeguros unchanged.
    ''' </summary>
    Private registroLROperacionesSegurosField() As LROperacionesSegurosType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLROperacionesSeguros")>
    Public Property RegistroLROperacionesSeguros() As LROperacionesSegurosType()
      Get
        Return Me.registroLROperacionesSegurosField
      End Get
      Set(ByVal value As LROperacionesSegurosType())
        Me.registroLROperacionesSegurosField = value
      End Set
    End Property
  End Class
#End Region

#Region "Bajas de Operaciones de Seguro"
  'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
   System.SerializableAttribute(),
   System.Diagnostics.DebuggerStepThroughAttribute(),
   System.ComponentModel.DesignerCategoryAttribute("code"),
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>
  Public Class BajaLROperacionesSeguros
    Inherits SuministroInformacionBaja

    ''' <summary>
    ''' The element name RegistroLRBajaOperacionesSeguros is fixed by the attribute, separately from
    ''' the longer LRBajaRegistroLROperacionesSegurosType class name of the items.
    ''' </summary>
    Private registroLRBajaOperacionesSegurosField() As LRBajaRegistroLROperacionesSegurosType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaOperacionesSeguros")>
    Public Property RegistroLRBajaOperacionesSeguros() As LRBajaRegistroLROperacionesSegurosType()
      Get
        Return Me.registroLRBajaOperacionesSegurosField
      End Get
      Set(ByVal value As LRBajaRegistroLROperacionesSegurosType())
        Me.registroLRBajaOperacionesSegurosField = value
      End Set
    End Property
  End Class

#End Region

  'https://www2.agenciatributaria.gob.es/ static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd
#Region "Control del WebService"
  '''<remarks/>
  <System.Diagnostics.DebuggerStepThroughAttribute(),
       System.ComponentModel.DesignerCategoryAttribute("code"),
       System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>
  Public Class SuministroLRCobrosMetalicoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Holds the raw outputs of the finished web-service call. Result reads only index 0.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Declared Friend, so only code in this assembly creates these arguments. The exception,
    ''' cancel flag and user state go to AsyncCompletedEventArgs, which exposes them as Error,
    ''' Cancelled and UserState.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      ' Stores the caller's array reference without copying it, so later changes to that array
      ' show through Result.
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaLRIMetalicoType
      Get
        ' Throws before any result is touched: a TargetInvocationException wrapping Error when the
        ' call failed, or an InvalidOperationException when it was cancelled.
        Me.RaiseExceptionIfNecessary
        ' results(0) must hold the cash-payment submission response. A Nothing element yields
        ' Nothing, any other type throws InvalidCastException, and a Nothing or empty results
        ' array throws NullReferenceException or IndexOutOfRangeException before the cast.
        Return CType(Me.results(0),RespuestaLRIMetalicoType)
      End Get
    End Property
  End Class

  '''<remarks/>
  <System.Diagnostics.DebuggerStepThroughAttribute(),
       System.ComponentModel.DesignerCategoryAttribute("code"),
       System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>
  Public Class AnulacionLRCobrosMetalicoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Built the same way as the submission arguments above; only the type that Result casts to
    ''' differs.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaLRBajaIMetalicoType
      Get
        ' Reading Result after a failed removal call rethrows the failure instead of returning
        ' Nothing.
        Me.RaiseExceptionIfNecessary
        ' Expects the cash-payment removal response at index 0; any other type fails the cast.
        Return CType(Me.results(0),RespuestaLRBajaIMetalicoType)
      End Get
    End Property
  End Class

  '''<remarks/>
  <System.Diagnostics.DebuggerStepThroughAttribute(),
       System.ComponentModel.DesignerCategoryAttribute("code"),
       System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>
  Public Class ConsultaLRCobrosMetalicoCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Receives the outcome of a cash-payment query call; the results array is kept as given.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaConsultaLRCobrosMetalicoType
      Get
        Me.RaiseExceptionIfNecessary
        ' The first result must be RespuestaConsultaLRCobrosMetalicoType, a query-response class
        ' that differs from the submission and removal responses.
        Return CType(Me.results(0),RespuestaConsultaLRCobrosMetalicoType)
      End Get
    End Property
  End Class

  '''<remarks/>
  <System.Diagnostics.DebuggerStepThroughAttribute(),
       System.ComponentModel.DesignerCategoryAttribute("code"),
       System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>
  Public Class SuministroLRAgenciasViajesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Used for the travel-agency submission call; the base class keeps the error, cancellation and
    ''' user state.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaLRAgenciasViajesType
      Get
        Me.RaiseExceptionIfNecessary
        ' Casts to RespuestaLRAgenciasViajesType, the RespuestaComunAltaType subclass whose
        ' RespuestaLinea items are RespuestaAgenciasViajesType.
        Return CType(Me.results(0),RespuestaLRAgenciasViajesType)
      End Get
    End Property
  End Class

  '''<remarks/>
  <System.Diagnostics.DebuggerStepThroughAttribute(),
       System.ComponentModel.DesignerCategoryAttribute("code"),
       System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>
  Public Class AnulacionLRAgenciasViajesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Arguments for the travel-agency removal call; the results array is stored by reference.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaLRBajaAgenciasViajesType
      Get
        Me.RaiseExceptionIfNecessary
        ' After the error and cancel checks, the first result is cast to the travel-agency removal
        ' response.
        Return CType(Me.results(0),RespuestaLRBajaAgenciasViajesType)
      End Get
    End Property
  End Class

  '''<remarks/>
  <System.Diagnostics.DebuggerStepThroughAttribute(),
       System.ComponentModel.DesignerCategoryAttribute("code"),
       System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>
  Public Class ConsultaLRAgenciasViajesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Arguments for the travel-agency query call.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaConsultaLRAgenciasViajesType
      Get
        Me.RaiseExceptionIfNecessary
        ' Expects RespuestaConsultaLRAgenciasViajesType at index 0; a Cancelled call never reaches
        ' this cast.
        Return CType(Me.results(0),RespuestaConsultaLRAgenciasViajesType)
      End Get
    End Property
  End Class

  '''<remarks/>
  <System.Diagnostics.DebuggerStepThroughAttribute(),
       System.ComponentModel.DesignerCategoryAttribute("code"),
       System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>
  Public Class SuministroLROperacionesSegurosCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Arguments for the insurance-operations submission call.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaLROperacionesSegurosType
      Get
        Me.RaiseExceptionIfNecessary
        ' Casts to RespuestaLROperacionesSegurosType, whose RespuestaLinea items are
        ' RespuestaOperacionesSegurosType.
        Return CType(Me.results(0),RespuestaLROperacionesSegurosType)
      End Get
    End Property
  End Class

  '''<remarks/>
  <System.Diagnostics.DebuggerStepThroughAttribute(),
       System.ComponentModel.DesignerCategoryAttribute("code"),
       System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>
  Public Class AnulacionLROperacionesSegurosCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Arguments for the insurance-operations removal call, built like the others in this region.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub

    '''<remarks/>
    Public ReadOnly Property Result() As RespuestaLRBajaOperacionesSegurosType
      Get
        Me.RaiseExceptionIfNecessary
        ' The first result must be RespuestaLRBajaOperacionesSegurosType; Error and Cancelled are
        ' checked first, as in every Result here.
        Return CType(Me.results(0),RespuestaLRBajaOperacionesSegurosType)
      End Get
    End Property
  End Class
#End Region

End Namespace
