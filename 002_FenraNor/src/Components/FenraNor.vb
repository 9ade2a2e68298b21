Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Components
    
    ''' <summary>
    ''' Calls a remote SOAP web service over HTTP for accounts, products and licenses. Each
    ''' operation comes in three forms: a blocking method that calls Invoke and casts the first
    ''' element of the reply, and a Begin/End pair that wraps BeginInvoke and EndInvoke for the
    ''' asynchronous pattern. Every call made through one instance shares that instance's Url, which
    ''' the constructor sets. Calls also share any timeout, credentials or proxy settings the caller
    ''' places on the inherited SoapHttpClientProtocol. A Begin call must be finished by its
    ''' matching End call on the same instance, using the IAsyncResult it returned.
    ''' </summary>
    <System.Web.Services.WebServiceBindingAttribute(Name:="FenraNorSoap", [Namespace]:="http://tempuri.org/FenraNor_Central_Server/Test"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Object()))>  _
    Public Class FenraNor
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            ' The base constructor runs first, so the inherited protocol settings exist before Url
            ' is overwritten on the next line.
            MyBase.New
            ' Every call on this instance goes to this endpoint unless the caller assigns Url
            ' afterwards, so pointing at another server means setting Url on each new instance or
            ' changing this line.
            Me.Url = "http://licensing.example:90/Central Service/Central Server/Service.asmx"
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Accounts_Get", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Accounts_Get(ByVal AccountName As String, ByVal Password As String, ByVal AssemblySecurityKey As String) As String
            ' Invoke finds the method by this name string, so the string must stay equal to the
            ' function's own name. The object array is matched to the parameter list by position,
            ' so its order must follow the signature. In the wrapped literal style, parameter
            ' names become the request's XML element names, so renaming a parameter changes what
            ' is sent. A SOAP fault from the server is thrown from here as a SoapException, and a
            ' network failure as a WebException.
            Dim results() As Object = Me.Invoke("Accounts_Get", New Object() {AccountName, Password, AssemblySecurityKey})
            ' Element zero of results is the return value, and any out parameters would follow it;
            ' this operation has none. CType turns a Nothing element into Nothing for String
            ' rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginAccounts_Get(ByVal AccountName As String, ByVal Password As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This returns at once while the request runs in the background. The optional callback
            ' runs when the reply arrives, and asyncState comes back through
            ' IAsyncResult.AsyncState. The returned IAsyncResult must later be passed to
            ' EndAccounts_Get to obtain the value or the exception.
            Return Me.BeginInvoke("Accounts_Get", New Object() {AccountName, Password, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccounts_Get(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the reply has arrived if it has not yet. It also rethrows any
            ' fault or transport error raised during the background call, so exceptions surface
            ' here rather than in BeginAccounts_Get.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' This is the same unpacking as in the blocking Accounts_Get, so both forms give the
            ' caller the same string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Accounts_Create", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Accounts_Create(ByVal AccountName As String, ByVal AccountPassword As String, ByVal AccountInformationXML As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            ' The four arguments are sent in signature order. AccountInformationXML is sent as an
            ' ordinary string element, so any markup inside it is escaped by the serializer rather
            ' than embedded as XML.
            Dim results() As Object = Me.Invoke("Accounts_Create", New Object() {AccountName, AccountPassword, AccountInformationXML, AssemblySecurityKey})
            ' The serializer builds element zero from the declared return type, so it is already a
            ' TheServiceResponse or Nothing. The cast changes only its static type.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginAccounts_Create(ByVal AccountName As String, ByVal AccountPassword As String, ByVal AccountInformationXML As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order matches Accounts_Create exactly; the caller finishes this request
            ' with EndAccounts_Create and the IAsyncResult returned here.
            Return Me.BeginInvoke("Accounts_Create", New Object() {AccountName, AccountPassword, AccountInformationXML, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccounts_Create(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            ' Any fault raised by the background Accounts_Create request is rethrown at this
            ' point.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Accounts_Modify", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Accounts_Modify(ByVal AccountName As String, ByVal AccountPassword As String, ByVal AccountInformationXML As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            ' The argument shape and return type are the same as Accounts_Create, but this is a
            ' separate SOAP operation. The server tells them apart only by the name string and the
            ' action in the attribute above, so both must change together.
            Dim results() As Object = Me.Invoke("Accounts_Modify", New Object() {AccountName, AccountPassword, AccountInformationXML, AssemblySecurityKey})
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginAccounts_Modify(ByVal AccountName As String, ByVal AccountPassword As String, ByVal AccountInformationXML As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This mirrors the blocking Accounts_Modify argument for argument, and
            ' EndAccounts_Modify completes it.
            Return Me.BeginInvoke("Accounts_Modify", New Object() {AccountName, AccountPassword, AccountInformationXML, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccounts_Modify(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast is the same as in the blocking form, so both forms hand back a
            ' TheServiceResponse or Nothing.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Accounts_RetrieveAll", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Accounts_RetrieveAll(ByVal AssemblySecurityKey As String) As Object()
            ' The security key is the only argument. The XmlInclude on the class lets Object() be
            ' serialized, and each element arrives typed as Object, so callers must test or cast
            ' every entry.
            Dim results() As Object = Me.Invoke("Accounts_RetrieveAll", New Object() {AssemblySecurityKey})
            ' CType to Object() passes Nothing through unchanged, so a reply without an array
            ' yields Nothing rather than a zero-length array; check for it before looping.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginAccounts_RetrieveAll(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single-element array carries only the key, in the same position as in the
            ' blocking call.
            Return Me.BeginInvoke("Accounts_RetrieveAll", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAccounts_RetrieveAll(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is the same Object() as from Accounts_RetrieveAll, with the same Nothing
            ' check needed.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_Create", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_Create(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductDescription As String, ByVal ProductVersion As String, ByVal ProductDownloadURL As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            ' The six string arguments go in signature order. ProductGUID and ProductVersion are
            ' sent as text, so no GUID parsing or version format check happens on this side.
            Dim results() As Object = Me.Invoke("Products_Create", New Object() {ProductGUID, ProductName, ProductDescription, ProductVersion, ProductDownloadURL, AssemblySecurityKey})
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_Create(ByVal ProductGUID As String, ByVal ProductName As String, ByVal ProductDescription As String, ByVal ProductVersion As String, ByVal ProductDownloadURL As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match Products_Create; the request is completed by
            ' EndProducts_Create.
            Return Me.BeginInvoke("Products_Create", New Object() {ProductGUID, ProductName, ProductDescription, ProductVersion, ProductDownloadURL, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_Create(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors from the background Products_Create request surface here, not in
            ' BeginProducts_Create.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_RetrieveAll", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_RetrieveAll(ByVal AssemblySecurityKey As String) As Object()
            ' Only the key is sent, and the reply is handled as in Accounts_RetrieveAll.
            Dim results() As Object = Me.Invoke("Products_RetrieveAll", New Object() {AssemblySecurityKey})
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_RetrieveAll(ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This pairs with EndProducts_RetrieveAll, which returns the same Object() shape.
            Return Me.BeginInvoke("Products_RetrieveAll", New Object() {AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_RetrieveAll(ByVal asyncResult As System.IAsyncResult) As Object()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A reply without an array gives Nothing here too.
            Return CType(results(0),Object())
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_getVersion", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_getVersion(ByVal ProductGUID As String) As String
            ' This operation sends only the product identifier with no security key, unlike the
            ' create and retrieve calls. The version comes back as a plain string and is not
            ' parsed here.
            Dim results() As Object = Me.Invoke("Products_getVersion", New Object() {ProductGUID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_getVersion(ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The product identifier is the lone array element, and EndProducts_getVersion
            ' completes the request.
            Return Me.BeginInvoke("Products_getVersion", New Object() {ProductGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_getVersion(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The version string is returned exactly as received.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Products_getDownloadURL", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Products_getDownloadURL(ByVal ProductGUID As String) As String
            ' The returned address is a plain string and is not checked or parsed before it is
            ' handed back.
            Dim results() As Object = Me.Invoke("Products_getDownloadURL", New Object() {ProductGUID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginProducts_getDownloadURL(ByVal ProductGUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This pairs with EndProducts_getDownloadURL.
            Return Me.BeginInvoke("Products_getDownloadURL", New Object() {ProductGUID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndProducts_getDownloadURL(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The address string is returned unchanged, so a Nothing reply passes through as
            ' Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Licenses_Create", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Licenses_Create(ByVal AccountName As String, ByVal AccountPassword As String, ByVal ProductGUID As String, ByVal ActivationKey As String, ByVal Quantity As Integer, ByVal AssemblySecurityKey As String) As TheServiceResponse
            ' Quantity is boxed as an Integer in the array and serialized as an int element; it is
            ' the only non-string argument in this class. No range check happens before sending,
            ' so a zero or negative count reaches the server unchanged.
            Dim results() As Object = Me.Invoke("Licenses_Create", New Object() {AccountName, AccountPassword, ProductGUID, ActivationKey, Quantity, AssemblySecurityKey})
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginLicenses_Create(ByVal AccountName As String, ByVal AccountPassword As String, ByVal ProductGUID As String, ByVal ActivationKey As String, ByVal Quantity As Integer, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Quantity sits fifth here as in the blocking call, and moving it would misalign every
            ' later element.
            Return Me.BeginInvoke("Licenses_Create", New Object() {AccountName, AccountPassword, ProductGUID, ActivationKey, Quantity, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLicenses_Create(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault from the background Licenses_Create request is rethrown here.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Licenses_Activate", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Licenses_Activate(ByVal ActivationKey As String, ByVal ProductGUID As String, ByVal HardwareIdentifier As String, ByVal ComputerName As String, ByVal ComputerDescription As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            ' HardwareIdentifier, ComputerName and ComputerDescription are sent exactly as the
            ' caller gives them, with no normalisation or length check on this side.
            Dim results() As Object = Me.Invoke("Licenses_Activate", New Object() {ActivationKey, ProductGUID, HardwareIdentifier, ComputerName, ComputerDescription, AssemblySecurityKey})
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginLicenses_Activate(ByVal ActivationKey As String, ByVal ProductGUID As String, ByVal HardwareIdentifier As String, ByVal ComputerName As String, ByVal ComputerDescription As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The six arguments keep the blocking call's order, and EndLicenses_Activate completes
            ' the request.
            Return Me.BeginInvoke("Licenses_Activate", New Object() {ActivationKey, ProductGUID, HardwareIdentifier, ComputerName, ComputerDescription, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLicenses_Activate(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is a TheServiceResponse or Nothing, as with the other create and activate
            ' operations.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Licenses_Deactivate", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Licenses_Deactivate(ByVal ActivationKey As String, ByVal ProductGUID As String, ByVal HardwareIdentifier As String, ByVal AssemblySecurityKey As String) As TheServiceResponse
            ' This sends the same activation key, product and hardware triple, plus the key, that
            ' Licenses_IsActivated uses.
            Dim results() As Object = Me.Invoke("Licenses_Deactivate", New Object() {ActivationKey, ProductGUID, HardwareIdentifier, AssemblySecurityKey})
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        Public Function BeginLicenses_Deactivate(ByVal ActivationKey As String, ByVal ProductGUID As String, ByVal HardwareIdentifier As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This pairs with EndLicenses_Deactivate on the same instance.
            Return Me.BeginInvoke("Licenses_Deactivate", New Object() {ActivationKey, ProductGUID, HardwareIdentifier, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLicenses_Deactivate(ByVal asyncResult As System.IAsyncResult) As TheServiceResponse
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Errors from the background deactivation surface here.
            Return CType(results(0),TheServiceResponse)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Licenses_RetrieveAll", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Licenses_RetrieveAll(ByVal ActivationKey As String, ByVal AssemblySecurityKey As String) As Object
            ' Unlike most operations here, the reply element is returned as Object with no cast.
            ' The caller gets whatever the serializer produced and must check its type before use.
            Dim results() As Object = Me.Invoke("Licenses_RetrieveAll", New Object() {ActivationKey, AssemblySecurityKey})
            ' No conversion happens, so Nothing or any deserialized object passes straight
            ' through.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginLicenses_RetrieveAll(ByVal ActivationKey As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This pairs with EndLicenses_RetrieveAll, which also returns an uncast Object.
            Return Me.BeginInvoke("Licenses_RetrieveAll", New Object() {ActivationKey, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLicenses_RetrieveAll(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As in the blocking form, the caller must inspect the type of the returned value.
            Return results(0)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Licenses_IsActivated", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Licenses_IsActivated(ByVal ActivationKey As String, ByVal ProductGUID As String, ByVal HardwareIdentifier As String, ByVal AssemblySecurityKey As String) As Boolean
            ' The four arguments match Licenses_Deactivate's, so both operations address the same
            ' activation.
            Dim results() As Object = Me.Invoke("Licenses_IsActivated", New Object() {ActivationKey, ProductGUID, HardwareIdentifier, AssemblySecurityKey})
            ' If element zero were Nothing, CType would yield False, so a missing value would read
            ' the same as a negative answer.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginLicenses_IsActivated(ByVal ActivationKey As String, ByVal ProductGUID As String, ByVal HardwareIdentifier As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This pairs with EndLicenses_IsActivated.
            Return Me.BeginInvoke("Licenses_IsActivated", New Object() {ActivationKey, ProductGUID, HardwareIdentifier, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLicenses_IsActivated(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The Boolean conversion matches the blocking form.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/Licenses_Register", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Licenses_Register(ByVal ActivationKey As String, ByVal ProductGUId As String, ByVal AssemblySecurityKey As String) As Object
            ' The parameter spelled ProductGUId becomes the request element name. XML names are
            ' case-sensitive, so changing its casing would alter what the server receives.
            Dim results() As Object = Me.Invoke("Licenses_Register", New Object() {ActivationKey, ProductGUId, AssemblySecurityKey})
            ' Like Licenses_RetrieveAll, the reply is returned uncast as Object.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginLicenses_Register(ByVal ActivationKey As String, ByVal ProductGUId As String, ByVal AssemblySecurityKey As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order matches Licenses_Register, and EndLicenses_Register completes the
            ' request.
            Return Me.BeginInvoke("Licenses_Register", New Object() {ActivationKey, ProductGUId, AssemblySecurityKey}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLicenses_Register(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The caller must check the type of the returned value.
            Return results(0)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FenraNor_Central_Server/Test/IsConnected", RequestNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", ResponseNamespace:="http://tempuri.org/FenraNor_Central_Server/Test", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsConnected() As Boolean
            ' New Object(-1) {} is a zero-length array because IsConnected takes no parameters. A
            ' full HTTP round trip still happens, so an unreachable server throws a WebException
            ' here instead of returning False.
            Dim results() As Object = Me.Invoke("IsConnected", New Object(-1) {})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsConnected(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array is the same as in the blocking call. Connection failures
            ' appear when EndIsConnected is called, not here.
            Return Me.BeginInvoke("IsConnected", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsConnected(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A reply that arrives always converts to a Boolean. Failures reach the caller as
            ' exceptions from EndInvoke rather than as False.
            Return CType(results(0),Boolean)
        End Function
    End Class
    
End Namespace
