Option Strict Off
Option Explicit On

Imports FenraNor.Components

Namespace Components.Communication.BugReference

    ''' <summary>
    ''' Client proxy for a SOAP service that handles sign-ups, product information, bug records and
    ''' registrations. Each operation appears as three members: a blocking method that hands its
    ''' arguments to Invoke and converts the first element of the returned array, plus a Begin/End
    ''' pair that starts the same request without blocking and collects the result later. Begin and
    ''' End members name the blocking method, whose SoapRpcMethod attribute supplies the action and
    ''' namespaces the server expects. Url is set in the constructor and may be reassigned before
    ''' any call; no member catches errors, so every fault reaches the caller.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="ServerSystemBinding", [Namespace]:="http://schemas.microsoft.com/clr/nsassem/FenraNor/FenraNor%20Central%20Server%2C%20Version%3D1.0.1290.20786%2C%20Culture%3Dneutral%2C%20PublicKeyToken%3Dnull"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ServerSystemService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        Public Sub New()
            MyBase.New()
            ' Default endpoint on the local machine; reassign Url after construction to reach
            ' another server, since nothing connects until an operation is invoked.
            Me.Url = "http://localhost:1985/Server.soap"
        End Sub

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#SignUp_AddSignUp", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function SignUp_AddSignUp(ByVal Signup_Name As String, ByVal Signup_Email As String, ByVal Signup_Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Invoke packs the three strings as RPC-encoded parameters in this order and blocks
            ' until the reply arrives, so calling it from the UI thread freezes the window for the
            ' whole round trip.
            Dim results() As Object = Me.Invoke("SignUp_AddSignUp", New Object() {Signup_Name, Signup_Email, Signup_Password})
            ' results(0) holds the return part of the reply; if the server returns no value, CType
            ' gives Nothing.
            Return CType(results(0), String)
        End Function

        ''' <summary>
        ''' Starts the same request without waiting; callback runs once the reply arrives, and
        ''' asyncState comes back unchanged through the IAsyncResult for the caller's bookkeeping.
        ''' </summary>
        Public Function BeginSignUp_AddSignUp(ByVal Signup_Name As String, ByVal Signup_Email As String, ByVal Signup_Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SignUp_AddSignUp", New Object() {Signup_Name, Signup_Email, Signup_Password}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Accepts only the IAsyncResult from BeginSignUp_AddSignUp; it blocks until the reply is
        ''' in, and a server fault is thrown here rather than from Begin.
        ''' </summary>
        Public Function EndSignUp_AddSignUp(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke returns the deserialized reply parts, whose first element is cast to
            ' String here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Signup_GetSignup", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Signup_GetSignup(ByVal Signup_Name As String, ByVal Signup_Password As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' The string given to Invoke must equal the name of the method carrying the
            ' SoapRpcMethod attribute, because the proxy finds the parameter and return
            ' description by that name; renaming the method without the string breaks every call.
            Dim results() As Object = Me.Invoke("Signup_GetSignup", New Object() {Signup_Name, Signup_Password})
            ' Returned untyped, so the caller has to cast to whatever type deserialization
            ' produced from the reply.
            Return results(0)
        End Function

        Public Function BeginSignup_GetSignup(ByVal Signup_Name As String, ByVal Signup_Password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the metadata of Signup_GetSignup, so the argument array must keep the same two
            ' entries in the same order.
            Return Me.BeginInvoke("Signup_GetSignup", New Object() {Signup_Name, Signup_Password}, callback, asyncState)
        End Function

        Public Function EndSignup_GetSignup(ByVal asyncResult As System.IAsyncResult) As Object
            ' Same untyped result as the blocking form; the caller casts it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Signup_GetBugs", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Signup_GetBugs(ByVal Signup_Name As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' Only the name is sent here, whereas Signup_GetSignup also sends the password.
            Dim results() As Object = Me.Invoke("Signup_GetBugs", New Object() {Signup_Name})
            Return results(0)
        End Function

        Public Function BeginSignup_GetBugs(ByVal Signup_Name As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Completion is reported through callback or by polling the returned IAsyncResult;
            ' either way EndSignup_GetBugs must be called to get the value.
            Return Me.BeginInvoke("Signup_GetBugs", New Object() {Signup_Name}, callback, asyncState)
        End Function

        Public Function EndSignup_GetBugs(ByVal asyncResult As System.IAsyncResult) As Object
            ' For every End member the returned array starts with the return value; ByRef
            ' parameters would follow it, and this operation has none.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Product_CheckVersion", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Product_CheckVersion(ByVal Product_GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' The identifier goes out as a plain string with no format check on this side.
            Dim results() As Object = Me.Invoke("Product_CheckVersion", New Object() {Product_GUID})
            ' CType on a String reply is a plain cast; a missing return gives Nothing, so a
            ' Nothing result can mean no value was returned.
            Return CType(results(0), String)
        End Function

        Public Function BeginProduct_CheckVersion(ByVal Product_GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Product_CheckVersion", New Object() {Product_GUID}, callback, asyncState)
        End Function

        Public Function EndProduct_CheckVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Product_GetKnownIssues", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Product_GetKnownIssues(ByVal Product_GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Same shape as Product_CheckVersion: one identifier string in, one string out,
            ' converted from the first reply element.
            Dim results() As Object = Me.Invoke("Product_GetKnownIssues", New Object() {Product_GUID})
            Return CType(results(0), String)
        End Function

        Public Function BeginProduct_GetKnownIssues(ByVal Product_GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form carries the identifier in a one-element array, matching the
            ' single parameter of the blocking method.
            Return Me.BeginInvoke("Product_GetKnownIssues", New Object() {Product_GUID}, callback, asyncState)
        End Function

        Public Function EndProduct_GetKnownIssues(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Product_GetUpcomingFeatures", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Product_GetUpcomingFeatures(ByVal Product_GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Identical pattern to the other product queries; only the operation name in the
            ' attribute and the Invoke string differ, and both must stay in step.
            Dim results() As Object = Me.Invoke("Product_GetUpcomingFeatures", New Object() {Product_GUID})
            Return CType(results(0), String)
        End Function

        Public Function BeginProduct_GetUpcomingFeatures(ByVal Product_GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Product_GetUpcomingFeatures", New Object() {Product_GUID}, callback, asyncState)
        End Function

        Public Function EndProduct_GetUpcomingFeatures(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Product_GetDownloadLocation", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Product_GetDownloadLocation(ByVal Product_GUID As String) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Returns whatever string the server supplies for the product; nothing here validates
            ' or resolves it.
            Dim results() As Object = Me.Invoke("Product_GetDownloadLocation", New Object() {Product_GUID})
            Return CType(results(0), String)
        End Function

        Public Function BeginProduct_GetDownloadLocation(ByVal Product_GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Product_GetDownloadLocation", New Object() {Product_GUID}, callback, asyncState)
        End Function

        Public Function EndProduct_GetDownloadLocation(ByVal asyncResult As System.IAsyncResult) As String
            ' Converts the first reply element exactly as Product_GetDownloadLocation does.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Bug_AddBug", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Bug_AddBug(ByVal BugXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Integer
            ' The whole bug travels as one XML string whose structure the server defines; this
            ' side neither builds nor checks it.
            Dim results() As Object = Me.Invoke("Bug_AddBug", New Object() {BugXML})
            ' With Option Strict Off, CType(Nothing, Integer) yields 0, so a reply without a
            ' return value reads as 0 instead of throwing.
            Return CType(results(0), Integer)
        End Function

        Public Function BeginBug_AddBug(ByVal BugXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Callers using this form get the Integer only from EndBug_AddBug.
            Return Me.BeginInvoke("Bug_AddBug", New Object() {BugXML}, callback, asyncState)
        End Function

        Public Function EndBug_AddBug(ByVal asyncResult As System.IAsyncResult) As Integer
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Integer)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Bug_EditBug", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Bug_EditBug(ByVal BugXML As String) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Takes the same XML string form as Bug_AddBug but returns a Boolean instead of an
            ' Integer.
            Dim results() As Object = Me.Invoke("Bug_EditBug", New Object() {BugXML})
            ' A missing return converts to False, which cannot be told apart from a False sent by
            ' the server.
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginBug_EditBug(ByVal BugXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Bug_EditBug", New Object() {BugXML}, callback, asyncState)
        End Function

        Public Function EndBug_EditBug(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Bug_Delete", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Bug_Delete(ByVal BugID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' Identifies the bug by its integer ID alone rather than by XML; the Integer is
            ' encoded as is, so no conversion happens on this side.
            Dim results() As Object = Me.Invoke("Bug_Delete", New Object() {BugID})
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginBug_Delete(ByVal BugID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The ID is boxed into the argument array; the server sees it as an integer parameter.
            Return Me.BeginInvoke("Bug_Delete", New Object() {BugID}, callback, asyncState)
        End Function

        Public Function EndBug_Delete(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Waits for completion if needed before converting the first element to Boolean.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), Boolean)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Bug_GetBug", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Bug_GetBug(ByVal BugID As Integer) As <System.Xml.Serialization.SoapElementAttribute("return")> String
            ' Sends an integer ID and gets the bug back as a string, the reverse of Bug_AddBug's
            ' XML in, Integer out.
            Dim results() As Object = Me.Invoke("Bug_GetBug", New Object() {BugID})
            Return CType(results(0), String)
        End Function

        Public Function BeginBug_GetBug(ByVal BugID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Bug_GetBug", New Object() {BugID}, callback, asyncState)
        End Function

        Public Function EndBug_GetBug(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns Nothing if the server sent no return value.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Bug_GetCollection", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Bug_GetCollection() As <System.Xml.Serialization.SoapElementAttribute("return")> Object
            ' New Object(-1) {} has an upper bound of -1, that is zero elements, so the request
            ' carries no parameters at all.
            Dim results() As Object = Me.Invoke("Bug_GetCollection", New Object(-1) {})
            ' Untyped like the sign-up queries; the caller casts the result.
            Return results(0)
        End Function

        Public Function BeginBug_GetCollection(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The asynchronous form sends the same zero-length argument array.
            Return Me.BeginInvoke("Bug_GetCollection", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndBug_GetCollection(ByVal asyncResult As System.IAsyncResult) As Object
            ' The value comes back as the same untyped object as from Bug_GetCollection.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function

        <System.Web.Services.Protocols.SoapRpcMethodAttribute("http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Serv" & _
            "er#Registration_SubMit", RequestNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server", ResponseNamespace:="http://schemas.microsoft.com/clr/nsassem/FenraNor.ServerSystem/FenraNor Central Server")> _
        Public Function Registration_SubMit(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Specials As Boolean) As <System.Xml.Serialization.SoapElementAttribute("return")> Boolean
            ' The four values fill the method's parameters by position, so the array order must
            ' match the signature: three strings, then the Boolean Specials.
            Dim results() As Object = Me.Invoke("Registration_SubMit", New Object() {FirstName, LastName, Email, Specials})
            Return CType(results(0), Boolean)
        End Function

        Public Function BeginRegistration_SubMit(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Specials As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Six parameters in all: the four values, then callback and asyncState, which are not
            ' sent to the server.
            Return Me.BeginInvoke("Registration_SubMit", New Object() {FirstName, LastName, Email, Specials}, callback, asyncState)
        End Function

        Public Function EndRegistration_SubMit(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with the other Boolean operations, an absent return reads as False.
            Return CType(results(0), Boolean)
        End Function
    End Class

End Namespace
