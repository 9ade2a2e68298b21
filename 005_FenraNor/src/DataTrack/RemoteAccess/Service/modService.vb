' Client-side wrappers for the remote DataTrack server service, covering folders, work orders,
' shadow copies, users, connected clients, server properties and archives. Most wrappers take the
' logged-on user from CurrentSession.modCurrentSession.CurrentUser, pass that user's name and
' password on every call, and either return the raw service result or deserialize an XML string
' into a Components type. The Service property must be assigned before any wrapper runs, because
' every call goes through the single xService field. Failures are turned into fallback values such
' as Nothing, False or TheRequestResponse.Disconnected instead of exceptions, so callers must
' check results. FenraNorService is a separate, lazily built proxy for the central web service.
Imports System.Net
Imports FenraNor.DataTrack.Management
Imports FenraNor.DataTrack.Components.Services
Imports FenraNor.DataTrack.Components.Services.Central

Namespace DataTrack.RemoteAccess.Service
Module modService

#Region "Properties"

    '/////////////////////////////////////////////////////////////////////////////////
    'Remote service reference property
    '/////////////////////////////////////////////////////////////////////////////////
    Private xService As DataTrack.Components.Services.ServerComponentService
    ''' <summary>
    ''' Shares its backing field with all wrappers below; some wrappers call through this property
    ''' and others use xService directly, but both reach the same object. Until it is set, most
    ''' wrappers hit a null reference inside their Try and return their fallback value.
    ''' </summary>
    Public Property Service() As DataTrack.Components.Services.ServerComponentService
        Get
            Return xService
        End Get
        Set(ByVal Value As DataTrack.Components.Services.ServerComponentService)
            xService = Value
        End Set
    End Property

    '/////////////////////////////////////////////////////////////////////////////////
    'General web service
    '/////////////////////////////////////////////////////////////////////////////////
    Private xFenraNorService As Central.FenraNor
    ''' <summary>
    ''' Creates the central service client once, on first access, and keeps it for the life of the
    ''' module.
    ''' </summary>
    Public ReadOnly Property FenraNorService() As Central.FenraNor
        Get
            If xFenraNorService Is Nothing Then
                xFenraNorService = New FenraNor.DataTrack.Components.Services.Central.FenraNor

                Dim xProxy As WebProxy
                Dim xProxyCredentials As NetworkCredential

                ' Proxy settings are read only while the client is being created, so later changes
                ' to EnableProxy or the proxy values do not affect an already built client.
                If Settings.ModSettings.EnableProxy Then

                    ' The stored proxy user name and password are decrypted with the same key that
                    ' Archive_CreateArchive uses for encryption; the domain is a fixed string.
                    xProxyCredentials = New NetworkCredential(Components.Encryption.Decrypt(Settings.ModSettings.ProxySettings.Proxy_Username, "YOUR_ENCRYPTION_KEY"), Components.Encryption.Decrypt(Settings.ModSettings.ProxySettings.Proxy_Password, "YOUR_ENCRYPTION_KEY"), "MyDomain")
                    xProxy = New WebProxy(Settings.ModSettings.ProxySettings.Proxy_Address, Settings.ModSettings.ProxySettings.Proxy_Port)
                    xProxy.Credentials = xProxyCredentials

                    xFenraNorService.Proxy = xProxy

                End If

            End If
            ' The address comes from the settings at each use (Settings, General).
            xFenraNorService.Url = Settings.ModSettings.CentralServiceURL
            Return xFenraNorService
        End Get
    End Property

#End Region

    'System data
    Public Function System_GetInitialCollection()

        'Gets the initial collection of the system

        Try

            ' Uses xService directly with the session user's credentials; if no user is logged on,
            ' the null reference is caught and Nothing is returned.
            Return xService.System_GetInitialCollection(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password)

        Catch ex As Exception

            Return Nothing

        End Try

    End Function
    'Utilities
    Public Function ISErrorType(ByVal TypeObject As Object) As Boolean 'Inputs a return type, and checks if its an error or not

        ' Treats a string as an error only when it exactly matches the name of a
        ' TheRequestResponse member; for example "Disconnected" gives True, while a serialized XML
        ' document gives False.
        If TypeOf TypeObject Is String Then

            ' Each enum value is compared by its name, so the check is case-sensitive and fails
            ' for numeric strings such as "2".
            For Each NewEnum As TheRequestResponse In [Enum].GetValues(GetType(TheRequestResponse))

                If DirectCast(NewEnum, [Enum]).ToString = TypeObject.ToString Then Return True

            Next

            Return False

        Else

            ' Any non-string result, including a boxed enum value or Nothing (TypeOf Nothing Is
            ' String is False), counts as an error.
            Return True

        End If

    End Function


    'Folders
    Public Function Folders_RetrieveFolderItems(ByVal Path As String) As Object

        Try

            ' The search-results pseudo-folder has no server-side contents, so it returns Nothing
            ' without contacting the service.
            If Path = "\Search Results" Then Return Nothing

            ' Without a logged-on user, the method falls through and returns Nothing, the same as
            ' on failure.
            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then Return Service.Folders_RetrieveFolderItems(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, Path)

            Return Nothing

        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Same pattern as Folders_RetrieveFolderItems, but selects the folder by TheFolderType instead
    ''' of by path.
    ''' </summary>
    Public Function Folders_RetrieveSpecialFolderItems(ByVal FolderType As DataTrack.Components.Services.TheFolderType) As Object

        Try

            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then
                Return Service.Folders_RetrieveSpecialFolderItems(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, FolderType)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Function Folders_Search(ByVal Search As DataTrack.Components.Search, ByVal SearchMode As TheSearchMode) As Object

        Try

            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                ' The Search object is serialized using its runtime type, so a subclass of
                ' Components.Search is sent with its own fields.
                Dim mySearch As String = GetSerializedClass(Search, Search.GetType)

                ' In VB a string compared with = Nothing also matches an empty string, so both a
                ' null and an empty serialization skip the service call.
                If Not mySearch = Nothing Then
                    Return xService.Folders_Search(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, mySearch)
                Else

                    Return Nothing

                End If

            Else

                Return Nothing

            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Takes explicit credentials instead of the session user and returns the XML result
    ''' deserialized into FolderSecurityProperties.
    ''' </summary>
    Public Function Folders_RetrieveFolderSecurityProperties(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As Components.FolderSecurityProperties

        Try

            Dim FolderSecurityProperties As String = xService.Folders_RetrieveFolderSecurityProperties(UserName, Password, Path)

            Return DirectCast(GetDeserializedClass(FolderSecurityProperties, GetType(Components.FolderSecurityProperties)), Components.FolderSecurityProperties)

        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Function Folders_RetrieveTreeView(ByVal SpecialFolders As Boolean) As Object

        Try
            ' Reads CurrentUser without a null check; with no session the exception is caught and
            ' Nothing is returned.
            Return xService.Folders_RetrieveTreeView(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, SpecialFolders)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Function Folders_Properties(ByVal Path As String) As Components.FolderProperties

        Try

            ' Sends only the path, with no credentials, then deserializes the returned XML.
            Return DirectCast(GetDeserializedClass(xService.Folders_Properties(Path), GetType(Components.FolderProperties)), Components.FolderProperties)

        Catch ex As Exception
            Return Nothing
        End Try

    End Function


    'Work orders
    Public Function WorkOrder_Retrieve(ByVal WoId As Integer, ByRef RequestResponse As TheRequestResponse) As Components.WorkOrder

        Try
            ' With no logged-on user, Nothing is returned and RequestResponse keeps whatever value
            ' the caller passed in.
            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                Dim xObject As Object = xService.WorkOrder_Retrieve(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoId, Settings.ModSettings.ClientProperties.Client_GUID)

                ' The service returns either a serialized work order or a status, and ISErrorType
                ' decides which case applies.
                If ISErrorType(xObject) Then

                    ' A status sent as a string is parsed by member name, for example
                    ' "Disconnected" to TheRequestResponse.Disconnected; any other error object is
                    ' converted directly.
                    RequestResponse = If(TypeOf xObject Is String, [Enum].Parse(GetType(TheRequestResponse), CStr(xObject)), xObject)

                    Return Nothing

                Else

                    RequestResponse = TheRequestResponse.[True]

                    Return DirectCast(GetDeserializedClass(xObject, GetType(Components.WorkOrder)), Components.WorkOrder)

                End If

            Else

                ' Unlike the overload below, no exception sets RequestResponse, so the caller's
                ' value is left unchanged on failure.
                Return Nothing

            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Overload that uses the given user's credentials instead of the session and detects errors
    ''' with IsNumeric rather than ISErrorType.
    ''' </summary>
    Public Function WorkOrder_Retrieve(ByVal WoId As Integer, ByRef RequestResponse As TheRequestResponse, ByVal User As Components.User) As Components.WorkOrder

        Try

            Dim xObject As Object = xService.WorkOrder_Retrieve(User.User_Name, User.User_Password, WoId, Settings.ModSettings.ClientProperties.Client_GUID)

            ' A numeric result is taken as a status code and converted into TheRequestResponse.
            If IsNumeric(xObject) Then

                RequestResponse = xObject

                Return Nothing

            Else

                RequestResponse = TheRequestResponse.[True]

                Return DirectCast(GetDeserializedClass(xObject, GetType(Components.WorkOrder)), Components.WorkOrder)

            End If

        Catch ex As Exception

            ' Any failure, including a deserialization error, is reported as Disconnected.
            RequestResponse = TheRequestResponse.Disconnected
            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Has no Try block, so a service or serialization exception reaches the caller instead of
    ''' becoming a status value.
    ''' </summary>
    Public Function WorkOrder_Add(ByVal WorkOrder As Components.WorkOrder, ByVal Path As String) As TheRequestResponse

        'Work order creation

        If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

            ' The work order is serialized to an XML string and sent together with the target path
            ' and this client's GUID.
            Dim myWorkOrder As String = GetSerializedClass(WorkOrder, GetType(Components.WorkOrder))

            Return xService.WorkOrder_Add(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, myWorkOrder, Path, Settings.ModSettings.ClientProperties.Client_GUID)

        Else

            Return TheRequestResponse.Disconnected

        End If

    End Function
    ''' <summary>
    ''' Uses the supplied user's credentials rather than the session user, and includes the client
    ''' GUID.
    ''' </summary>
    Public Function WorkOrder_Edit(ByVal WorkOrder As Components.WorkOrder, ByVal User As Components.User) As TheRequestResponse

        Try

            'Work order data modification

            Dim myWorkOrder As String = GetSerializedClass(WorkOrder, GetType(Components.WorkOrder))

            Return xService.WorkOrder_Edit(User.User_Name, User.User_Password, myWorkOrder, Settings.ModSettings.ClientProperties.Client_GUID)

        Catch ex As Exception

            Return TheRequestResponse.Disconnected

        End Try

    End Function
    ''' <summary>
    ''' Includes the client GUID, and a missing session or any exception maps to Disconnected.
    ''' </summary>
    Public Function WorkOrder_Delete(ByVal WoID As Integer) As TheRequestResponse

        'Work order deletion

        Try
            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                Return xService.WorkOrder_Delete(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID, Settings.ModSettings.ClientProperties.Client_GUID)

            Else

                Return TheRequestResponse.Disconnected

            End If
        Catch ex As Exception
            Return TheRequestResponse.Disconnected
        End Try

    End Function
    ''' <summary>
    ''' Unlike add, edit and delete, move sends no client GUID.
    ''' </summary>
    Public Function WorkOrder_Move(ByVal WoID As Integer, ByVal DestinationPath As String) As TheRequestResponse

        'Work order moving

        Try
            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                Return xService.WorkOrder_Move(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID, DestinationPath)

            Else

                Return TheRequestResponse.Disconnected
            End If
        Catch ex As Exception
            Return TheRequestResponse.Disconnected
        End Try

    End Function
    ''' <summary>
    ''' Same shape as WorkOrder_Move, sending the work order ID and destination path without a
    ''' client GUID.
    ''' </summary>
    Public Function WorkOrder_Copy(ByVal WoID As Integer, ByVal DestinationPath As String) As TheRequestResponse

        'Work order copying

        Try
            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                Return xService.WorkOrder_Copy(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID, DestinationPath)

            Else

                Return TheRequestResponse.Disconnected

            End If
        Catch ex As Exception
            Return TheRequestResponse.Disconnected
        End Try

    End Function
    Public Function WorkOrder_GetLastWriteInfo(ByVal WoID As Integer) As Components.WoProperties

        'Work order last modified info

        Try

            ' No session check here; a missing user makes the call throw, and Nothing is returned.
            Dim LastWriteInfo As String = xService.WorkOrder_GetLastWriteInfo(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID)
            Return DirectCast(GetDeserializedClass(LastWriteInfo, GetType(Components.WoProperties)), Components.WoProperties)

        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Returns the deserialized WoProperties, or Nothing when there is no session or the call
    ''' fails.
    ''' </summary>
    Public Function WorkOrder_Properties(ByVal WoID As Integer) As Components.WoProperties

        'Work order properties
        Try
            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                Dim WoProperties As String = xService.WorkOrder_Properties(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID)
                Return DirectCast(GetDeserializedClass(WoProperties, GetType(Components.WoProperties)), Components.WoProperties)

            Else

                Return Nothing

            End If
        Catch ex As Exception
            Return Nothing
        End Try


    End Function
    ''' <summary>
    ''' The return is untyped: the service result on success, otherwise an integer.
    ''' </summary>
    Public Function WorkOrder_GetSummary(ByVal WoID As Integer) As Object

        Try

            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                Return xService.WorkOrder_GetSummary(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID)

            Else

                ' With no logged-on user the integer 2 is returned, so callers can tell this case
                ' apart from the exception case below.
                Return 2

            End If

        Catch ex As Exception

            ' Any exception returns 0 rather than Nothing.
            Return 0

        End Try

    End Function


    'Shadow copying
    Public Function WorkOrder_GetShadowCopyHistory(ByVal WoId As Integer) As Object

        Try
            ' Passes the raw history object through unchanged; a missing session or failure gives
            ' Nothing.
            Return xService.WorkOrder_GetShadowCopyHistory(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoId)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Failure maps to False here rather than Disconnected.
    ''' </summary>
    Public Function WorkOrder_EnableDisableShadowCopy(ByVal WoID As Integer, ByVal Enabled As Boolean) As TheRequestResponse

        Try
            Return xService.WorkOrder_EnableDisableShadowCopy(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID, Enabled)
        Catch ex As Exception
            Return TheRequestResponse.[False]
        End Try

    End Function
    Public Function WorkOrder_GetShadowCopyWorkOrder(ByVal ShadowCopyID As Integer) As Components.WorkOrder

        Try

            Dim xWorkOrder As String = xService.WorkOrder_GetShadowCopyWorkOrder(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, ShadowCopyID)

            ' A null XML result gives Nothing without trying to deserialize.
            If Not xWorkOrder Is Nothing Then

                Return DirectCast(GetDeserializedClass(xWorkOrder, GetType(Components.WorkOrder)), Components.WorkOrder)

            Else

                Return Nothing

            End If

        Catch ex As Exception

            Return Nothing

        End Try

    End Function
    Public Function WorkOrder_GetShadowCopyRestore_WorkOrderID(ByVal WoID As Integer) As Object

        Try
            ' Returns the service's raw result for restoring shadow copies by work order ID.
            Return xService.WorkOrder_GetShadowCopyRestore_WorkOrderId(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Function WorkOrder_GetShadowCopyRestore_Criteria(ByVal Criteria As String) As Object

        Try
            ' Same as the ID variant, but passes a criteria string through unchanged.
            Return xService.WorkOrder_GetShadowCopyRestore_Criteria(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, Criteria)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function


    'Work order misc
    Public Function WorkOrder_Exists(ByVal WoID As Integer) As Boolean

        Try
            Return xService.WorkOrder_Exists(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID)
        Catch ex As Exception
            ' Any failure reads as "does not exist", so callers cannot tell a missing work order
            ' from a failed call.
            Return False
        End Try

    End Function
    Public Function WorkOrder_RecycleBinRestore(ByVal WoID As Integer) As TheRequestResponse

        Try
            ' Failures, including a missing session, map to Disconnected.
            Return xService.WorkOrder_RecycleBinRestore(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, WoID)
        Catch ex As Exception
            Return TheRequestResponse.Disconnected
        End Try

    End Function


    'User managment
    Public Function User_GetUser(ByVal UserName As String, ByVal Password As String) As Components.User

        Try

            ' Validates the given credentials by fetching that user's record; a bad login or
            ' failed call gives Nothing.
            Dim UserInformation As String = xService.User_GetUser(UserName, Password)

            Return DirectCast(GetDeserializedClass(UserInformation, GetType(Components.User)), Components.User)

        Catch ex As Exception

            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' An administrator fetches another user's record; the session's security restrictions are
    ''' serialized and sent with the request.
    ''' </summary>
    Public Function User_GetUser(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByRef RequestResponse As TheRequestResponse, ByVal SessionSecurityRestrictions As Components.UserSecurityRestrictions) As Components.User

        Try

            Dim xObject As Object = xService.User_GetUser(AdministratorUserName, AdministratorPassword, UserNameToGet, GetSerializedClass(SessionSecurityRestrictions, GetType(Components.UserSecurityRestrictions)))

            ' A numeric result is a status code instead of serialized user data.
            If IsNumeric(xObject) Then

                RequestResponse = xObject
                ' Exit Function leaves the return value at its default, so the caller gets Nothing
                ' with RequestResponse set.
                Exit Function

            Else

                RequestResponse = TheRequestResponse.[True]

                Return DirectCast(GetDeserializedClass(xObject, GetType(Components.User)), Components.User)

            End If

        Catch ex As Exception

            ' Failures report False here, while WorkOrder_Retrieve reports Disconnected.
            RequestResponse = TheRequestResponse.[False]
            Return Nothing

        End Try

    End Function
    Public Function User_GetUsers(ByVal Type As TheUserType) As Object

        Try
            ' User_GetUsers, User_GetUserHistory and User_GetUserIDByName send no caller
            ' credentials.
            Return xService.User_GetUsers(Type)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Takes explicit credentials and returns the service's raw detailed list.
    ''' </summary>
    Public Function User_GetUsers_Detailed(ByVal UserName As String, ByVal Password As String, ByVal Type As TheUserType) As Object

        Try
            Return xService.User_GetUsers_Detailed(UserName, Password, Type)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Function User_GetUserHistory(ByVal UserName As String) As Object

        Try
            Return xService.User_GetUserHistory(UserName)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' The user object is serialized using its runtime type and sent with the session user's
    ''' credentials.
    ''' </summary>
    Public Function User_Add(ByVal User As Components.User) As TheRequestResponse

        Try
            Return xService.User_Add(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, GetSerializedClass(User, User.GetType))
        Catch ex As Exception
            Return TheRequestResponse.[False]
        End Try

    End Function
    ''' <summary>
    ''' Return Nothing in an Integer function yields 0, so any failure looks like user ID 0.
    ''' </summary>
    Public Function User_GetUserIDByName(ByVal Username As String) As Integer

        Try
            Return xService.User_GetUserIDByName(Username)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Function User_Edit(ByVal OldUserName As String, ByVal User As Components.User, ByVal SessionSecurityRestrictions As Components.UserSecurityRestrictions) As TheRequestResponse

        Try
            ' Sends the session restrictions and the old user name so the server can find the
            ' record being renamed or changed.
            Return xService.User_Edit(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, GetSerializedClass(SessionSecurityRestrictions, GetType(Components.UserSecurityRestrictions)), OldUserName, GetSerializedClass(User, User.GetType))
        Catch ex As Exception
            Return TheRequestResponse.[False]
        End Try

    End Function
    ''' <summary>
    ''' Deletes by user name with session credentials; any failure returns False.
    ''' </summary>
    Public Function User_Delete(ByVal UserName As String) As Boolean

        Try
            Return xService.User_Delete(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, UserName)
        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Function User_ChangeRestrictions(ByVal Username As String, ByVal UserSecurityRestrictions As Components.UserSecurityRestrictions) As TheRequestResponse

        Try
            ' The restrictions object is serialized using its runtime type before being sent.
            Return xService.User_ChangeRestrictions(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, Username, GetSerializedClass(UserSecurityRestrictions, UserSecurityRestrictions.GetType))
        Catch ex As Exception
            Return TheRequestResponse.[False]
        End Try

    End Function


    'Agent management
    Public Function Server_CheckVersion() As TheRequestResponse

        Try
            ' The running client's version string and program GUID are sent for the server to compare.
            Return xService.Server_CheckVersion(Application.ProductVersion.ToString, DataTrack.Forms.modForms.AssemblyGUID)
        Catch ex As Exception
            Return TheRequestResponse.Disconnected
        End Try

    End Function
    ''' <summary>
    ''' Registers this client with the server by sending the serialized ClientProperties from
    ''' settings.
    ''' </summary>
    Public Function Server_CreateClient() As TheRequestResponse

        Try

            Dim ClientProperties As String = GetSerializedClass(Settings.ModSettings.ClientProperties, Settings.ModSettings.ClientProperties.GetType)

            Dim xProp As Components.ClientProperties = Settings.ModSettings.ClientProperties

            ' The session user name is passed through FormatDataBaseText before it is sent; no
            ' password is included.
            Return xService.Server_CreateClient(FormatDataBaseText(CurrentSession.modCurrentSession.CurrentUser.User_Name, False), ClientProperties)

        Catch ex As Exception
            Return TheRequestResponse.Disconnected
        End Try

    End Function
    ''' <summary>
    ''' Any failure is caught and ignored, so the caller never learns whether the disconnect reached
    ''' the server.
    ''' </summary>
    Public Sub Server_DisconnectClient(ByVal GUID As String)

        Try
            xService.Server_DisconnectClient(GUID)
        Catch ex As Exception

        End Try

    End Sub
    Public Function Server_EditClient() As Boolean

        Try

            ' Sends the current ClientProperties from settings again, keyed by the session user
            ' name only.
            Dim myClientProperties As String = GetSerializedClass(Settings.ModSettings.ClientProperties, Settings.ModSettings.ClientProperties.GetType)

            Return xService.Server_EditClient(CurrentSession.modCurrentSession.CurrentUser.User_Name, myClientProperties)

        Catch ex As Exception

            Return False

        End Try

    End Function
    Public Function Server_GetClients() As Object

        Try
            ' Sends no credentials and returns the raw client list.
            Return xService.Server_GetClients
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    ''' <summary>
    ''' Looks up a client by GUID and deserializes its XML into ClientProperties.
    ''' </summary>
    Public Function Server_GetClientInformation(ByVal GUID As String) As Components.ClientProperties

        Try

            Dim xxNew As String = xService.Server_GetClientInformation(GUID)

            Return DirectCast(GetDeserializedClass(xxNew, GetType(Components.ClientProperties)), Components.ClientProperties)

        Catch ex As Exception
            Return Nothing
        End Try

    End Function


    'Server management
    Public Function Server_GetServerProperties() As Components.ServerProperties

        Try
            ' Deserializes the server's XML properties; any failure gives Nothing.
            Return DirectCast(GetDeserializedClass(xService.Server_GetServerProperties, GetType(Components.ServerProperties)), Components.ServerProperties)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
    Public Function Server_GetWebClientPort() As Integer

        Try
            Return xService.Server_GetWebClientPort
        Catch ex As Exception
            ' In an Integer function Nothing becomes 0, so a failed call reads as port 0.
            Return Nothing
        End Try

    End Function


    'Archiving
    Public Function Archive_CreateArchive(ByVal Archive_Name As String, ByVal Archive_Description As String, ByVal Archive_Type As TheArchiveType, ByVal Archive_Password As String)

        Try

            ' The archive password is encrypted on the client before it is sent, with the same key
            ' used to decrypt the proxy credentials.
            Dim xNewArchive As Object = xService.Archive_Create(Archive_Name, Archive_Description, Archive_Type, Components.Encryption.Encrypt(Archive_Password, "YOUR_ENCRYPTION_KEY"))
            Return xNewArchive

        Catch ex As Exception

            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Checks whether an archive name already exists on the server.
    ''' </summary>
    Public Function Archive_IsArchiveNameUsed(ByVal Archive_Name As String) As Boolean

        Try

            Return xService.Archive_IsArchiveNameUsed(Archive_Name)

        Catch ex As Exception

            ' On failure the name is reported as used, so callers treat an unreachable service as
            ' a name conflict rather than a free name.
            Return True

        End Try

    End Function
    Public Function Archive_Retrieve(ByVal Archive_Name As String) As Components.Archive

        Try

            Dim xNewArchive As String = xService.Archive_Retrieve(Archive_Name)

            ' A null or empty XML string gives Nothing instead of a deserialization attempt.
            If Not xNewArchive = Nothing Then

                Return DirectCast(GetDeserializedClass(xNewArchive, GetType(Components.Archive)), Components.Archive)

            Else

                Return Nothing

            End If

        Catch ex As Exception

            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Untyped function that returns the service's work order list for the archive unchanged, or
    ''' Nothing on failure.
    ''' </summary>
    Public Function Archive_RetrieveWorkOrders(ByVal Archive_Name As String)


        Try

            Return xService.Archive_RetrieveWorkOrders(Archive_Name)

        Catch ex As Exception

            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Moves a work order into the named archive using session credentials; a missing session or
    ''' any failure gives Disconnected.
    ''' </summary>
    Public Function Archive_Archive(ByVal Archive_Name As String, ByVal WoID As Integer) As TheRequestResponse

        Try

            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                ' Calls through the Service property, which reads the same field as xService.
                Return Service.Archive_Archive(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, Archive_Name, WoID)

            Else

                Return TheRequestResponse.Disconnected

            End If

        Catch ex As Exception

            Return TheRequestResponse.Disconnected

        End Try

    End Function
    ''' <summary>
    ''' Sends no credentials and deserializes the archived work order's XML; any failure gives
    ''' Nothing.
    ''' </summary>
    Public Function Archive_RetrieveWorkOrder(ByVal Archive_Name As String, ByVal WoID As Integer) As Components.WorkOrder

        Try

            Return DirectCast(GetDeserializedClass(xService.Archive_RetrieveWorkOrder(Archive_Name, WoID), GetType(Components.WorkOrder)), Components.WorkOrder)

        Catch ex As Exception

            Return Nothing

        End Try

    End Function
    ''' <summary>
    ''' Untyped function that returns the service's result on success and False when there is no
    ''' session or the call fails.
    ''' </summary>
    Public Function Archive_ExtractWorkOrder(ByVal Archive_Name As String, ByVal WoID As Integer, ByVal Path As String)

        Try

            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                Return Service.Archive_ExtractWorkOrder(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, Archive_Name, WoID, Path)

            Else

                ' With no logged-on user the extraction is not attempted and False is returned.
                Return False

            End If

        Catch ex As Exception

            Return False

        End Try

    End Function
    ''' <summary>
    ''' Removes a work order from an archive using session credentials; both a missing session and
    ''' an exception give False.
    ''' </summary>
    Public Function Archive_DeleteWorkOrder(ByVal Archive_Name As String, ByVal WoID As Integer) As Boolean

        Try

            If Not CurrentSession.modCurrentSession.CurrentUser Is Nothing Then

                Return Service.Archive_DeleteWorkOrder(CurrentSession.modCurrentSession.CurrentUser.User_Name, CurrentSession.modCurrentSession.CurrentUser.User_Password, Archive_Name, WoID)

            Else

                Return False

            End If

        Catch ex As Exception

            Return False

        End Try

    End Function


End Module
End Namespace
