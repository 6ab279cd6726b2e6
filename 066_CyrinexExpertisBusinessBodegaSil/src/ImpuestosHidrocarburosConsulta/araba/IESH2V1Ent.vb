' Provides a SOAP client for the IESH2V1 query operation, plus the request classes and shared data
' types that the serializer maps to and from XML. A caller builds an IESH2V1Ent from a header
' (CabeceraMensajeType with DatosEstablecimientoType) and a body. The caller then either calls
' IESH2V1, which blocks and returns an IESH2V1SalType, or calls IESH2V1Async, which returns at
' once and later raises IESH2V1Completed. The service instance tracks whether
' UseDefaultCredentials was set by the caller, so that moving from a localhost endpoint to a
' remote one switches off the credentials turned on automatically. The remaining classes are plain
' property bags whose attributes control element names, nil handling, optional values and XML data
' types.
Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosConsulta.araba

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),
      System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Web.Services.WebServiceBindingAttribute(Name:="IESH2V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1.wsdl")>
  Partial Public Class IESH2V1Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Completion delegate, created on the first asynchronous call and reused by every later call
    ''' on this instance.
    ''' </summary>
    Private IESH2V1OperationCompleted As System.Threading.SendOrPostCallback

    ''' <summary>
    ''' True once the caller has set UseDefaultCredentials, or when the constructor found a
    ''' non-local URL. While it is False, the Url setter may turn default credentials off.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean

    '''<remarks/>
    Public Sub New()
      MyBase.New()
      ' Endpoint address comes from application settings. It goes through the shadowed Url setter,
      ' which at this point has no local URL to compare against.
      Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosHidrocarburosConsulta_araba_IESH2V1Service
      ' A local endpoint gets default credentials, but the flag stays False so that the automatic
      ' choice can be undone if the URL later points elsewhere.
      If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
        Me.UseDefaultCredentials = true
        Me.useDefaultCredentialsSetExplicitly = false
      Else
        ' A remote start URL is treated as an explicit choice, so later Url changes never clear
        ' default credentials.
        Me.useDefaultCredentialsSetExplicitly = true
      End If
    End Sub

    ''' <summary>
    ''' Shadows only takes effect through a reference typed as this class. Setting Url through a
    ''' base-class reference skips the credential adjustment below.
    ''' </summary>
    Public Shadows Property Url() As String
      Get
        Return MyBase.Url
      End Get
      Set(ByVal value As String)
        ' Example: the service is built with a localhost URL on port 8080, so default credentials
        ' are on and the flag is False. Setting a remote URL then meets all three conditions, and
        ' default credentials are cleared. If the caller had set UseDefaultCredentials first, the
        ' flag is True and the credentials are kept.
        If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                    AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                    AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
          MyBase.UseDefaultCredentials = false
        End If
        ' The new URL is stored only after the check, because the check must look at the previous
        ' value through MyBase.Url.
        MyBase.Url = value
      End Set
    End Property

    ''' <summary>
    ''' Every assignment marks the setting as explicit, even one that repeats the current value, so
    ''' the Url setter stops changing it from then on.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
      Get
        Return MyBase.UseDefaultCredentials
      End Get
      Set(ByVal value As Boolean)
        MyBase.UseDefaultCredentials = value
        Me.useDefaultCredentialsSetExplicitly = true
      End Set
    End Property

    '''<remarks/>
    Public Event IESH2V1Completed As IESH2V1CompletedEventHandler

    '''<remarks/>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>
    Public Function IESH2V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Ent.xsd")> ByVal IESH2V1Ent As IESH2V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESH2V1Sal", [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1.wsdl")> IESH2V1SalType
      ' Invoke serializes the argument as the bare body element, using the namespace in the
      ' parameter attribute, and waits for the reply. The response object sits in slot 0, and a
      ' SOAP fault surfaces as an exception from Invoke.
      Dim results() As Object = Me.Invoke("IESH2V1", New Object() {IESH2V1Ent})
      Return CType(results(0), IESH2V1SalType)
    End Function

    '''<remarks/>
    Public Overloads Sub IESH2V1Async(ByVal IESH2V1Ent As IESH2V1Ent)
      ' Passes Nothing as user state, so this call cannot later be singled out with CancelAsync.
      Me.IESH2V1Async(IESH2V1Ent, Nothing)
    End Sub

    '''<remarks/>
    Public Overloads Sub IESH2V1Async(ByVal IESH2V1Ent As IESH2V1Ent, ByVal userState As Object)
      ' The delegate is created lazily and kept, so repeated calls do not allocate a new one.
      If (Me.IESH2V1OperationCompleted Is Nothing) Then
        Me.IESH2V1OperationCompleted = AddressOf Me.OnIESH2V1OperationCompleted
      End If
      ' Returns immediately; the base class calls the completion delegate once the reply, an error
      ' or a cancellation arrives.
      Me.InvokeAsync("IESH2V1", New Object() {IESH2V1Ent}, Me.IESH2V1OperationCompleted, userState)
    End Sub

    Private Sub OnIESH2V1OperationCompleted(ByVal arg As Object)
      ' With no handler attached, the outcome is dropped, including any error.
      If (Not (Me.IESH2V1CompletedEvent) Is Nothing) Then
        ' The base class always passes an InvokeCompletedEventArgs here, so this cast matches what
        ' InvokeAsync supplies.
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
        ' The error and cancel flag are carried into the event args, so handlers see a failure
        ' only when they read Result or check Error.
        RaiseEvent IESH2V1Completed(Me, New IESH2V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
      End If
    End Sub

    '''<remarks/>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
      ' Cancels the pending call started with this same userState. The completion event still
      ' fires, with Cancelled set to True.
      MyBase.CancelAsync(userState)
    End Sub

    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
      If ((url Is Nothing)  _
                OrElse (url Is String.Empty)) Then
        Return false
      End If
      Dim wsUri As System.Uri = New System.Uri(url)
      If ((wsUri.Port >= 1024)  _
                AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
        Return true
      End If
      Return false
    End Function
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Ent.xsd")>
  Partial Public Class IESH2V1Ent

    ''' <summary>
    ''' Request parts are written as child elements Cabecera then Cuerpo, in that order; Id and Test
    ''' below become attributes on the root element.
    ''' </summary>
    Private cabeceraField As CabeceraMensajeType

    Private cuerpoField As CuerpoConsultaTyPe

    Private idField As String

    Private testField As String

    '''<remarks/>
    Public Property Cabecera() As CabeceraMensajeType
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraMensajeType)
        Me.cabeceraField = value
      End Set
    End Property

    '''<remarks/>
    Public Property Cuerpo() As CuerpoConsultaTyPe
      Get
        Return Me.cuerpoField
      End Get
      Set(ByVal value As CuerpoConsultaTyPe)
        Me.cuerpoField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
    Public Property Id() As String
      Get
        Return Me.idField
      End Get
      Set(ByVal value As String)
        Me.idField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlAttributeAttribute()>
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
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>
  Partial Public Class CabeceraMensajeType

    ''' <summary>
    ''' A null IdentificadorMensaje is still written, marked xsi:nil. A null DatosEstablecimiento is
    ''' omitted.
    ''' </summary>
    Private identificadorMensajeField As String

    Private datosEstablecimientoField As DatosEstablecimientoType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
    Public Property IdentificadorMensaje() As String
      Get
        Return Me.identificadorMensajeField
      End Get
      Set(ByVal value As String)
        Me.identificadorMensajeField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosEstablecimiento() As DatosEstablecimientoType
      Get
        Return Me.datosEstablecimientoField
      End Get
      Set(ByVal value As DatosEstablecimientoType)
        Me.datosEstablecimientoField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>
  Partial Public Class DatosEstablecimientoType

    ''' <summary>
    ''' The element names follow the property spellings, NIFEs and SYNOLOREs, not the field names. A
    ''' null value omits the element.
    ''' </summary>
    Private nIFEsField As String

    Private synoLorEsField As String

    '''<remarks/>
    Public Property NIFEs() As String
      Get
        Return Me.nIFEsField
      End Get
      Set(ByVal value As String)
        Me.nIFEsField = value
      End Set
    End Property

    '''<remarks/>
    Public Property SYNOLOREs() As String
      Get
        Return Me.synoLorEsField
      End Get
      Set(ByVal value As String)
        Me.synoLorEsField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>
  Partial Public Class MensajeError

    ''' <summary>
    ''' Error reply made of the same header type used in requests plus a body that lists functional
    ''' errors.
    ''' </summary>
    Private cabeceraField As CabeceraMensajeType

    Private cuerpoField As MensajeErrorCuerpo

    '''<remarks/>
    Public Property Cabecera() As CabeceraMensajeType
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraMensajeType)
        Me.cabeceraField = value
      End Set
    End Property

    '''<remarks/>
    Public Property Cuerpo() As MensajeErrorCuerpo
      Get
        Return Me.cuerpoField
      End Get
      Set(ByVal value As MensajeErrorCuerpo)
        Me.cuerpoField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>
  Partial Public Class MensajeErrorCuerpo

    ''' <summary>
    ''' Written as a ContenidoErrores wrapper with one ErrorFuncional child per item; null items are
    ''' skipped because IsNullable is False.
    ''' </summary>
    Private contenidoErroresField() As ErrorFuncionalTipo

    '''<remarks/>
    <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=False)>
    Public Property ContenidoErrores() As ErrorFuncionalTipo()
      Get
        Return Me.contenidoErroresField
      End Get
      Set(ByVal value As ErrorFuncionalTipo())
        Me.contenidoErroresField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>
  Partial Public Class ErrorFuncionalTipo

    ''' <summary>
    ''' Each error carries a code, a reason, a position and the original value; the last three are
    ''' typed as xs:token in the schema mapping.
    ''' </summary>
    Private codigoErrorField As String

    Private motivoErrorField As String

    Private posicionErrorField As String

    Private valorOriginalField As String

    '''<remarks/>
    Public Property CodigoError() As String
      Get
        Return Me.codigoErrorField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>
    Public Property MotivoError() As String
      Get
        Return Me.motivoErrorField
      End Get
      Set(ByVal value As String)
        Me.motivoErrorField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>
    Public Property PosicionError() As String
      Get
        Return Me.posicionErrorField
      End Get
      Set(ByVal value As String)
        Me.posicionErrorField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>
    Public Property ValorOriginal() As String
      Get
        Return Me.valorOriginalField
      End Get
      Set(ByVal value As String)
        Me.valorOriginalField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>
  Partial Public Class DatosProductoTypeHidrocarburos

    Private epigrafeFiscalField As String

    Private codigoEpigrafeField As String

    Private codigoNCField As String

    ''' <summary>
    ''' Cantidad has no Specified flag, so it is always written, as 0 when never set.
    ''' </summary>
    Private cantidadField As Decimal

    Private unidadMedidaField As String

    Private descripcionProductoField As String

    Private refProductoField As String

    ''' <summary>
    ''' Densidad is written only when DensidadSpecified is True; with False, a value such as 0.835
    ''' is left out of the XML. On read, the serializer sets the flag to True when the element is
    ''' present.
    ''' </summary>
    Private densidadField As Decimal

    Private densidadFieldSpecified As Boolean

    ''' <summary>
    ''' Optional nested block; Nothing leaves out the DatosHidrocarburos element.
    ''' </summary>
    Private datosHidrocarburosField As DatosProductoTypeHidrocarburosDatosHidrocarburos

    '''<remarks/>
    Public Property EpigrafeFiscal() As String
      Get
        Return Me.epigrafeFiscalField
      End Get
      Set(ByVal value As String)
        Me.epigrafeFiscalField = value
      End Set
    End Property

    '''<remarks/>
    Public Property CodigoEpigrafe() As String
      Get
        Return Me.codigoEpigrafeField
      End Get
      Set(ByVal value As String)
        Me.codigoEpigrafeField = value
      End Set
    End Property

    '''<remarks/>
    Public Property CodigoNC() As String
      Get
        Return Me.codigoNCField
      End Get
      Set(ByVal value As String)
        Me.codigoNCField = value
      End Set
    End Property

    '''<remarks/>
    Public Property Cantidad() As Decimal
      Get
        Return Me.cantidadField
      End Get
      Set(ByVal value As Decimal)
        Me.cantidadField = value
      End Set
    End Property

    '''<remarks/>
    Public Property UnidadMedida() As String
      Get
        Return Me.unidadMedidaField
      End Get
      Set(ByVal value As String)
        Me.unidadMedidaField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DescripcionProducto() As String
      Get
        Return Me.descripcionProductoField
      End Get
      Set(ByVal value As String)
        Me.descripcionProductoField = value
      End Set
    End Property

    '''<remarks/>
    Public Property RefProducto() As String
      Get
        Return Me.refProductoField
      End Get
      Set(ByVal value As String)
        Me.refProductoField = value
      End Set
    End Property

    '''<remarks/>
    Public Property Densidad() As Decimal
      Get
        Return Me.densidadField
      End Get
      Set(ByVal value As Decimal)
        Me.densidadField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property DensidadSpecified() As Boolean
      Get
        Return Me.densidadFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.densidadFieldSpecified = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosHidrocarburos() As DatosProductoTypeHidrocarburosDatosHidrocarburos
      Get
        Return Me.datosHidrocarburosField
      End Get
      Set(ByVal value As _
                    DatosProductoTypeHidrocarburosDatosHidrocarburos)
        Me.datosHidrocarburosField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>
  Partial Public Class DatosProductoTypeHidrocarburosDatosHidrocarburos

    ''' <summary>
    ''' Always written, as 0 when never set, because there is no matching Specified flag.
    ''' </summary>
    Private poderCalorificoField As Decimal

    '''<remarks/>
    Public Property PoderCalorifico() As Decimal
      Get
        Return Me.poderCalorificoField
      End Get
      Set(ByVal value As Decimal)
        Me.poderCalorificoField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>
  Partial Public Class DatosRepercusionType

    ''' <summary>
    ''' Three plain string elements written in this order; each one is omitted when null.
    ''' </summary>
    Private rEP_TipDocumentoIdentField As String

    Private rEP_NUMDocumentoIdentField As String

    Private rEP_RazonSocialField As String

    '''<remarks/>
    Public Property REP_TipDocumentoIdent() As String
      Get
        Return Me.rEP_TipDocumentoIdentField
      End Get
      Set(ByVal value As String)
        Me.rEP_TipDocumentoIdentField = value
      End Set
    End Property

    '''<remarks/>
    Public Property REP_NUMDocumentoIdent() As String
      Get
        Return Me.rEP_NUMDocumentoIdentField
      End Get
      Set(ByVal value As String)
        Me.rEP_NUMDocumentoIdentField = value
      End Set
    End Property

    '''<remarks/>
    Public Property REP_RazonSocial() As String
      Get
        Return Me.rEP_RazonSocialField
      End Get
      Set(ByVal value As String)
        Me.rEP_RazonSocialField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>
  Partial Public Class DatosOrigenDestinoType

    ''' <summary>
    ''' Four plain string elements written in declaration order; null values are omitted.
    ''' </summary>
    Private oD_TipDocumentoIdentField As String

    Private oD_NUMDocumentoIdentField As String

    Private oD_RazonSocialField As String

    Private oD_SYNOLOR_SeedField As String

    '''<remarks/>
    Public Property OD_TipDocumentoIdent() As String
      Get
        Return Me.oD_TipDocumentoIdentField
      End Get
      Set(ByVal value As String)
        Me.oD_TipDocumentoIdentField = value
      End Set
    End Property

    '''<remarks/>
    Public Property OD_NUMDocumentoIdent() As String
      Get
        Return Me.oD_NUMDocumentoIdentField
      End Get
      Set(ByVal value As String)
        Me.oD_NUMDocumentoIdentField = value
      End Set
    End Property

    '''<remarks/>
    Public Property OD_RazonSocial() As String
      Get
        Return Me.oD_RazonSocialField
      End Get
      Set(ByVal value As String)
        Me.oD_RazonSocialField = value
      End Set
    End Property

    '''<remarks/>
    Public Property OD_SYNOLOR_Seed() As String
      Get
        Return Me.oD_SYNOLOR_SeedField
      End Get
      Set(ByVal value As String)
        Me.oD_SYNOLOR_SeedField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>
  Partial Public Class DatosJustificanteType

    ''' <summary>
    ''' Both values are nillable, so null is written as an element marked xsi:nil rather than
    ''' omitted.
    ''' </summary>
    Private tipoJustificanteField As String

    Private numJustificanteField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
    Public Property TipoJustificante() As String
      Get
        Return Me.tipoJustificanteField
      End Get
      Set(ByVal value As String)
        Me.tipoJustificanteField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
    Public Property NumJustificante() As String
      Get
        Return Me.numJustificanteField
      End Get
      Set(ByVal value As String)
        Me.numJustificanteField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>
  Partial Public Class DatosOpeTransformacionType

    ''' <summary>
    ''' Plain string elements written in declaration order; any that are null are left out.
    ''' </summary>
    Private tipoOpTransformacionField As String

    Private numOpTransformacionField As String

    Private uniProcFracDescripcionField As String

    Private uniProcFracCodigoField As String

    '''<remarks/>
    Public Property TipoOpTransformacion() As String
      Get
        Return Me.tipoOpTransformacionField
      End Get
      Set(ByVal value As String)
        Me.tipoOpTransformacionField = value
      End Set
    End Property

    '''<remarks/>
    Public Property NumOpTransformacion() As String
      Get
        Return Me.numOpTransformacionField
      End Get
      Set(ByVal value As String)
        Me.numOpTransformacionField = value
      End Set
    End Property

    '''<remarks/>
    Public Property UniProcFracDescripcion() As String
      Get
        Return Me.uniProcFracDescripcionField
      End Get
      Set(ByVal value As String)
        Me.uniProcFracDescripcionField = value
      End Set
    End Property

    '''<remarks/>
    Public Property UniProcFracCodigo() As String
      Get
        Return Me.uniProcFracCodigoField
      End Get
      Set(ByVal value As String)
        Me.uniProcFracCodigoField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>
  Partial Public Class DatosMovimientoType

    ''' <summary>
    ''' TipoMovimiento and Regimen are nillable and always appear. DiferenciasDeMenos has no such
    ''' setting and disappears when null.
    ''' </summary>
    Private tipoMovimientoField As String

    Private diferenciasDeMenosField As String

    Private regimenField As String

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
    Public Property TipoMovimiento() As String
      Get
        Return Me.tipoMovimientoField
      End Get
      Set(ByVal value As String)
        Me.tipoMovimientoField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DiferenciasDeMenos() As String
      Get
        Return Me.diferenciasDeMenosField
      End Get
      Set(ByVal value As String)
        Me.diferenciasDeMenosField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>
    Public Property Regimen() As String
      Get
        Return Me.regimenField
      End Get
      Set(ByVal value As String)
        Me.regimenField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),
      System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(),
      System.ComponentModel.DesignerCategoryAttribute("code"),
      System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>
  Partial Public Class DatosFechaType

    ''' <summary>
    ''' Written as xs:date, so only the date part goes out and any time of day is dropped. It is
    ''' always written; when never set, it carries Date.MinValue, which serializes as 0001-01-01.
    ''' </summary>
    Private fechaMovimientoField As Date

    Private fechaRegistroContableField As Date

    ''' <summary>
    ''' FechaRegistroContable is serialized only while this flag is True. Setting the date alone
    ''' does not send it.
    ''' </summary>
    Private fechaRegistroContableFieldSpecified As Boolean

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>
    Public Property FechaMovimiento() As Date
      Get
        Return Me.fechaMovimientoField
      End Get
      Set(ByVal value As Date)
        Me.fechaMovimientoField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>
    Public Property FechaRegistroContable() As Date
      Get
        Return Me.fechaRegistroContableField
      End Get
      Set(ByVal value As Date)
        Me.fechaRegistroContableField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>
    Public Property FechaRegistroContableSpecified() As Boolean
      Get
        Return Me.fechaRegistroContableFieldSpecified
      End Get
      Set(ByVal value As Boolean)
        Me.fechaRegistroContableFieldSpecified = value
      End Set
    End Property
  End Class
End Namespace
