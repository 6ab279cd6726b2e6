' SOAP client for the IESM1V1 operation, built on SoapHttpClientProtocol. The constructor reads
' the endpoint from application settings. The shadowed Url and UseDefaultCredentials properties
' record whether credentials were switched on automatically for a localhost endpoint, so a later
' move to a remote URL switches them off again unless the caller set them. IESM1V1 sends an
' IESM1V1Ent and returns the IESM1V1SalType reply synchronously, while IESM1V1Async sends the same
' request and reports through the IESM1V1Completed event.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosAlmacenesSuministro.araba
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Web.Services.WebServiceBindingAttribute(Name:="IESM1V1SoapBinding", [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1.wsdl")>  _
	Public Class IESM1V1Service
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
		
		Private IESM1V1OperationCompleted As System.Threading.SendOrPostCallback
		
		''' <summary>
		''' False only while UseDefaultCredentials holds a value this class chose itself; any
		''' assignment through the public property sets it to true.
		''' </summary>
		Private useDefaultCredentialsSetExplicitly As Boolean
		
		Public Sub New()
			MyBase.New
			Me.Url = My.MySettings.Default.Expertis_Business_BodegaSilicie_ImpuestosAlmacenesSuministro_araba_IESM1V1Service
			' Me.Url above went through the shadowed setter, but MyBase.Url was still Nothing
			' then, so that assignment changed no credentials.
			If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
				' The public setter also marks the value explicit, which is why the next line must
				' follow and clear the flag; reversing them would leave the automatic choice
				' recorded as the caller's.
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
				' Only a localhost-to-remote move undoes the automatic credentials, such as
				' leaving a localhost URL on port 8080 for a remote host; remote-to-remote moves,
				' or any change after the caller set UseDefaultCredentials, leave them as they
				' are.
				If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
							AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
							AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
					' Writes the base property directly so the explicit flag stays false.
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
		
		Public Event IESM1V1Completed As IESM1V1CompletedEventHandler
		
		<System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
		Public Function IESM1V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1Ent.xsd")> ByVal IESM1V1Ent As IESM1V1Ent) As <System.Xml.Serialization.XmlElementAttribute("IESM1V1Sal", [Namespace]:="https://sie.araba.eus/documentos/v1/altas/alm/IESM1V1.wsdl")> IESM1V1SalType
			' Invoke serializes the argument as the bare body using this method's SOAP attributes
			' and returns the decoded reply elements; element 0 is the IESM1V1Sal response.
			Dim results() As Object = Me.Invoke("IESM1V1", New Object() {IESM1V1Ent})
			Return CType(results(0),IESM1V1SalType)
		End Function
		
		Public Overloads Sub IESM1V1Async(ByVal IESM1V1Ent As IESM1V1Ent)
			Me.IESM1V1Async(IESM1V1Ent, Nothing)
		End Sub
		
		Public Overloads Sub IESM1V1Async(ByVal IESM1V1Ent As IESM1V1Ent, ByVal userState As Object)
			' The callback delegate is made on the first async call and reused for every later one
			' on this instance.
			If (Me.IESM1V1OperationCompleted Is Nothing) Then
				Me.IESM1V1OperationCompleted = AddressOf Me.OnIESM1V1OperationCompleted
			End If
			Me.InvokeAsync("IESM1V1", New Object() {IESM1V1Ent}, Me.IESM1V1OperationCompleted, userState)
		End Sub
		
		Private Sub OnIESM1V1OperationCompleted(ByVal arg As Object)
			' IESM1V1CompletedEvent is the backing delegate VB creates for the event; with no
			' handlers attached, the completion is dropped.
			If (Not (Me.IESM1V1CompletedEvent) Is Nothing) Then
				Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
				RaiseEvent IESM1V1Completed(Me, New IESM1V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
			End If
		End Sub
		
		''' <summary>
		''' Passes through to the base class, which cancels the pending async call started with the
		''' same userState.
		''' </summary>
		Public Shadows Sub CancelAsync(ByVal userState As Object)
			MyBase.CancelAsync(userState)
		End Sub
		
		Private Function IsLocalFileSystemWebService(ByVal serviceUrl As String) As Boolean
			If ((serviceUrl Is Nothing)  _
						OrElse (serviceUrl Is String.Empty)) Then
				Return false
			End If
			' New Uri throws UriFormatException for a relative or malformed URL, so such a URL
			' makes this method fail, and with it the constructor or Url setter that called it.
			Dim wsUri As System.Uri = New System.Uri(serviceUrl)
			' Local means a localhost host in any letter case plus a port of 1024 or above:
			' localhost on port 8080 counts, localhost on the default HTTP port 80 does not.
			If ((wsUri.Port >= 1024)  _
						AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
				Return true
			End If
			Return false
		End Function
	End Class
	
End Namespace
