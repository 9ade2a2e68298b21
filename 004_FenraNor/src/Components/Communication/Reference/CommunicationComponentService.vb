Option Strict Off
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace Components.Communication.Reference
	
	''' <summary>
	''' Client proxy for the remoting endpoint that a primary Communication registers: SendMessage
	''' posts one string to the local listener, where it becomes a MessageReceived event, and
	''' Message creates and calls this proxy.
	''' </summary>
	<System.Web.Services.WebServiceBindingAttribute(Name:="CommunicationComponentBinding", [Namespace]:="http://schemas.microsoft.com/clr/nsassem/FenraNor.Communication/DraderelComponents%2C%20Versi"& _ 
		"on%3D1.0.1292.2804%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull"),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code")>  _
	Public Class CommunicationComponentService
		Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
		
		Public Sub New()
			MyBase.New
			' The path is the remoting application name followed by the object URI registered in
			' Communication's constructor, and the port matches the one that constructor binds;
			' changing either side alone breaks delivery.
			Me.Url = "http://127.0.0.1:4015/FenraNorComponents/FenraNorComponents.soap"
		End Sub
		
		<System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.Communication.CommunicationComponen"& _ 
			"t/DraderelComponents#SendMessage", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.Communication.CommunicationComponen"& _ 
			"t/DraderelComponents", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.Communication.CommunicationComponen"& _ 
			"t/DraderelComponents")>  _
		Public Sub SendMessage(ByVal Message As String)
			' No return value is read; a fault or refused connection throws, which
			' Message.SendMessage swallows.
			Me.Invoke("SendMessage", New Object() {Message})
		End Sub
		
		Public Function BeginSendMessage(ByVal Message As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
			Return Me.BeginInvoke("SendMessage", New Object() {Message}, callback, asyncState)
		End Function
		
		Public Sub EndSendMessage(ByVal asyncResult As System.IAsyncResult)
			Me.EndInvoke(asyncResult)
		End Sub
	End Class
End Namespace
