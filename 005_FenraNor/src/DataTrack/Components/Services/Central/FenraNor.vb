' Wraps a remote SOAP web service in a typed client class, so callers can run account, product,
' defect-report, pricing, knowledge-base and connectivity operations as ordinary VB functions.
' Each operation appears three times. A blocking function carries the SOAP attribute that defines
' the wire contract, and a Begin/End pair reuses that contract through the shared operation name
' string. Every function packs its arguments into an object array in declared order, passes it to
' the inherited Invoke, BeginInvoke or EndInvoke, and casts slot 0 of the result to the declared
' return type. The only state is what the base protocol class holds, chiefly the endpoint Url set
' in the constructor, and no call here depends on another having run first.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DataTrack.Components.Services.Central
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' DesignerCategory "code" makes the IDE open the class in the code editor rather than a
    ''' component designer. WebServiceBinding names the binding and XML namespace that every
    ''' operation attribute below refers to, so the namespace in the class attribute and in the
    ''' method attributes must stay in step.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="FenraNorSoap", [Namespace]:="http://tempuri.org/FenraNor_Central_Server/Test")>  _
    Public Class FenraNor
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The base constructor runs first and only then is Url fixed, so every new instance
        ''' targets the same endpoint. A caller that needs another server must assign Url after
        ''' construction and before the first call, because the base class builds each web request
        ''' from the Url current at call time.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' The address is written into the class rather than read from configuration, so moving
            ' to another server means editing this line or reassigning Url at run time.
            Me.Url = "https://central.example/Service.asmx"
        End Sub
        
        ''' <summary>
        ''' The first attribute argument becomes the SOAPAction HTTP header. Literal use with
        ''' Wrapped style means the body is one element named after the operation, in the given
        ''' namespace, whose children are the parameters named exactly as declared; the response is
        ''' unwrapped the same way. The Begin and End companions carry no attribute and borrow this
        ''' one through the operation name string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Account_CreatePurchase", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_CreatePurchase(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As Double, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Invoke looks up this method's metadata by the string name, so the string must equal
            ' the attributed function's name. The array must list arguments in parameter order,
            ' because the serializer pairs them by position. Ten values go out: Price 19.5, for
            ' example, becomes an XML double, while [Date], bracketed because Date is a VB
            ' keyword, travels as whatever text the caller formatted.
            Dim results() As Object = Me.Invoke("Account_CreatePurchase", New Object() {Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, AssemblySecurityKey})
            ' Slot 0 of the result array holds the return value. A SOAP fault never reaches this
            ' line because Invoke throws a SoapException first. If slot 0 holds Nothing, VB's
            ' CType yields False instead of throwing, so a missing value reads as a negative
            ' answer.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns at once. The callback, if supplied,
        ''' runs when the response arrives. asyncState comes back unchanged through the returned
        ''' IAsyncResult, so a caller running several requests can tell them apart.
        ''' </summary>
        Public Function BeginAccount_CreatePurchase(ByVal Email As String, ByVal LicensePackage As String, ByVal Product As String, ByVal Price As Double, ByVal [Date] As String, ByVal CreditCardType As String, ByVal CreditCardHolder As String, ByVal CreditCardExpiration As String, ByVal CreditCardNumber As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must match the synchronous call's order exactly, since both are
            ' serialized against the one attribute on Account_CreatePurchase.
            Return Me.BeginInvoke("Account_CreatePurchase", New Object() {Email, LicensePackage, Product, Price, [Date], CreditCardType, CreditCardHolder, CreditCardExpiration, CreditCardNumber, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginAccount_CreatePurchase. It waits if the
        ''' call has not finished yet. It also rethrows any transport error or SOAP fault here
        ''' rather than in the Begin method, so error handling belongs around this call.
        ''' </summary>
        Public Function EndAccount_CreatePurchase(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking form: slot 0 is converted to Boolean, and Nothing
            ' becomes False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends only the email and the key, as two child elements in that order, and reads back a
        ''' single Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Account_Exists", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Exists(ByVal Email As String, ByVal AssemblySecurityKey As String) As Boolean
            Dim results() As Object = Me.Invoke("Account_Exists", New Object() {Email, AssemblySecurityKey})
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The two-element array here must keep Email before the key, matching the parameter order
        ''' that the Account_Exists attribute serializes against.
        ''' </summary>
        Public Function BeginAccount_Exists(ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Account_Exists", New Object() {Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_Exists(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Thirteen parameters become thirteen child elements in this order. The wrapped element
        ''' names come from the parameter names, so renaming a parameter changes the XML the server
        ''' receives even though VB callers would notice nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Account_Create", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Create(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String) As Boolean
            ' The order is FirstName, LastName, Email, Password, then the company, address and
            ' phone fields. Account_Edit below puts Email first and sends no Password, so the two
            ' argument arrays cannot be copied between each other.
            Dim results() As Object = Me.Invoke("Account_Create", New Object() {FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginAccount_Create(ByVal FirstName As String, ByVal LastName As String, ByVal Email As String, ByVal Password As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Account_Create", New Object() {FirstName, LastName, Email, Password, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Boolean for a finished BeginAccount_Create. Given the IAsyncResult of a
        ''' different operation, it would cast that operation's result slot instead, which fails
        ''' whenever the types differ.
        ''' </summary>
        Public Function EndAccount_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The return type is Object, so no fixed shape is promised. The XML serializer builds
        ''' whatever runtime type the response element describes, and callers must inspect or cast
        ''' the value themselves. The key parameter is spelled AssemblySecuritykey with a lowercase
        ''' k, and the request carries that exact element name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Account_Get", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Get(ByVal Email As String, ByVal AssemblySecuritykey As String) As Object
            Dim results() As Object = Me.Invoke("Account_Get", New Object() {Email, AssemblySecuritykey})
            ' CType to Object performs no conversion; slot 0 passes through unchanged, including
            ' Nothing.
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginAccount_Get(ByVal Email As String, ByVal AssemblySecuritykey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Account_Get", New Object() {Email, AssemblySecuritykey}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The End form hands back the same untyped value, so any cast the caller performs happens
        ''' after EndInvoke has already succeeded, and a cast failure is the caller's exception, not
        ''' the web call's.
        ''' </summary>
        Public Function EndAccount_Get(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Identifies the account by Email and sends the ten other profile values plus the key. No
        ''' Password is part of this request, so credentials are not among the fields it carries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Account_Edit", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_Edit(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String) As Boolean
            ' Email leads this array while it comes third in Account_Create, which is why the two
            ' arrays are built separately.
            Dim results() As Object = Me.Invoke("Account_Edit", New Object() {Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginAccount_Edit(ByVal Email As String, ByVal FirstName As String, ByVal LastName As String, ByVal Company As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String, ByVal Phone As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Account_Edit", New Object() {Email, FirstName, LastName, Company, Address1, Address2, City, State, Zip, Country, Phone, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_Edit(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends Email, Password and key, and returns one Boolean. Because a Nothing result
        ''' converts to False, an empty reply and a rejected login look the same to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Account_ValidateCredentials", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Account_ValidateCredentials(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String) As Boolean
            Dim results() As Object = Me.Invoke("Account_ValidateCredentials", New Object() {Email, Password, AssemblySecurityKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginAccount_ValidateCredentials(ByVal Email As String, ByVal Password As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Password argument rides in the same array position as in the blocking call;
            ' reordering it would send the password under the wrong element name.
            Return Me.BeginInvoke("Account_ValidateCredentials", New Object() {Email, Password, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndAccount_ValidateCredentials(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Type here is a String, while the knowledge-base operations take an Integer Type, so
        ''' values are not interchangeable between them. All seven values go out as text elements,
        ''' ProductGUID included, so the GUID's format is up to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_SubmitRequestOrDefect", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_SubmitRequestOrDefect(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal ProductGUID As String, ByVal Type As String, ByVal Email As String, ByVal AssemblySecurityKey As String) As Boolean
            Dim results() As Object = Me.Invoke("Products_SubmitRequestOrDefect", New Object() {Summary, Description, OperatingSystem, ProductGUID, Type, Email, AssemblySecurityKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginProducts_SubmitRequestOrDefect(ByVal Summary As String, ByVal Description As String, ByVal OperatingSystem As String, ByVal ProductGUID As String, ByVal Type As String, ByVal Email As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_SubmitRequestOrDefect", New Object() {Summary, Description, OperatingSystem, ProductGUID, Type, Email, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_SubmitRequestOrDefect(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Unlike the Boolean operations, the result is deserialized into TheServiceResponse. That
        ''' class's serializable members must therefore keep matching the response XML, or fields
        ''' will come back empty.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_Create", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_Create(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductDescription As String, ByVal ProductVersion As String, ByVal ProductDownloadURL As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            Dim results() As Object = Me.Invoke("Products_Create", New Object() {ProductGUID, ProductName, ProductDescription, ProductVersion, ProductDownloadURL, AssemblySecurityKey})
            ' CType to TheServiceResponse passes Nothing through and throws InvalidCastException
            ' if slot 0 holds some other type.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        Public Function BeginProducts_Create(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductDescription As String, ByVal ProductVersion As String, ByVal ProductDownloadURL As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_Create", New Object() {ProductGUID, ProductName, ProductDescription, ProductVersion, ProductDownloadURL, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_Create(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the blocking form, applied after EndInvoke has surfaced any fault from
            ' the asynchronous request.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        ''' <summary>
        ''' The key is the only argument, so the request element has a single child. The result is
        ''' typed as an object array whose element types the caller must discover.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_RetrieveAll", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_RetrieveAll(ByVal AssemblySecurityKey As String) As Object()
            Dim results() As Object = Me.Invoke("Products_RetrieveAll", New Object() {AssemblySecurityKey})
            ' CType to Object() succeeds only when slot 0 is an object array or Nothing. A Nothing
            ' result comes back as Nothing, not as an empty array, so callers have to test for it
            ' before looping.
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginProducts_RetrieveAll(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_RetrieveAll", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_RetrieveAll(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' Unlike most operations here, this one and Products_getDownloadURL send no key, only the
        ''' product GUID as a string, and return a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_getVersion", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_getVersion(ByVal ProductGUID As String) As String
            Dim results() As Object = Me.Invoke("Products_getVersion", New Object() {ProductGUID})
            ' A Nothing string stays Nothing after CType, so a reply without a value surfaces as
            ' Nothing rather than as an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProducts_getVersion(ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_getVersion", New Object() {ProductGUID}, callback, asyncState)
        End Function
        
        Public Function EndProducts_getVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shares the contract shape of Products_getVersion: one GUID in, one String out, with the
        ''' returned text passed to the caller unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_getDownloadURL", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_getDownloadURL(ByVal ProductGUID As String) As String
            Dim results() As Object = Me.Invoke("Products_getDownloadURL", New Object() {ProductGUID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProducts_getDownloadURL(ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_getDownloadURL", New Object() {ProductGUID}, callback, asyncState)
        End Function
        
        Public Function EndProducts_getDownloadURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same six values in the same order as Products_Create and returns the same
        ''' TheServiceResponse type, so code building one request can reuse its argument list for
        ''' the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_Edit", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_Edit(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductDescription As String, ByVal ProductVersion As String, ByVal ProductDownloadURL As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            Dim results() As Object = Me.Invoke("Products_Edit", New Object() {ProductGUID, ProductName, ProductDescription, ProductVersion, ProductDownloadURL, AssemblySecurityKey})
            Return CType(results(0),TheServiceResponse)
        End Function
        
        Public Function BeginProducts_Edit(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductDescription As String, ByVal ProductVersion As String, ByVal ProductDownloadURL As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_Edit", New Object() {ProductGUID, ProductName, ProductDescription, ProductVersion, ProductDownloadURL, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_Edit(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),TheServiceResponse)
        End Function
        
        ''' <summary>
        ''' Takes only the key and returns an object array, the same shape as Products_RetrieveAll.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_GetBugsAndRequests", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_GetBugsAndRequests(ByVal AssemblySecurityKey As String) As Object()
            Dim results() As Object = Me.Invoke("Products_GetBugsAndRequests", New Object() {AssemblySecurityKey})
            Return CType(results(0),Object())
        End Function
        
        Public Function BeginProducts_GetBugsAndRequests(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_GetBugsAndRequests", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_GetBugsAndRequests(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object())
        End Function
        
        ''' <summary>
        ''' ID is an Integer boxed into the argument array and written as an XML int. A value of 0
        ''' or a negative number is sent as is, with no range check on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_DeleteBugOrRequest", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_DeleteBugOrRequest(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Boolean
            Dim results() As Object = Me.Invoke("Products_DeleteBugOrRequest", New Object() {ID, AssemblySecurityKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginProducts_DeleteBugOrRequest(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_DeleteBugOrRequest", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_DeleteBugOrRequest(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Uses the same ID and key pair as the delete operation, but returns description text as a
        ''' String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_GetBugOrRequestDescription", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_GetBugOrRequestDescription(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As String
            Dim results() As Object = Me.Invoke("Products_GetBugOrRequestDescription", New Object() {ID, AssemblySecurityKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginProducts_GetBugOrRequestDescription(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Products_GetBugOrRequestDescription", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndProducts_GetBugOrRequestDescription(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The second parameter is named LicencePackageName, whereas Pricing_CreateQuote uses
        ''' LicensePackageName. Because the parameter name becomes the element name, the two
        ''' requests use differently spelled elements, and each must stay as the server expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Pricing_GetLicensePrice", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_GetLicensePrice(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String) As Double
            Dim results() As Object = Me.Invoke("Pricing_GetLicensePrice", New Object() {Product, LicencePackageName, AssemblySecurityKey})
            ' CType of a Nothing slot to Double gives 0, so a missing price reads as 0.0 instead
            ' of raising an error.
            Return CType(results(0),Double)
        End Function
        
        Public Function BeginPricing_GetLicensePrice(ByVal Product As String, ByVal LicencePackageName As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Pricing_GetLicensePrice", New Object() {Product, LicencePackageName, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndPricing_GetLicensePrice(ByVal asyncResult As System.IAsyncResult) As Double
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same Nothing-to-zero rule applies to the asynchronous result.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Five values, with Price as a Double. For example, 49.99 is written with a dot separator
        ''' by the XML serializer regardless of the client's culture, so regional settings do not
        ''' alter the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Pricing_CreateQuote", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_CreateQuote(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String) As Boolean
            Dim results() As Object = Me.Invoke("Pricing_CreateQuote", New Object() {Product, LicensePackageName, Price, Description, AssemblySecurityKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginPricing_CreateQuote(ByVal Product As String, ByVal LicensePackageName As String, ByVal Price As Double, ByVal Description As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Pricing_CreateQuote", New Object() {Product, LicensePackageName, Price, Description, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndPricing_CreateQuote(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Returns an untyped Object, like Account_Get, so the package data's runtime shape depends
        ''' on what the response element describes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Pricing_GetPackages", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Pricing_GetPackages(ByVal Product As String, ByVal AssemblySecurityKey As String) As Object
            Dim results() As Object = Me.Invoke("Pricing_GetPackages", New Object() {Product, AssemblySecurityKey})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginPricing_GetPackages(ByVal Product As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Pricing_GetPackages", New Object() {Product, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndPricing_GetPackages(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Eight values go out, with DatePublished as caller-formatted text and Type as an integer
        ''' code whose meaning the server decides. Keywords is a single string, so any separator
        ''' between keywords is the caller's choice.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/KnowledgeBase_Create", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Create(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String) As Boolean
            ' The order Summary, Description, DatePublished, AdditionalInformation, Product, Type,
            ' Keywords, key is repeated after the ID in KnowledgeBase_Edit.
            Dim results() As Object = Me.Invoke("KnowledgeBase_Create", New Object() {Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginKnowledgeBase_Create(ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KnowledgeBase_Create", New Object() {Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndKnowledgeBase_Create(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Looks up one item by integer ID and returns it untyped.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/KnowledgeBase_Get", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Get(ByVal ID As Integer, ByVal AssemblySecurityKey As String) As Object
            Dim results() As Object = Me.Invoke("KnowledgeBase_Get", New Object() {ID, AssemblySecurityKey})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginKnowledgeBase_Get(ByVal ID As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KnowledgeBase_Get", New Object() {ID, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndKnowledgeBase_Get(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Sends ID first and then the same eight values as KnowledgeBase_Create, in the same
        ''' order. It returns a String rather than a Boolean, so callers get text back instead of a
        ''' success flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/KnowledgeBase_Edit", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Edit(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String) As String
            Dim results() As Object = Me.Invoke("KnowledgeBase_Edit", New Object() {ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginKnowledgeBase_Edit(ByVal ID As Integer, ByVal Summary As String, ByVal Description As String, ByVal DatePublished As String, ByVal AdditionalInformation As String, ByVal Product As String, ByVal Type As Integer, ByVal Keywords As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KnowledgeBase_Edit", New Object() {ID, Summary, Description, DatePublished, AdditionalInformation, Product, Type, Keywords, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndKnowledgeBase_Edit(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The End form converts slot 0 to String; Nothing stays Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' KnownIssues is a Boolean written as XML true or false, and both it and Product go out
        ''' before the key.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/KnowledgeBase_GetLastThreeItems", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_GetLastThreeItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String) As Object
            Dim results() As Object = Me.Invoke("KnowledgeBase_GetLastThreeItems", New Object() {Product, KnownIssues, AssemblySecurityKey})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginKnowledgeBase_GetLastThreeItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KnowledgeBase_GetLastThreeItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndKnowledgeBase_GetLastThreeItems(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Same three parameters in the same order as KnowledgeBase_GetLastThreeItems; only the
        ''' operation name, and with it the SOAPAction and wrapper element, differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/KnowledgeBase_GetItems", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_GetItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String) As Object
            Dim results() As Object = Me.Invoke("KnowledgeBase_GetItems", New Object() {Product, KnownIssues, AssemblySecurityKey})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginKnowledgeBase_GetItems(ByVal Product As String, ByVal KnownIssues As Boolean, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KnowledgeBase_GetItems", New Object() {Product, KnownIssues, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndKnowledgeBase_GetItems(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' Criteria is free text and Type an integer code; both are sent verbatim, with no trimming
        ''' or validation on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/KnowledgeBase_Search", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function KnowledgeBase_Search(ByVal Criteria As String, ByVal Type As Integer, ByVal AssemblySecurityKey As String) As Object
            Dim results() As Object = Me.Invoke("KnowledgeBase_Search", New Object() {Criteria, Type, AssemblySecurityKey})
            Return CType(results(0),Object)
        End Function
        
        Public Function BeginKnowledgeBase_Search(ByVal Criteria As String, ByVal Type As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("KnowledgeBase_Search", New Object() {Criteria, Type, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        Public Function EndKnowledgeBase_Search(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Object)
        End Function
        
        ''' <summary>
        ''' The only operation with no parameters. A successful call returns the server's Boolean,
        ''' while an unreachable endpoint makes Invoke raise a WebException instead of returning
        ''' False.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/IsConnected", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsConnected() As Boolean
            ' New Object(-1) {} declares an array with upper bound -1, which is zero elements, so
            ' the wrapper element is sent with no children.
            Dim results() As Object = Me.Invoke("IsConnected", New Object(-1) {})
            Return CType(results(0),Boolean)
        End Function
        
        Public Function BeginIsConnected(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same empty array; the callback still fires once the request completes or
            ' fails.
            Return Me.BeginInvoke("IsConnected", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndIsConnected(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' For the asynchronous probe, a connection failure surfaces here as an exception, so
            ' reading the connectivity result needs a Try block wherever failure is expected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
    End Class
End Namespace
