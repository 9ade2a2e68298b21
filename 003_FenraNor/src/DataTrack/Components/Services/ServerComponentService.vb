Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DataTrack.Components.Services
    
    ''' <summary>
    ''' Client for the job-tracking server's SOAP endpoint. Every operation comes in three forms: a
    ''' blocking call, plus a Begin/End pair for asynchronous use. DebuggerStepThrough makes the
    ''' debugger step over these members. DesignerCategory "code" makes the editor open this
    ''' Component subclass as code instead of in the designer.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="ServerComponentBinding", [Namespace]:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server/FenraNor%20DataTrack%20Server%202003%2C%20Version%3D1.0.1780.3%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ServerComponentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' MyBase.New must run first so the protocol defaults are in place before Url is
        ''' overwritten.
        ''' </summary>
        Public Sub New()
            ' Only Url is set after the base constructor. Timeout, credentials, proxy and the
            ' other protocol settings keep the base-class defaults until a caller assigns them on
            ' this instance.
            MyBase.New
            ' Default endpoint only. To reach another server, assign Url after construction and
            ' before the first call. Each instance keeps its own Url.
            Me.Url = "http://localhost:1988/DataTrack.soap"
        End Sub
        
        ''' <summary>
        ''' Every operation's SOAP action is the request namespace, then "#", then the operation
        ''' name. The namespace literal is split with "&amp; _" partway through a word, so the
        ''' pieces must join back into exactly the same string, unescaped spaces included, in the
        ''' action, the request namespace and the response namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#IsConnected", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function IsConnected() As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' New Object(-1) {} is an empty array: in VB the bound is the last index, so -1 means
            ' zero elements. The operation is sent with no arguments.
            Dim results() As Object = Me.Invoke("IsConnected", New Object(-1) {})
            ' Option Strict is Off, so CType of Nothing to Boolean gives False and does not throw.
            ' A response with no return value therefore reads as False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Returns at once. The callback fires when the response arrives and may run on a worker
        ''' thread, so UI work has to be marshalled back. Every Begin call needs exactly one End
        ''' call with the IAsyncResult it returned.
        ''' </summary>
        Public Function BeginIsConnected(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array matches the synchronous call; asyncState comes back
            ' unchanged as the AsyncState of the IAsyncResult.
            Return Me.BeginInvoke("IsConnected", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks if the call has not finished yet. Any SOAP fault or transport error from the
        ''' request is rethrown here, not in Begin.
        ''' </summary>
        Public Function EndIsConnected(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' results(0) holds the single return value. Operations with no return value leave
            ' nothing at that index that is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Nothing-to-False conversion as the synchronous call.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Attribute arguments must be constant expressions, so the &amp; joins are resolved at
        ''' compile time and cost nothing per call. Only the text after the '#' differs from the
        ''' other operations' actions.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#System_GetInitialCollection", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function System_GetInitialCollection(ByVal UserName As String, ByVal Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Blocks the calling thread until the server answers or Timeout runs out (100 seconds
            ' unless changed). A SOAP fault comes back as SoapException and a transport failure as
            ' WebException.
            Dim results() As Object = Me.Invoke("System_GetInitialCollection", New Object() {UserName, Password})
            ' Declared as Object, so the encoded type in the response decides the runtime type.
            ' Callers must cast, and they get Nothing when the response carries a null.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' callback may be Nothing. The caller then waits on the returned IAsyncResult, and
        ''' EndSystem_GetInitialCollection blocks until the response has arrived.
        ''' </summary>
        Public Function BeginSystem_GetInitialCollection(ByVal UserName As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two arguments, in the same order, as the blocking call.
            Return Me.BeginInvoke("System_GetInitialCollection", New Object() {UserName, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass the IAsyncResult that BeginSystem_GetInitialCollection returned. EndInvoke reads
        ''' the response that belongs to that particular request.
        ''' </summary>
        Public Function EndSystem_GetInitialCollection(ByVal asyncResult As System.IAsyncResult) As Object
            ' Index 0 of the EndInvoke array is the return value. This operation has no ByRef
            ' parameters, so nothing follows it in the array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same runtime-typed Object as the blocking version; no conversion is applied.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The action ends in "#CreateLogEntry", and xCreateLogEntry differs from it only by a
        ''' leading x. A one-character slip in either attribute would route calls to the other
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#CreateLogEntry", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Sub CreateLogEntry(ByVal Operation As String, ByVal User As String)
            ' No return value is read, but Invoke still waits for the response, so a server fault
            ' is still thrown to the caller.
            Me.Invoke("CreateLogEntry", New Object() {Operation, User})
        End Sub
        
        ''' <summary>
        ''' The IAsyncResult returned here is the only handle that EndCreateLogEntry can complete.
        ''' Discarding it leaves the request unfinished, and any fault goes unobserved.
        ''' </summary>
        Public Function BeginCreateLogEntry(ByVal Operation As String, ByVal User As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Operation first, then User, matching the parameter order of the blocking call.
            Return Me.BeginInvoke("CreateLogEntry", New Object() {Operation, User}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the response for this IAsyncResult is complete. As a Sub, it is called only
        ''' to finish the request and to surface whatever exception the request produced.
        ''' </summary>
        Public Sub EndCreateLogEntry(ByVal asyncResult As System.IAsyncResult)
            ' The EndInvoke result is discarded. The call is still needed to finish the request
            ' and to raise any fault.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' A separate operation with its own action name, "xCreateLogEntry". It takes the same two
        ''' strings in the same order as CreateLogEntry.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#xCreateLogEntry", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Sub xCreateLogEntry(ByVal Operation As String, ByVal User As String)
            ' Like CreateLogEntry, nothing comes back, but faults still throw.
            Me.Invoke("xCreateLogEntry", New Object() {Operation, User})
        End Sub
        
        ''' <summary>
        ''' Takes the same two strings in the same order as BeginCreateLogEntry, so only the
        ''' operation name separates the two asynchronous entry points.
        ''' </summary>
        Public Function BeginxCreateLogEntry(ByVal Operation As String, ByVal User As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string must stay "xCreateLogEntry". BeginInvoke finds the operation by this
            ' text, and "CreateLogEntry" would send identical arguments to the other operation
            ' without any error.
            Return Me.BeginInvoke("xCreateLogEntry", New Object() {Operation, User}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Accepts only IAsyncResults from BeginxCreateLogEntry, because EndInvoke completes the
        ''' request that the handle belongs to.
        ''' </summary>
        Public Sub EndxCreateLogEntry(ByVal asyncResult As System.IAsyncResult)
            ' Called only to finish the request and surface errors; the result array is ignored.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Path is the third argument, after the user name and password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Folders_RetrieveFolderItems", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Folders_RetrieveFolderItems(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' The three strings go in the order UserName, Password, Path; a swap would still
            ' compile.
            Dim results() As Object = Me.Invoke("Folders_RetrieveFolderItems", New Object() {UserName, Password, Path})
            ' The result type is set by the response, so callers check it before casting.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The argument order UserName, Password, Path mirrors the blocking call. All three are
        ''' strings, so a reordering compiles and only shows up in the server's behaviour.
        ''' </summary>
        Public Function BeginFolders_RetrieveFolderItems(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Path is sent unchanged. Separators, letter case and any root prefix are left for the
            ' server to interpret.
            Return Me.BeginInvoke("Folders_RetrieveFolderItems", New Object() {UserName, Password, Path}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginFolders_RetrieveFolderItems and hands back the decoded
        ''' object exactly as the blocking call would.
        ''' </summary>
        Public Function EndFolders_RetrieveFolderItems(ByVal asyncResult As System.IAsyncResult) As Object
            ' If the request is still running, this call waits for it. Faults and transport errors
            ' from the request are thrown from here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' No conversion is applied. The runtime type comes from the xsi:type in the response,
            ' and a nil return element yields Nothing.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' FolderType is an enum. It is written by the XML serializer, by member name unless
        ''' TheFolderType maps its members otherwise, so renaming a member changes what is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Folders_RetrieveSpecialFolderItems", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Folders_RetrieveSpecialFolderItems(ByVal UserName As String, ByVal Password As String, ByVal FolderType As TheFolderType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' The enum is boxed into the argument array. Its serialization still follows its
            ' declared type.
            Dim results() As Object = Me.Invoke("Folders_RetrieveSpecialFolderItems", New Object() {UserName, Password, FolderType})
            ' The decoded value is returned as is. Callers test it with TypeOf before casting,
            ' because its runtime type is whatever the response encoded.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' BeginInvoke finds the operation by its name string, so FolderType is serialized with the
        ''' same enum mapping that the blocking method declares.
        ''' </summary>
        Public Function BeginFolders_RetrieveSpecialFolderItems(ByVal UserName As String, ByVal Password As String, ByVal FolderType As TheFolderType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' FolderType is boxed into the third slot, after UserName and Password, in the same
            ' order as the blocking call.
            Return Me.BeginInvoke("Folders_RetrieveSpecialFolderItems", New Object() {UserName, Password, FolderType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a special-folder request. Use only the IAsyncResult from
        ''' BeginFolders_RetrieveSpecialFolderItems.
        ''' </summary>
        Public Function EndFolders_RetrieveSpecialFolderItems(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for the response if it has not arrived, then throws any fault it carries.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object without conversion; a nil result comes back as Nothing.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' strSearch is passed through unchanged. Any search syntax is interpreted only by the
        ''' server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Folders_Search", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Folders_Search(ByVal UserName As String, ByVal Password As String, ByVal strSearch As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Same credential-first order as the other folder calls.
            Dim results() As Object = Me.Invoke("Folders_Search", New Object() {UserName, Password, strSearch})
            ' The decoded search result passes through untouched. Reading an empty or nil result
            ' is left entirely to the caller.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' strSearch goes third, after the credentials, in the same order as Folders_Search.
        ''' </summary>
        Public Function BeginFolders_Search(ByVal UserName As String, ByVal Password As String, ByVal strSearch As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Any query syntax in strSearch travels as ordinary XML text. The serializer escapes
            ' characters such as < and & on the way out, and they are restored when the server
            ' reads the element.
            Return Me.BeginInvoke("Folders_Search", New Object() {UserName, Password, strSearch}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a search started by BeginFolders_Search. Pass that call's IAsyncResult.
        ''' </summary>
        Public Function EndFolders_Search(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the search response is in, then rethrows any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The Object result needs the same type checks as the result of the blocking
            ' Folders_Search.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' SpecialFolders is sent as an XML boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Folders_RetrieveTreeView", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Folders_RetrieveTreeView(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Boxing the Boolean into the Object array does not change how it is typed on the
            ' wire.
            Dim results() As Object = Me.Invoke("Folders_RetrieveTreeView", New Object() {UserName, Password, SpecialFolders})
            ' The tree data comes back as whatever type the response encodes. No shape or content
            ' is checked here.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' SpecialFolders is written as an xsd:boolean, so the server sees "true" or "false". A
        ''' False value is still sent, not left out.
        ''' </summary>
        Public Function BeginFolders_RetrieveTreeView(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Arguments go in UserName, Password, SpecialFolders order. Position alone ties the
            ' Boolean to the third parameter.
            Return Me.BeginInvoke("Folders_RetrieveTreeView", New Object() {UserName, Password, SpecialFolders}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a tree-view request started by BeginFolders_RetrieveTreeView.
        ''' </summary>
        Public Function EndFolders_RetrieveTreeView(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for the request if it has not finished and rethrows its errors.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object with no conversion.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Unlike most folder calls, this one sends only the path, with no user name or password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Folders_Exists", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Folders_Exists(ByVal Path As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' The reply is read as an xsd:boolean. For example, "true" or "1" decode to True, and
            ' "false" or "0" decode to False, before CType unboxes the value.
            Dim results() As Object = Me.Invoke("Folders_Exists", New Object() {Path})
            ' A missing return value converts to False, so False alone does not show that the
            ' server answered about this path.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends only Path, like the blocking Folders_Exists. No credentials travel with this
        ''' request.
        ''' </summary>
        Public Function BeginFolders_Exists(ByVal Path As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array has exactly one element, matching the single Path parameter of
            ' the operation.
            Return Me.BeginInvoke("Folders_Exists", New Object() {Path}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginFolders_Exists.
        ''' </summary>
        Public Function EndFolders_Exists(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits for the response if needed and throws any fault from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Converts in the same way as the blocking call: a boxed True stays True, and Nothing
            ' becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Returns a String. If the response holds a null, CType leaves it as Nothing, so callers
        ''' must handle Nothing as well as text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Folders_RetrieveFolderSecurityProperties", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Folders_RetrieveFolderSecurityProperties(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' UserName, Password, Path are in the same order as Folders_RetrieveFolderItems, so
            ' callers can pass the same three values to both.
            Dim results() As Object = Me.Invoke("Folders_RetrieveFolderSecurityProperties", New Object() {UserName, Password, Path})
            ' No conversion beyond the String cast; Nothing passes through.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three strings, in the same order, as Folders_RetrieveFolderSecurityProperties.
        ''' </summary>
        Public Function BeginFolders_RetrieveFolderSecurityProperties(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request is sent without waiting. The text comes back through
            ' EndFolders_RetrieveFolderSecurityProperties.
            Return Me.BeginInvoke("Folders_RetrieveFolderSecurityProperties", New Object() {UserName, Password, Path}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the request started by BeginFolders_RetrieveFolderSecurityProperties.
        ''' </summary>
        Public Function EndFolders_RetrieveFolderSecurityProperties(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the response is available and rethrows any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A nil return gives Nothing and an empty element gives a zero-length string, so
            ' callers check for both.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Like Folders_Exists, this call carries only the path.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Folders_Properties", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Folders_Properties(ByVal Path As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Only the path is sent; this operation takes no user name or password.
            Dim results() As Object = Me.Invoke("Folders_Properties", New Object() {Path})
            ' Nothing comes back as Nothing; it is not turned into an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Single-element argument array, as in Folders_Properties.
        ''' </summary>
        Public Function BeginFolders_Properties(ByVal Path As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The property text is read later through EndFolders_Properties.
            Return Me.BeginInvoke("Folders_Properties", New Object() {Path}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginFolders_Properties.
        ''' </summary>
        Public Function EndFolders_Properties(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if necessary, then surfaces any fault from the server.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The decoded String is returned unchanged, with Nothing passed through.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' WorkOrderXML is passed as a plain string. Any XML checking happens on the server, not
        ''' here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Submit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Submit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' WorkOrderXML is written as escaped text inside a string element. Markup in it
            ' reaches the server as characters, not as nested SOAP elements, so it needs no
            ' wrapping here.
            Dim results() As Object = Me.Invoke("WorkOrder_Submit", New Object() {UserName, Password, WorkOrderXML})
            ' With Option Strict Off a missing Integer result converts to 0 instead of throwing.
            ' Any other value is returned unchanged.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' callback may be Nothing when the caller polls IsCompleted or waits on the
        ''' AsyncWaitHandle of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginWorkOrder_Submit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-argument order as WorkOrder_Submit.
            Return Me.BeginInvoke("WorkOrder_Submit", New Object() {UserName, Password, WorkOrderXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Submit.
        ''' </summary>
        Public Function EndWorkOrder_Submit(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits for the submission response if it has not yet arrived, and rethrows any fault
            ' it holds.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same 0-on-missing conversion as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Five arguments. Path and ClientGUID come after the XML, and the client GUID comes last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Add", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Add(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal Path As String, ByVal ClientGUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' All five arguments are strings, so the compiler cannot catch a swapped Path and
            ' ClientGUID. The array order has to follow the parameter list exactly.
            Dim results() As Object = Me.Invoke("WorkOrder_Add", New Object() {UserName, Password, WorkOrderXML, Path, ClientGUID})
            ' The return element is read as an xsd:int. For example, <return>42</return> yields 42
            ' here, and a value outside the Int32 range fails while Invoke decodes the response.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The callback runs when the response arrives. asyncState comes back through the
        ''' IAsyncResult, so a shared callback can tell which add request finished.
        ''' </summary>
        Public Function BeginWorkOrder_Add(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal Path As String, ByVal ClientGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same five arguments in the same order.
            Return Me.BeginInvoke("WorkOrder_Add", New Object() {UserName, Password, WorkOrderXML, Path, ClientGUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Add.
        ''' </summary>
        Public Function EndWorkOrder_Add(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits for the response and throws any fault the server returned for the add.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing result reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Four arguments. Unlike WorkOrder_Add, there is no Path; ClientGUID follows the XML
        ''' directly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Edit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Edit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal ClientGUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' The two string arguments after the password are WorkOrderXML and then ClientGUID.
            ' Swapping them would compile.
            Dim results() As Object = Me.Invoke("WorkOrder_Edit", New Object() {UserName, Password, WorkOrderXML, ClientGUID})
            ' The decoded Integer is unboxed as is. For example, a reply of -1 comes back as -1,
            ' and no mapping of codes happens here.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The same four arguments, UserName, Password, WorkOrderXML, ClientGUID, in the order of
        ''' the blocking call.
        ''' </summary>
        Public Function BeginWorkOrder_Edit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String, ByVal ClientGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The result is read with EndWorkOrder_Edit.
            Return Me.BeginInvoke("WorkOrder_Edit", New Object() {UserName, Password, WorkOrderXML, ClientGUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Edit.
        ''' </summary>
        Public Function EndWorkOrder_Edit(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits if needed and rethrows any fault from the edit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unboxing as the blocking call; a missing value reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' WorkOrder_Move and WorkOrder_Copy have identical parameter lists and differ only in the
        ''' operation name. A wrong name in Invoke would still send a well-formed request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Move", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Move(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' WoID is a 32-bit Integer; DestinationPath follows it.
            Dim results() As Object = Me.Invoke("WorkOrder_Move", New Object() {UserName, Password, WoID, DestinationPath})
            ' The Integer result is returned as decoded. Any meaning of particular values belongs
            ' to the server.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same parameter list as BeginWorkOrder_Copy; only the name string inside tells the two
        ''' apart.
        ''' </summary>
        Public Function BeginWorkOrder_Move(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' "WorkOrder_Move" must match the blocking method's name. Any other name sends the
            ' request to a different operation, or to none.
            Return Me.BeginInvoke("WorkOrder_Move", New Object() {UserName, Password, WoID, DestinationPath}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Move.
        ''' </summary>
        Public Function EndWorkOrder_Move(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Blocks until the move response is in and throws any fault it carries.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing result converts to 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The work order is identified by its Integer id, with the client GUID last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Delete", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Delete(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal ClientGUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Order: UserName, Password, WoID, ClientGUID.
            Dim results() As Object = Me.Invoke("WorkOrder_Delete", New Object() {UserName, Password, WoID, ClientGUID})
            ' The Integer result is unboxed without any range or value check.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' WoID is boxed into the third slot and ClientGUID into the fourth, as in
        ''' WorkOrder_Delete.
        ''' </summary>
        Public Function BeginWorkOrder_Delete(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal ClientGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The delete request is sent without waiting. EndWorkOrder_Delete reads its result.
            Return Me.BeginInvoke("WorkOrder_Delete", New Object() {UserName, Password, WoID, ClientGUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Delete.
        ''' </summary>
        Public Function EndWorkOrder_Delete(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing result reads as 0, the same as in the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same parameters as WorkOrder_Move. Only the action name "WorkOrder_Copy" tells the two
        ''' apart.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Copy", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Copy(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Check this string against the attribute above; it is the only difference from the
            ' move call.
            Dim results() As Object = Me.Invoke("WorkOrder_Copy", New Object() {UserName, Password, WoID, DestinationPath})
            ' Returns the decoded Integer unchanged.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The parameters are identical to BeginWorkOrder_Move. Calling the wrong one still
        ''' compiles and sends a well-formed request.
        ''' </summary>
        Public Function BeginWorkOrder_Copy(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name "WorkOrder_Copy" is the only thing that makes this a copy and not a move.
            Return Me.BeginInvoke("WorkOrder_Copy", New Object() {UserName, Password, WoID, DestinationPath}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Copy.
        ''' </summary>
        Public Function EndWorkOrder_Copy(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Blocks until the copy response arrives and throws any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer unboxing as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' WoID is an Int32, so ids range up to 2,147,483,647.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Exists", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Exists(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' WoID is written as an xsd:int. It is already an Integer, so nothing is converted on
            ' the way out.
            Dim results() As Object = Me.Invoke("WorkOrder_Exists", New Object() {UserName, Password, WoID})
            ' Nothing converts to False, so a null reply reads the same as "does not exist".
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same three arguments, in the same order, as WorkOrder_Exists.
        ''' </summary>
        Public Function BeginWorkOrder_Exists(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately. EndWorkOrder_Exists reads the answer.
            Return Me.BeginInvoke("WorkOrder_Exists", New Object() {UserName, Password, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Exists.
        ''' </summary>
        Public Function EndWorkOrder_Exists(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits if necessary and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' True only when the response decodes to True; a nil reply gives False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The parameter is spelled "password" in lower case here, unlike its neighbours. It goes
        ''' on the wire under that name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_GetWorkOrderCollectionItem", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_GetWorkOrderCollectionItem(ByVal UserName As String, ByVal password As String, ByVal WoId As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' The lower-case "password" is kept on purpose. With RPC-style messages the parameter
            ' names become the element names in the request, so changing their case changes what
            ' is sent.
            Dim results() As Object = Me.Invoke("WorkOrder_GetWorkOrderCollectionItem", New Object() {UserName, password, WoId})
            ' Returns the decoded collection item without conversion. Its runtime type comes from
            ' the response.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' BeginInvoke uses the blocking method's declaration, so the request elements carry that
        ''' method's names, including the lower-case password.
        ''' </summary>
        Public Function BeginWorkOrder_GetWorkOrderCollectionItem(ByVal UserName As String, ByVal password As String, ByVal WoId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Three elements, UserName, password, WoId, in the blocking call's order.
            Return Me.BeginInvoke("WorkOrder_GetWorkOrderCollectionItem", New Object() {UserName, password, WoId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_GetWorkOrderCollectionItem.
        ''' </summary>
        Public Function EndWorkOrder_GetWorkOrderCollectionItem(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for the response and throws any fault it carries.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the object as decoded.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The fourth argument is named UserGUID, not ClientGUID as in Add, Edit and Delete, and it
        ''' is sent under that element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Retrieve(ByVal UserName As String, ByVal Password As String, ByVal WoId As Integer, ByVal UserGUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Order: UserName, Password, WoId, UserGUID.
            Dim results() As Object = Me.Invoke("WorkOrder_Retrieve", New Object() {UserName, Password, WoId, UserGUID})
            ' The work order comes back as an untyped Object. Callers check its runtime type
            ' before use.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' UserGUID is the fourth argument, after WoId, as in the blocking call.
        ''' </summary>
        Public Function BeginWorkOrder_Retrieve(ByVal UserName As String, ByVal Password As String, ByVal WoId As Integer, ByVal UserGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndWorkOrder_Retrieve reads the result.
            Return Me.BeginInvoke("WorkOrder_Retrieve", New Object() {UserName, Password, WoId, UserGUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Retrieve.
        ''' </summary>
        Public Function EndWorkOrder_Retrieve(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' No conversion; a nil result comes back as Nothing.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same first three arguments as WorkOrder_Retrieve, without a GUID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_RetrieveWebClient", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_RetrieveWebClient(ByVal UserName As String, ByVal Password As String, ByVal WoId As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Three-element array of UserName, Password, WoId, with no GUID slot, unlike
            ' WorkOrder_Retrieve.
            Dim results() As Object = Me.Invoke("WorkOrder_RetrieveWebClient", New Object() {UserName, Password, WoId})
            ' Returns the decoded object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same three arguments as WorkOrder_RetrieveWebClient.
        ''' </summary>
        Public Function BeginWorkOrder_RetrieveWebClient(ByVal UserName As String, ByVal Password As String, ByVal WoId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndWorkOrder_RetrieveWebClient reads the response.
            Return Me.BeginInvoke("WorkOrder_RetrieveWebClient", New Object() {UserName, Password, WoId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_RetrieveWebClient.
        ''' </summary>
        Public Function EndWorkOrder_RetrieveWebClient(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for the response and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the result as decoded.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Takes only a user name, with no password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_GetWorkOrdersFromUser", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_GetWorkOrdersFromUser(ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' A single-element argument array.
            Dim results() As Object = Me.Invoke("WorkOrder_GetWorkOrdersFromUser", New Object() {UserName})
            ' The per-user list comes back untyped, so callers decide how to read it.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Sends only UserName, as the blocking call does.
        ''' </summary>
        Public Function BeginWorkOrder_GetWorkOrdersFromUser(ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single-element argument array, matching the one parameter.
            Return Me.BeginInvoke("WorkOrder_GetWorkOrdersFromUser", New Object() {UserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_GetWorkOrdersFromUser.
        ''' </summary>
        Public Function EndWorkOrder_GetWorkOrdersFromUser(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object with no conversion.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Boolean in both directions. Approved is the flag sent; the return is a separate Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Approve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Approve(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal Approved As Boolean) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Approved is written as an xsd:boolean after WoID. Passing False sends "false"; the
            ' element is not left out.
            Dim results() As Object = Me.Invoke("WorkOrder_Approve", New Object() {UserName, Password, WoID, Approved})
            ' A null reply converts to False, the same as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Four arguments with Approved last, in the blocking call's order.
        ''' </summary>
        Public Function BeginWorkOrder_Approve(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal Approved As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndWorkOrder_Approve reads the result.
            Return Me.BeginInvoke("WorkOrder_Approve", New Object() {UserName, Password, WoID, Approved}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Approve.
        ''' </summary>
        Public Function EndWorkOrder_Approve(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the response arrives and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A decoded True stays True, and Nothing turns into False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The String result passes through unchanged; Nothing stays Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_Properties", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_Properties(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' WoID follows the two credential strings.
            Dim results() As Object = Me.Invoke("WorkOrder_Properties", New Object() {UserName, Password, WoID})
            ' The String result is returned as decoded.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three arguments as WorkOrder_Properties.
        ''' </summary>
        Public Function BeginWorkOrder_Properties(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndWorkOrder_Properties reads the text.
            Return Me.BeginInvoke("WorkOrder_Properties", New Object() {UserName, Password, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_Properties.
        ''' </summary>
        Public Function EndWorkOrder_Properties(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Nothing stays Nothing; no empty string is put in its place.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The result is typed at run time from the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_GetSummary", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_GetSummary(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Arguments go in UserName, Password, WoID order.
            Dim results() As Object = Me.Invoke("WorkOrder_GetSummary", New Object() {UserName, Password, WoID})
            ' Returns the summary object as decoded.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same three arguments, in the same order, as WorkOrder_GetSummary.
        ''' </summary>
        Public Function BeginWorkOrder_GetSummary(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The summary request is sent without waiting for the reply.
            Return Me.BeginInvoke("WorkOrder_GetSummary", New Object() {UserName, Password, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_GetSummary.
        ''' </summary>
        Public Function EndWorkOrder_GetSummary(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the summary response is available and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object without conversion.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' History comes back as an untyped Object; the caller decides how to read it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_GetShadowCopyHistory", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_GetShadowCopyHistory(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' UserName, Password and then the Integer WoID, as in the other per-order calls.
            Dim results() As Object = Me.Invoke("WorkOrder_GetShadowCopyHistory", New Object() {UserName, Password, WoID})
            ' The history object passes through with the runtime type the response gives it.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same argument order as WorkOrder_GetShadowCopyHistory.
        ''' </summary>
        Public Function BeginWorkOrder_GetShadowCopyHistory(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndWorkOrder_GetShadowCopyHistory reads the history.
            Return Me.BeginInvoke("WorkOrder_GetShadowCopyHistory", New Object() {UserName, Password, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_GetShadowCopyHistory.
        ''' </summary>
        Public Function EndWorkOrder_GetShadowCopyHistory(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded history object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The action string here spans three source lines, with RequestNamespace on its own line.
        ''' The joined text still has to match the operation name exactly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_GetShadowCopyRestore_WorkOrderId",  _
            RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_GetShadowCopyRestore_WorkOrderId(ByVal Username As String, ByVal Password As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Parameter name "Username", with a lower-case n, goes on the wire as written.
            Dim results() As Object = Me.Invoke("WorkOrder_GetShadowCopyRestore_WorkOrderId", New Object() {Username, Password, WoID})
            ' Returns the restore result as decoded, with no cast applied.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Keeps the "Username" spelling of the blocking call, although only the blocking method's
        ''' names reach the request.
        ''' </summary>
        Public Function BeginWorkOrder_GetShadowCopyRestore_WorkOrderId(ByVal Username As String, ByVal Password As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Three elements in Username, Password, WoID order.
            Return Me.BeginInvoke("WorkOrder_GetShadowCopyRestore_WorkOrderId", New Object() {Username, Password, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_GetShadowCopyRestore_WorkOrderId.
        ''' </summary>
        Public Function EndWorkOrder_GetShadowCopyRestore_WorkOrderId(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits for the response and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Criteria is an opaque string passed through to the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_GetShadowCopyRestore_Criteria", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_GetShadowCopyRestore_Criteria(ByVal Username As String, ByVal Password As String, ByVal Criteria As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Criteria is the third string after the credentials, so all three can be swapped
            ' without a compile error.
            Dim results() As Object = Me.Invoke("WorkOrder_GetShadowCopyRestore_Criteria", New Object() {Username, Password, Criteria})
            ' Returns the decoded object as is.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same three strings, in the same order, as WorkOrder_GetShadowCopyRestore_Criteria.
        ''' </summary>
        Public Function BeginWorkOrder_GetShadowCopyRestore_Criteria(ByVal Username As String, ByVal Password As String, ByVal Criteria As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Criteria goes out as escaped XML text, whatever syntax it uses.
            Return Me.BeginInvoke("WorkOrder_GetShadowCopyRestore_Criteria", New Object() {Username, Password, Criteria}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_GetShadowCopyRestore_Criteria.
        ''' </summary>
        Public Function EndWorkOrder_GetShadowCopyRestore_Criteria(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the object without conversion.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The Integer here is a ShadowCopyId, not a work order id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_GetShadowCopyWorkOrder", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_GetShadowCopyWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal ShadowCopyId As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The String result may be Nothing.
            Dim results() As Object = Me.Invoke("WorkOrder_GetShadowCopyWorkOrder", New Object() {UserName, Password, ShadowCopyId})
            ' Returns the decoded String; Nothing and a zero-length string remain distinct.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' ShadowCopyId takes the third slot, where the other calls put a work order id.
        ''' </summary>
        Public Function BeginWorkOrder_GetShadowCopyWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal ShadowCopyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndWorkOrder_GetShadowCopyWorkOrder reads the text.
            Return Me.BeginInvoke("WorkOrder_GetShadowCopyWorkOrder", New Object() {UserName, Password, ShadowCopyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_GetShadowCopyWorkOrder.
        ''' </summary>
        Public Function EndWorkOrder_GetShadowCopyWorkOrder(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the response and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String pass-through as the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Enabled is sent as an XML boolean after the work order id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_EnableDisableShadowCopy", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_EnableDisableShadowCopy(ByVal Username As String, ByVal Password As String, ByVal WoId As Integer, ByVal Enabled As Boolean) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Four elements: Username, Password, WoId and the Boolean Enabled, written as "true"
            ' or "false".
            Dim results() As Object = Me.Invoke("WorkOrder_EnableDisableShadowCopy", New Object() {Username, Password, WoId, Enabled})
            ' The Integer result is returned as is, and as 0 if it is missing.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same order as the blocking call, with Enabled last.
        ''' </summary>
        Public Function BeginWorkOrder_EnableDisableShadowCopy(ByVal Username As String, ByVal Password As String, ByVal WoId As Integer, ByVal Enabled As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndWorkOrder_EnableDisableShadowCopy reads the Integer result.
            Return Me.BeginInvoke("WorkOrder_EnableDisableShadowCopy", New Object() {Username, Password, WoId, Enabled}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_EnableDisableShadowCopy.
        ''' </summary>
        Public Function EndWorkOrder_EnableDisableShadowCopy(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unboxes the Integer; a missing value reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Identified by WoID alone, after the credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_RecycleBinRestore", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_RecycleBinRestore(ByVal Username As String, ByVal Password As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Three elements in Username, Password, WoID order.
            Dim results() As Object = Me.Invoke("WorkOrder_RecycleBinRestore", New Object() {Username, Password, WoID})
            ' The Integer is returned as decoded, with no check of its value.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same arguments as WorkOrder_RecycleBinRestore.
        ''' </summary>
        Public Function BeginWorkOrder_RecycleBinRestore(ByVal Username As String, ByVal Password As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndWorkOrder_RecycleBinRestore reads the result.
            Return Me.BeginInvoke("WorkOrder_RecycleBinRestore", New Object() {Username, Password, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_RecycleBinRestore.
        ''' </summary>
        Public Function EndWorkOrder_RecycleBinRestore(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Blocks until the response is in and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing value reads as 0, the same as in the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The String result is passed through without parsing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#WorkOrder_GetLastWriteInfo", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function WorkOrder_GetLastWriteInfo(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' UserName, Password, WoID, the same triple as WorkOrder_Properties.
            Dim results() As Object = Me.Invoke("WorkOrder_GetLastWriteInfo", New Object() {UserName, Password, WoID})
            ' Returns the decoded String, which may be Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same three arguments as WorkOrder_GetLastWriteInfo.
        ''' </summary>
        Public Function BeginWorkOrder_GetLastWriteInfo(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndWorkOrder_GetLastWriteInfo reads the text.
            Return Me.BeginInvoke("WorkOrder_GetLastWriteInfo", New Object() {UserName, Password, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginWorkOrder_GetLastWriteInfo.
        ''' </summary>
        Public Function EndWorkOrder_GetLastWriteInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' String pass-through; no parsing of the text happens here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Nothing converts to False, so a failed lookup and a null reply look the same.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_IsAuthenticated", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_IsAuthenticated(ByVal UserName As String, ByVal Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Two elements, UserName then Password. A wrong pair and a nil reply both end as
            ' False, so a False result does not say which of the two happened.
            Dim results() As Object = Me.Invoke("User_IsAuthenticated", New Object() {UserName, Password})
            ' For example, a reply of "true" returns True, and a reply of "false" or no value
            ' returns False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same two arguments as User_IsAuthenticated.
        ''' </summary>
        Public Function BeginUser_IsAuthenticated(ByVal UserName As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndUser_IsAuthenticated reads the answer.
            Return Me.BeginInvoke("User_IsAuthenticated", New Object() {UserName, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_IsAuthenticated.
        ''' </summary>
        Public Function EndUser_IsAuthenticated(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the response arrives and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking call, with Nothing becoming False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Two-argument form; returns a String, while the four-argument overload returns Object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_GetUser", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_GetUser(ByVal UserName As String, ByVal Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Two elements only, so this maps to the two-parameter User_GetUser and not to the
            ' four-argument overload.
            Dim results() As Object = Me.Invoke("User_GetUser", New Object() {UserName, Password})
            ' A null result stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Two-argument form; it pairs with EndUser_GetUser and not with the suffixed
        ''' EndUser_GetUser1.
        ''' </summary>
        Public Function BeginUser_GetUser(ByVal UserName As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' "User_GetUser" here selects the two-parameter operation, matching this method's two
            ' arguments.
            Return Me.BeginInvoke("User_GetUser", New Object() {UserName, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes only requests from BeginUser_GetUser, the two-argument form.
        ''' </summary>
        Public Function EndUser_GetUser(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the response and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts to String like the blocking call; Nothing passes through.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload sends the same SOAP action as the two-argument User_GetUser above. The
        ''' WebMethod MessageName "User_GetUser1" is what keeps the two apart inside the proxy, and
        ''' Invoke looks the method up by that name; the request element carries it to the server's
        ''' User_GetUser1 (Mono's remoting finds the method by the element's name alone).
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_GetUser", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", RequestElementName:="User_GetUser1"),  _
         System.Web.Services.WebMethodAttribute(MessageName:="User_GetUser1")>  _
        Public Function User_GetUser(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByVal SessionSecurityRestictions As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' The string here must be the MessageName "User_GetUser1", not the method name. With
            ' "User_GetUser" the call would be matched to the two-argument overload's parameter
            ' list, and these four arguments would not fit it.
            Dim results() As Object = Me.Invoke("User_GetUser1", New Object() {AdministratorUserName, AdministratorPassword, UserNameToGet, SessionSecurityRestictions})
            ' Returns the decoded object unchanged. The two-argument User_GetUser casts to String
            ' instead, so callers of this overload test the type themselves.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The Begin/End pair carries the "1" suffix so that it maps to the same MessageName as the
        ''' synchronous overload. Renaming one without the others breaks the lookup.
        ''' </summary>
        Public Function BeginUser_GetUser1(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByVal SessionSecurityRestictions As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Four elements in the synchronous overload's order: AdministratorUserName,
            ' AdministratorPassword, UserNameToGet, SessionSecurityRestictions.
            Return Me.BeginInvoke("User_GetUser1", New Object() {AdministratorUserName, AdministratorPassword, UserNameToGet, SessionSecurityRestictions}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginUser_GetUser1. An IAsyncResult from BeginUser_GetUser belongs to
        ''' the two-argument request.
        ''' </summary>
        Public Function EndUser_GetUser1(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the four-argument request completes and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object without conversion, as the synchronous overload does.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Takes only the enum, with no credentials. TheUserType is serialized like the other
        ''' enums.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_GetUsers", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_GetUsers(ByVal Type As TheUserType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' One element holding the boxed enum, with no credentials.
            Dim results() As Object = Me.Invoke("User_GetUsers", New Object() {Type})
            ' Returns the user list as decoded, leaving its type to the caller.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Only the enum, like User_GetUsers.
        ''' </summary>
        Public Function BeginUser_GetUsers(ByVal Type As TheUserType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke uses the blocking method's enum mapping for TheUserType.
            Return Me.BeginInvoke("User_GetUsers", New Object() {Type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_GetUsers.
        ''' </summary>
        Public Function EndUser_GetUsers(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The credential parameters are lower case here and are sent under those names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_GetUsers_Detailed", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_GetUsers_Detailed(ByVal username As String, ByVal password As String, ByVal Type As TheUserType) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' The lower-case username and password are written into the request as element names.
            ' Keep the spelling as it stands.
            Dim results() As Object = Me.Invoke("User_GetUsers_Detailed", New Object() {username, password, Type})
            ' Returns the detailed list as decoded, with no cast.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same three arguments as User_GetUsers_Detailed; the lower-case names on the wire come
        ''' from the blocking declaration.
        ''' </summary>
        Public Function BeginUser_GetUsers_Detailed(ByVal username As String, ByVal password As String, ByVal Type As TheUserType, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Elements go in username, password, Type order.
            Return Me.BeginInvoke("User_GetUsers_Detailed", New Object() {username, password, Type}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_GetUsers_Detailed.
        ''' </summary>
        Public Function EndUser_GetUsers_Detailed(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the response is in and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the object as decoded.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Five string arguments, with SessionSecurityRestrictions third, before OldUserName. The
        ''' compiler cannot catch a reordering.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_Edit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_Edit(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal SessionSecurityRestrictions As String, ByVal OldUserName As String, ByVal UserXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Order: AdministratorUsername, AdministratorPassword, SessionSecurityRestrictions,
            ' OldUserName, UserXML.
            Dim results() As Object = Me.Invoke("User_Edit", New Object() {AdministratorUsername, AdministratorPassword, SessionSecurityRestrictions, OldUserName, UserXML})
            ' Unboxes the Integer result; a missing value reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same five strings, in the same order, as the five-argument User_Edit.
        ''' </summary>
        Public Function BeginUser_Edit(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal SessionSecurityRestrictions As String, ByVal OldUserName As String, ByVal UserXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' "User_Edit" selects the five-parameter operation, which matches the five-element
            ' array here.
            Return Me.BeginInvoke("User_Edit", New Object() {AdministratorUsername, AdministratorPassword, SessionSecurityRestrictions, OldUserName, UserXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginUser_Edit; the three-argument form uses EndUser_Edit1.
        ''' </summary>
        Public Function EndUser_Edit(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits for the response and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer unboxing as the blocking overload.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' A second overload that shares the "User_Edit" SOAP action with the five-argument
        ''' version. MessageName "User_Edit1" is the key Invoke uses to find this parameter list, and the
        ''' request element of that name reaches the server's User_Edit1.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_Edit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", RequestElementName:="User_Edit1"),  _
         System.Web.Services.WebMethodAttribute(MessageName:="User_Edit1")>  _
        Public Function User_Edit(ByVal OldUserName As String, ByVal UserXML As String, ByVal Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Must stay "User_Edit1". Passing "User_Edit" would serialize these three arguments
            ' against the five-parameter overload.
            Dim results() As Object = Me.Invoke("User_Edit1", New Object() {OldUserName, UserXML, Password})
            ' Returns the decoded Integer. The arguments arrive under this overload's parameter
            ' names, in the order OldUserName, UserXML, Password.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Suffixed to match MessageName "User_Edit1"; the three arguments go in the same order as
        ''' the synchronous overload.
        ''' </summary>
        Public Function BeginUser_Edit1(ByVal OldUserName As String, ByVal UserXML As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Three elements, OldUserName, UserXML, Password. The current Password comes last
            ' here, not second as in most calls.
            Return Me.BeginInvoke("User_Edit1", New Object() {OldUserName, UserXML, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginUser_Edit1. Mixing it with the five-argument Begin call would read
        ''' the wrong operation's response.
        ''' </summary>
        Public Function EndUser_Edit1(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Blocks until the three-argument edit completes and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer unboxing as the synchronous overload.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The administrator's credentials, then the user XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_Add", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_Add(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal UserXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Three strings: the administrator's user name and password, then the user XML.
            Dim results() As Object = Me.Invoke("User_Add", New Object() {AdministratorUsername, AdministratorPassword, UserXML})
            ' The decoded Integer is returned without any check.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same three arguments as User_Add.
        ''' </summary>
        Public Function BeginUser_Add(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal UserXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndUser_Add reads the result.
            Return Me.BeginInvoke("User_Add", New Object() {AdministratorUsername, AdministratorPassword, UserXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_Add.
        ''' </summary>
        Public Function EndUser_Add(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing value reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' The administrator's credentials, then the user name. A null reply converts to False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_Delete", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_Delete(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' UserName, the account to remove, is the third element, after the administrator's
            ' credentials.
            Dim results() As Object = Me.Invoke("User_Delete", New Object() {AdministratorUsername, AdministratorPassword, UserName})
            ' A decoded True stays True; any other result, Nothing included, gives False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same three arguments as User_Delete.
        ''' </summary>
        Public Function BeginUser_Delete(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndUser_Delete reads the answer.
            Return Me.BeginInvoke("User_Delete", New Object() {AdministratorUsername, AdministratorPassword, UserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_Delete.
        ''' </summary>
        Public Function EndUser_Delete(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the response arrives and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking call.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The return type is an Object array, not Object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_GetUserSummary", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_GetUserSummary(ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object()
            ' Sends only UserName, with no credentials.
            Dim results() As Object = Me.Invoke("User_GetUserSummary", New Object() {UserName})
            ' The cast to Object() throws InvalidCastException if the response holds a single
            ' non-array value. A null stays Nothing.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Single-element argument array, like User_GetUserSummary.
        ''' </summary>
        Public Function BeginUser_GetUserSummary(ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndUser_GetUserSummary reads the array.
            Return Me.BeginInvoke("User_GetUserSummary", New Object() {UserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A String() in the response passes the Object() cast through array covariance, but an
        ''' Integer() does not, because arrays of value types are not covariant.
        ''' </summary>
        Public Function EndUser_GetUserSummary(ByVal asyncResult As System.IAsyncResult) As Object()
            ' Waits for the response and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same array cast as the blocking call, with the same InvalidCastException on a
            ' non-array result.
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' The history result is untyped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_GetUserHistory", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_GetUserHistory(ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Sends only UserName.
            Dim results() As Object = Me.Invoke("User_GetUserHistory", New Object() {UserName})
            ' Returns the history object as decoded.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same single argument as User_GetUserHistory.
        ''' </summary>
        Public Function BeginUser_GetUserHistory(ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndUser_GetUserHistory reads the result.
            Return Me.BeginInvoke("User_GetUserHistory", New Object() {UserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_GetUserHistory.
        ''' </summary>
        Public Function EndUser_GetUserHistory(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the response is in and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' A missing result converts to 0 rather than throwing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_GetUserIDByName", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_GetUserIDByName(ByVal UserName As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Only the name is sent. For example, a reply of 17 returns 17, and a missing reply
            ' returns 0, so 0 cannot be told apart from an id of 0.
            Dim results() As Object = Me.Invoke("User_GetUserIDByName", New Object() {UserName})
            ' Unboxes the decoded xsd:int.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same single argument as User_GetUserIDByName.
        ''' </summary>
        Public Function BeginUser_GetUserIDByName(ByVal UserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndUser_GetUserIDByName reads the id.
            Return Me.BeginInvoke("User_GetUserIDByName", New Object() {UserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_GetUserIDByName.
        ''' </summary>
        Public Function EndUser_GetUserIDByName(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same 0-on-missing unboxing as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Username, the account being changed, comes third, after the administrator's credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_ChangeRestrictions", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_ChangeRestrictions(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal Username As String, ByVal SecurityRestrictions As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Four strings, so the compiler does not catch a swap of Username and
            ' SecurityRestrictions. The array order must stay as it is.
            Dim results() As Object = Me.Invoke("User_ChangeRestrictions", New Object() {AdministratorUsername, AdministratorPassword, Username, SecurityRestrictions})
            ' Returns the decoded Integer unchanged.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same four arguments, in the same order, as User_ChangeRestrictions.
        ''' </summary>
        Public Function BeginUser_ChangeRestrictions(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal Username As String, ByVal SecurityRestrictions As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndUser_ChangeRestrictions reads the result.
            Return Me.BeginInvoke("User_ChangeRestrictions", New Object() {AdministratorUsername, AdministratorPassword, Username, SecurityRestrictions}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_ChangeRestrictions.
        ''' </summary>
        Public Function EndUser_ChangeRestrictions(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Blocks until the response arrives and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A missing value reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Three strings: UserName, NewPassword and the current Password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#User_ChangePassword", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function User_ChangePassword(ByVal UserName As String, ByVal NewPassword As String, ByVal Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' NewPassword sits between UserName and the current Password. All three are strings,
            ' so swapping the two passwords compiles and sends them reversed.
            Dim results() As Object = Me.Invoke("User_ChangePassword", New Object() {UserName, NewPassword, Password})
            ' Returns the decoded Integer without any check.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same order as User_ChangePassword: UserName, NewPassword, Password.
        ''' </summary>
        Public Function BeginUser_ChangePassword(ByVal UserName As String, ByVal NewPassword As String, ByVal Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndUser_ChangePassword reads the result.
            Return Me.BeginInvoke("User_ChangePassword", New Object() {UserName, NewPassword, Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginUser_ChangePassword.
        ''' </summary>
        Public Function EndUser_ChangePassword(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer unboxing as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' No arguments; the response is a single String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_GetServerProperties", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_GetServerProperties() As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The empty array matches the parameterless operation, as in IsConnected.
            Dim results() As Object = Me.Invoke("Server_GetServerProperties", New Object(-1) {})
            ' The String result may be Nothing, or a zero-length string for an empty element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes only the callback and state, since the operation has no arguments.
        ''' </summary>
        Public Function BeginServer_GetServerProperties(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends an empty argument array without waiting.
            Return Me.BeginInvoke("Server_GetServerProperties", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_GetServerProperties.
        ''' </summary>
        Public Function EndServer_GetServerProperties(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the response is in and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String pass-through as the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Two strings: the user name, then the client information XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_CreateClient", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_CreateClient(ByVal UserName As String, ByVal ClientInformationXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Two elements: UserName, then ClientInformationXML as escaped text.
            Dim results() As Object = Me.Invoke("Server_CreateClient", New Object() {UserName, ClientInformationXML})
            ' Returns the decoded Integer; a missing value reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same two arguments as Server_CreateClient.
        ''' </summary>
        Public Function BeginServer_CreateClient(ByVal UserName As String, ByVal ClientInformationXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndServer_CreateClient reads the result.
            Return Me.BeginInvoke("Server_CreateClient", New Object() {UserName, ClientInformationXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_CreateClient.
        ''' </summary>
        Public Function EndServer_CreateClient(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer unboxing as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Identified by GUID alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_DisconnectClient", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_DisconnectClient(ByVal GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' The GUID is sent as a plain string. Its format is not checked here.
            Dim results() As Object = Me.Invoke("Server_DisconnectClient", New Object() {GUID})
            ' A decoded True stays True, and Nothing becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same single argument as Server_DisconnectClient.
        ''' </summary>
        Public Function BeginServer_DisconnectClient(ByVal GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndServer_DisconnectClient reads the answer.
            Return Me.BeginInvoke("Server_DisconnectClient", New Object() {GUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_DisconnectClient.
        ''' </summary>
        Public Function EndServer_DisconnectClient(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the response arrives and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking call.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The properties XML follows the user name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_EditClient", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_EditClient(ByVal UserName As String, ByVal ClientPropertiesXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' UserName first, then ClientPropertiesXML, both as strings.
            Dim results() As Object = Me.Invoke("Server_EditClient", New Object() {UserName, ClientPropertiesXML})
            ' Nothing converts to False, so a nil reply looks like a refused edit.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same two arguments as Server_EditClient.
        ''' </summary>
        Public Function BeginServer_EditClient(ByVal UserName As String, ByVal ClientPropertiesXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndServer_EditClient reads the answer.
            Return Me.BeginInvoke("Server_EditClient", New Object() {UserName, ClientPropertiesXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_EditClient.
        ''' </summary>
        Public Function EndServer_EditClient(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking call.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' No arguments; the result is typed at run time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_GetClients", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_GetClients() As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Parameterless, so the argument array is empty.
            Dim results() As Object = Me.Invoke("Server_GetClients", New Object(-1) {})
            ' Returns the client list as decoded, with no cast.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' No operation arguments; only the callback and state.
        ''' </summary>
        Public Function BeginServer_GetClients(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the empty argument array without waiting.
            Return Me.BeginInvoke("Server_GetClients", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_GetClients.
        ''' </summary>
        Public Function EndServer_GetClients(ByVal asyncResult As System.IAsyncResult) As Object
            ' Blocks until the response is in and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The String result may be Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_GetClientInformation", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_GetClientInformation(ByVal GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Sends only the GUID string.
            Dim results() As Object = Me.Invoke("Server_GetClientInformation", New Object() {GUID})
            ' Returns the decoded String; Nothing passes through.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same single argument as Server_GetClientInformation.
        ''' </summary>
        Public Function BeginServer_GetClientInformation(ByVal GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndServer_GetClientInformation reads the text.
            Return Me.BeginInvoke("Server_GetClientInformation", New Object() {GUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_GetClientInformation.
        ''' </summary>
        Public Function EndServer_GetClientInformation(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String pass-through as the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No arguments; the String result may be Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_GetCentralServerHost", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_GetCentralServerHost() As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Parameterless request with an empty argument array.
            Dim results() As Object = Me.Invoke("Server_GetCentralServerHost", New Object(-1) {})
            ' Returns the host text as decoded. Nothing here assigns it to Url, so reaching that
            ' host needs a separate assignment.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Only the callback and state, since the operation takes no arguments.
        ''' </summary>
        Public Function BeginServer_GetCentralServerHost(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the empty array without waiting.
            Return Me.BeginInvoke("Server_GetCentralServerHost", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_GetCentralServerHost.
        ''' </summary>
        Public Function EndServer_GetCentralServerHost(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the response arrives and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String pass-through as the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_GetWebClientPort", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_GetWebClientPort() As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' The empty array matches the parameterless operation, as in
            ' Server_GetServerProperties.
            Dim results() As Object = Me.Invoke("Server_GetWebClientPort", New Object(-1) {})
            ' A missing result converts to 0, which is not a usable port, so callers should check
            ' for it.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' No operation arguments; only the callback and state.
        ''' </summary>
        Public Function BeginServer_GetWebClientPort(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the empty argument array without waiting.
            Return Me.BeginInvoke("Server_GetWebClientPort", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_GetWebClientPort.
        ''' </summary>
        Public Function EndServer_GetWebClientPort(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same 0-on-missing unboxing as the blocking call, so the same check for 0 applies.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' ClientVersion is sent as text. Any comparison is done by the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Server_CheckVersion", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Server_CheckVersion(ByVal ClientVersion As String, ByVal ProgramGUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' ClientVersion and ProgramGUID go in that order, both as strings. Neither is parsed
            ' on this side.
            Dim results() As Object = Me.Invoke("Server_CheckVersion", New Object() {ClientVersion, ProgramGUID})
            ' The Integer is returned unchanged, and as 0 if it is missing.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same two arguments as Server_CheckVersion.
        ''' </summary>
        Public Function BeginServer_CheckVersion(ByVal ClientVersion As String, ByVal ProgramGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndServer_CheckVersion reads the result.
            Return Me.BeginInvoke("Server_CheckVersion", New Object() {ClientVersion, ProgramGUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginServer_CheckVersion.
        ''' </summary>
        Public Function EndServer_CheckVersion(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Blocks until the response is in and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer unboxing as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' No user name or password; Archive_Password is a separate fourth argument after the enum.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Archive_Create", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Archive_Create(ByVal Archive_Name As String, ByVal Archive_Description As String, ByVal Archive_Type As TheArchiveType, <System.Xml.Serialization.SoapElementAttribute(IsNullable:=True)> ByVal Archive_Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Archive_Type is an enum and is serialized by member name unless TheArchiveType maps
            ' it otherwise.
            Dim results() As Object = Me.Invoke("Archive_Create", New Object() {Archive_Name, Archive_Description, Archive_Type, Archive_Password})
            ' Returns the decoded object unchanged, so callers check for Nothing and test its
            ' type.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' This parameter carries no nullable marking, but BeginInvoke serializes by the blocking
        ''' Archive_Create's declaration, so its IsNullable setting on Archive_Password applies here
        ''' as well.
        ''' </summary>
        Public Function BeginArchive_Create(ByVal Archive_Name As String, ByVal Archive_Description As String, ByVal Archive_Type As TheArchiveType, ByVal Archive_Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Four elements: Archive_Name, Archive_Description, the boxed Archive_Type, then
            ' Archive_Password.
            Return Me.BeginInvoke("Archive_Create", New Object() {Archive_Name, Archive_Description, Archive_Type, Archive_Password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginArchive_Create.
        ''' </summary>
        Public Function EndArchive_Create(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The archive is named by string and the work order by id, after the credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Archive_Archive", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Archive_Archive(ByVal Username As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' Username, Password, Archive_Name, then WoID as an xsd:int.
            Dim results() As Object = Me.Invoke("Archive_Archive", New Object() {Username, Password, Archive_Name, WoID})
            ' Returns the decoded Integer; a missing value reads as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Same four arguments, in the same order, as Archive_Archive.
        ''' </summary>
        Public Function BeginArchive_Archive(ByVal Username As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndArchive_Archive reads the result.
            Return Me.BeginInvoke("Archive_Archive", New Object() {Username, Password, Archive_Name, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginArchive_Archive.
        ''' </summary>
        Public Function EndArchive_Archive(ByVal asyncResult As System.IAsyncResult) As Integer
            ' Blocks until the response arrives and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Integer unboxing as the blocking call.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Sends only the name. A null reply converts to False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Archive_IsArchiveNameUsed", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Archive_IsArchiveNameUsed(ByVal Archive_name As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' The parameter is spelled Archive_name with a lower-case n, and that spelling is the
            ' element name in the request.
            Dim results() As Object = Me.Invoke("Archive_IsArchiveNameUsed", New Object() {Archive_name})
            ' For example, a reply of "true" returns True, while "false" or a nil reply returns
            ' False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same single argument as Archive_IsArchiveNameUsed.
        ''' </summary>
        Public Function BeginArchive_IsArchiveNameUsed(ByVal Archive_name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndArchive_IsArchiveNameUsed reads the answer.
            Return Me.BeginInvoke("Archive_IsArchiveNameUsed", New Object() {Archive_name}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginArchive_IsArchiveNameUsed.
        ''' </summary>
        Public Function EndArchive_IsArchiveNameUsed(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking call.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Archives are looked up by name alone.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Archive_Retrieve", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Archive_Retrieve(ByVal Archive_Name As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Sends only the archive name, with no credentials.
            Dim results() As Object = Me.Invoke("Archive_Retrieve", New Object() {Archive_Name})
            ' Returns the decoded String; it may be Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same single argument as Archive_Retrieve.
        ''' </summary>
        Public Function BeginArchive_Retrieve(ByVal Archive_Name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndArchive_Retrieve reads the text.
            Return Me.BeginInvoke("Archive_Retrieve", New Object() {Archive_Name}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginArchive_Retrieve.
        ''' </summary>
        Public Function EndArchive_Retrieve(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the response is in and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String pass-through as the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Untyped result; the caller casts it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Archive_RetrieveWorkOrders", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Archive_RetrieveWorkOrders(ByVal Archive_Name As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' One element: the archive name.
            Dim results() As Object = Me.Invoke("Archive_RetrieveWorkOrders", New Object() {Archive_Name})
            ' Returns the work-order list as decoded.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same single argument as Archive_RetrieveWorkOrders.
        ''' </summary>
        Public Function BeginArchive_RetrieveWorkOrders(ByVal Archive_Name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndArchive_RetrieveWorkOrders reads the result.
            Return Me.BeginInvoke("Archive_RetrieveWorkOrders", New Object() {Archive_Name}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginArchive_RetrieveWorkOrders.
        ''' </summary>
        Public Function EndArchive_RetrieveWorkOrders(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Name first, then the work order id.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Archive_RetrieveWorkOrder", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Archive_RetrieveWorkOrder(ByVal Archive_Name As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Two elements, Archive_Name then WoID, with no credentials.
            Dim results() As Object = Me.Invoke("Archive_RetrieveWorkOrder", New Object() {Archive_Name, WoID})
            ' Returns the decoded String; Nothing passes through.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same two arguments as Archive_RetrieveWorkOrder.
        ''' </summary>
        Public Function BeginArchive_RetrieveWorkOrder(ByVal Archive_Name As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndArchive_RetrieveWorkOrder reads the text.
            Return Me.BeginInvoke("Archive_RetrieveWorkOrder", New Object() {Archive_Name, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginArchive_RetrieveWorkOrder.
        ''' </summary>
        Public Function EndArchive_RetrieveWorkOrder(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the response arrives and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String pass-through as the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Five arguments. The destination Path comes last, after WoID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Archive_ExtractWorkOrder", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Archive_ExtractWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer, ByVal Path As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Order: UserName, Password, Archive_Name, WoID, Path.
            Dim results() As Object = Me.Invoke("Archive_ExtractWorkOrder", New Object() {UserName, Password, Archive_Name, WoID, Path})
            ' Returns the decoded object without conversion.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same five arguments, in the same order, as Archive_ExtractWorkOrder, with Path last.
        ''' </summary>
        Public Function BeginArchive_ExtractWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer, ByVal Path As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. EndArchive_ExtractWorkOrder reads the result.
            Return Me.BeginInvoke("Archive_ExtractWorkOrder", New Object() {UserName, Password, Archive_Name, WoID, Path}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginArchive_ExtractWorkOrder.
        ''' </summary>
        Public Function EndArchive_ExtractWorkOrder(ByVal asyncResult As System.IAsyncResult) As Object
            ' Waits if needed and rethrows any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the decoded object unchanged.
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Boolean result; a null reply reads as False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003#Archive_DeleteWorkOrder", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.DataTrack.Server.ServerCompone"& _ 
            "nt/FenraNor DataTrack Server 2003")>  _
        Public Function Archive_DeleteWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' UserName, Password, Archive_Name, then WoID, the same first four arguments as
            ' Archive_ExtractWorkOrder, without Path.
            Dim results() As Object = Me.Invoke("Archive_DeleteWorkOrder", New Object() {UserName, Password, Archive_Name, WoID})
            ' A decoded True stays True, and Nothing becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Same four arguments as Archive_DeleteWorkOrder.
        ''' </summary>
        Public Function BeginArchive_DeleteWorkOrder(ByVal UserName As String, ByVal Password As String, ByVal Archive_Name As String, ByVal WoID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sent without waiting. EndArchive_DeleteWorkOrder reads the answer.
            Return Me.BeginInvoke("Archive_DeleteWorkOrder", New Object() {UserName, Password, Archive_Name, WoID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a request from BeginArchive_DeleteWorkOrder.
        ''' </summary>
        Public Function EndArchive_DeleteWorkOrder(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Blocks until the response is in and throws any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean conversion as the blocking call.
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
