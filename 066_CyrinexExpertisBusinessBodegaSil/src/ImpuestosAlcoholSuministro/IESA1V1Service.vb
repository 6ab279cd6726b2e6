' Client proxy for the IESA1V1 SOAP operation, built on SoapHttpClientProtocol. The constructor
' reads the endpoint from application settings. The shadowed Url and UseDefaultCredentials
' properties share useDefaultCredentialsSetExplicitly, so default credentials are switched on
' automatically only for a local endpoint, and dropped on a move to a remote one unless the caller
' chose them. IESA1V1 sends an IESA1V1Ent synchronously and returns the IESA1V1SalType reply.
' IESA1V1Async runs the same call in the background and reports through the IESA1V1Completed
' event.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosAlcoholSuministro.araba

Namespace ImpuestosAlcoholSuministro
	
	''' <summary>
	''' Soap binding: IESA1V1SoapBinding - https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1.wsdl
	''' </summary>
	 _
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
	Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
	Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
	System.Web.Services.WebServiceBindingAttribute([Name]:="IESA1V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1.wsdl")>  _
	Public Class IESA1V1Service
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
		
		Private IESA1V1OperationCompleted As System.Threading.SendOrPostCallback
		
		''' <summary>
		''' Becomes true once any caller assigns UseDefaultCredentials, or when the constructor
		''' finds a non-local endpoint; while it is false, the Url setter may turn default
		''' credentials off again.
		''' </summary>
		Private useDefaultCredentialsSetExplicitly As Boolean
		
		Public Sub New()
			' This assignment goes through the shadowed setter; the base Url is still unset at
			' this point, so that setter changes no credentials here.
			Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlcohol_IESA1V1Service
			If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
				' This assignment passes through the shadowed setter, which sets the flag to true,
				' so the next line must come after it to mark the choice as automatic rather than
				' explicit.
				Me.UseDefaultCredentials = true
				Me.useDefaultCredentialsSetExplicitly = false
			Else
				Me.useDefaultCredentialsSetExplicitly = true
			End If
		End Sub
		
		Public Shadows Property Url() As String
			Get
				Return MyBase.Url
			End Get
			Set
				' Credentials are dropped only when all three checks hold. Example: moving from
				' localhost on port 8080 to a remote host, with the flag false, sets
				' UseDefaultCredentials to false; a caller who had set the property keeps their
				' choice.
				If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
							AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
							AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
					MyBase.UseDefaultCredentials = false
				End If
				MyBase.Url = value
			End Set
		End Property
		
		Public Shadows Property UseDefaultCredentials() As Boolean
			Get
				Return MyBase.UseDefaultCredentials
			End Get
			Set
				MyBase.UseDefaultCredentials = value
				Me.useDefaultCredentialsSetExplicitly = true
			End Set
		End Property
		
		Public Event IESA1V1Completed As IESA1V1CompletedEventHandler
		
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
		Public Function IESA1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
			"s/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Ent.xsd")> ByVal IESA1V1Ent As IESA1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESA1V1Sal", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/ae"& _ 
			"at/adsi/lico/ws/v1/altas/alc/IESA1V1.wsdl")> IESA1V1SalType
			' The operation name selects the method's SOAP metadata; with the bare parameter style
			' the single argument becomes the whole body, and results(0) holds the deserialized
			' reply.
			Dim results() As Object = Me.Invoke("IESA1V1", New Object() {IESA1V1Ent})
			Return CType(results(0),IESA1V1SalType)
		End Function
		
		Public Overloads Sub IESA1V1Async(ByVal IESA1V1Ent As IESA1V1Ent)
			Me.IESA1V1Async(IESA1V1Ent, Nothing)
		End Sub
		
		Public Overloads Sub IESA1V1Async(ByVal IESA1V1Ent As IESA1V1Ent, ByVal userState As Object)
			' The callback delegate is created on the first asynchronous call and reused for every
			' later one.
			If (Me.IESA1V1OperationCompleted Is Nothing) Then
				Me.IESA1V1OperationCompleted = AddressOf Me.OnIESA1V1OperationCompleted
			End If
			Me.InvokeAsync("IESA1V1", New Object() {IESA1V1Ent}, Me.IESA1V1OperationCompleted, userState)
		End Sub
		
		Private Sub OnIESA1V1OperationCompleted(ByVal arg As Object)
			' With no subscribers the result is dropped; otherwise the base class's completion
			' data is repackaged so that handlers get a typed Result.
			If (Not (Me.IESA1V1CompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent IESA1V1Completed(Me, New IESA1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		Public Shadows Sub CancelAsync(ByVal userState As Object)
			MyBase.CancelAsync(userState)
		End Sub
		
		Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
			If ((url Is Nothing)  _
						OrElse (url Is String.Empty)) Then
				Return false
			End If
			' A relative or malformed URL makes the Uri constructor throw. Example: host localhost
			' on port 8080 gives true, while localhost on the default port 80, or any other host
			' name, gives false.
			Dim wsUri As System.Uri = New System.Uri(url)
			If ((wsUri.Port >= 1024)  _
						AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
				Return true
			End If
			Return false
		End Function
	End Class
	
End Namespace
