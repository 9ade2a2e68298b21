Imports System.IO
Imports System.Net.Sockets
Imports System.Threading
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Server
Imports Xunit
Imports Soap = FenraNor.DataTrack.Components.Services

''' <summary>
''' The Server's SOAP service, TCP push channel and Web Client host, started as its window starts them and
''' called through the Web Client's proxy. Each job runs in a process of its own (remoting and the web host
''' are set up once per process; the Web Client is served from beside the exe).
''' </summary>
Public Class ServiceTests

    Private Shared Window As Object
    Private Shared Service As Soap.ServerComponentService
    Private Const WorkOrders As String = "\Work Orders\Incoming Work Orders"

    ''' <summary>A new organization with an administrator and a staff user; its window loads it and starts the server on free ports.</summary>
    Private Shared Sub StartServer()
        modOrganization.Collection = modOrganization.Load(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dt"))
        With modOrganization.Collection
            .Organization_Name = "Acme Works"
            .Settings_DefaultTCPipPort = If(Environment.GetEnvironmentVariable("SOAP_PORT"), WebClientTests.FreePort())
            .Settings_AuxiliarTCPipPort = If(Environment.GetEnvironmentVariable("PUSH_PORT"), WebClientTests.FreePort())
            .Settings_WebClientTCPipPort = WebClientTests.FreePort()
        End With
        AddUser("admin", TheUserType.Administrator)
        AddUser("staff", TheUserType.Staff).User_SecurityRestrictions.Allow_usersAccessOtherAccounts = False
        Dim ready As New ManualResetEvent(False)
        Dim ui As New Thread(Sub()
                                 Window = Activator.CreateInstance(GetType(ServerComponent).Assembly.GetType("FenraNor.frmMain"))
                                 DataTrack.Forms.modForms.frmMain = Window
                                 Dim handle As IntPtr = Window.Handle
                                 Window.InitializationProcedure()
                                 Window.Server_Start()
                                 ready.Set()
                                 Application.Run()
                             End Sub)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
        Service = New Soap.ServerComponentService With {.Url = "http://127.0.0.1:" & modOrganization.Collection.Settings_DefaultTCPipPort & "/DataTrack.soap"}
    End Sub

    ''' <summary>The Server in a process of its own, as beside a client: this StartServer on the ports SOAP_PORT and PUSH_PORT of its start, until its input closes (when the process that started it ends).</summary>
    Friend Shared Function ServerProcess() As Process
        Dim start As New ProcessStartInfo("mono", """" & New Uri(GetType(ServiceTests).Assembly.CodeBase).LocalPath & """ " & GetType(ServiceTests).FullName & " " & NameOf(Serve))
        start.UseShellExecute = False
        start.RedirectStandardInput = True
        start.EnvironmentVariables("SOAP_PORT") = CStr(WebClientTests.FreePort())
        start.EnvironmentVariables("PUSH_PORT") = CStr(WebClientTests.FreePort())
        Dim p As Process = Process.Start(start)
        Dim until As Date = Now.AddSeconds(30)
        Dim probe As New Soap.ServerComponentService With {.Url = "http://127.0.0.1:" & start.EnvironmentVariables("SOAP_PORT") & "/DataTrack.soap"}
        Do
            Assert.True(Now < until, "the Server did not start")
            Thread.Sleep(500)
            Try
                If probe.IsConnected Then Return p
            Catch ex As Net.WebException
            End Try
        Loop
    End Function
    Private Shared Sub Serve()
        StartServer()
        Console.In.ReadToEnd()
    End Sub

    Private Shared Function AddUser(ByVal Name As String, ByVal Type As TheUserType) As User
        Dim u As New User
        u.User_Name = Name : u.User_Password = "pw-" & Name : u.User_Type = Type
        UserManagement.AddUser(u)
        Return u
    End Function

    Private Shared Function NewWorkOrder(ByVal Summary As String) As String
        Dim wo As New WorkOrder
        wo.WoSummary = Summary : wo.WoRequester = "staff"
        Return dtFunctions.GetSerializedClass(wo, GetType(WorkOrder))
    End Function

    Private Shared Function Items(ByVal Folder As Object) As Object()
        Return CType(Folder, Object()).Skip(1).ToArray
    End Function

    Private Shared Function HoldsWorkOrder(ByVal Folder As Object, ByVal WoId As Integer) As Boolean
        Return Items(Folder).Any(Function(i) CType(i, Object()).Contains(WoId))
    End Function

    <Fact>
    Public Sub LogOn_GetsTheUserAndTheInitialCollection()
        OwnProcess.Run(GetType(ServiceTests), NameOf(LogOnJob))
    End Sub
    Private Shared Sub LogOnJob()
        StartServer()
        Assert.True(Service.IsConnected)
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.Server_CheckVersion("1.0.1780.3", "3db656cb-5586-4af2-898f-7bb75b190e9a"))
        Dim user As User = dtFunctions.GetDeserializedClass(Service.User_GetUser("admin", "pw-admin"), GetType(User))
        Assert.Equal(TheUserType.Administrator, user.User_Type)
        Assert.Null(Service.User_GetUser("admin", "wrong"))
        Dim initial As Object() = Service.System_GetInitialCollection("admin", "pw-admin")
        Dim header As FolderHeader = dtFunctions.GetDeserializedClass(CType(initial(1), Object())(0), GetType(FolderHeader))
        Assert.Equal("\Work Orders", header.Folder_Path)
        Assert.Equal(TheRequestResponse.[True], header.Folder_RequestResponse)
        Assert.Equal(2, Items(initial(1)).Length)
        Assert.Contains("Acme Works", Service.Server_GetServerProperties())
    End Sub

    <Fact>
    Public Sub WorkOrder_AddedEditedMovedDeleted_EndsInTheRecycleBin()
        OwnProcess.Run(GetType(ServiceTests), NameOf(WorkOrderJob))
    End Sub
    Private Shared Sub WorkOrderJob()
        StartServer()
        Dim id As Integer = Service.WorkOrder_Add("admin", "pw-admin", NewWorkOrder("Printer jams"), WorkOrders, "client")
        Assert.True(id > 50)
        Dim wo As WorkOrder = dtFunctions.GetDeserializedClass(Service.WorkOrder_Retrieve("admin", "pw-admin", id, "client"), GetType(WorkOrder))
        wo.WoSummary = "Printer fixed" : wo.WoProperties.Wo_DateModified = Now
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.WorkOrder_Edit("admin", "pw-admin", dtFunctions.GetSerializedClass(wo, GetType(WorkOrder)), "client"))
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.WorkOrder_Move("admin", "pw-admin", id, "\Work Orders\Completed Work Orders"))
        Assert.True(HoldsWorkOrder(Service.Folders_RetrieveFolderItems("admin", "pw-admin", "\Work Orders\Completed Work Orders"), id))
        modOrganization.ChangeSaved()
        Assert.True(Service.WorkOrder_Approve("admin", "pw-admin", id, True))
        Assert.False(modOrganization.CollectionSaved)
        Assert.Contains("Printer fixed", Service.WorkOrder_Properties("admin", "pw-admin", id))
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.WorkOrder_Delete("admin", "pw-admin", id, "client"))
        Assert.True(HoldsWorkOrder(Service.Folders_RetrieveSpecialFolderItems("admin", "pw-admin", Soap.TheFolderType.RecycleBin), id))
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.WorkOrder_RecycleBinRestore("admin", "pw-admin", id))
        Assert.True(Service.WorkOrder_Exists("admin", "pw-admin", id))
    End Sub

    <Fact>
    Public Sub RestrictedUser_IsRefused()
        OwnProcess.Run(GetType(ServiceTests), NameOf(RestrictedJob))
    End Sub
    Private Shared Sub RestrictedJob()
        StartServer()
        FolderManagement.Locate(WorkOrders, modOrganization.Collection.Folders.Folders).FolderIsRestricted = True
        Assert.Equal(CInt(TheRequestResponse.[False]), Service.WorkOrder_Add("staff", "pw-staff", NewWorkOrder("Desk"), WorkOrders, "client"))
        Assert.Equal(CInt(TheRequestResponse.User_ReadAccessDenied), Service.User_GetUser("staff", "pw-staff", "admin", ""))
        Assert.Contains("<User_Name>staff</User_Name>", CStr(Service.User_GetUser("admin", "pw-admin", "staff", "")))
        ' A user who may read but not modify a folder does not approve its work orders.
        Dim id As Integer = Service.WorkOrder_Add("admin", "pw-admin", NewWorkOrder("Lamp"), "\Work Orders\Completed Work Orders", "client")
        Dim done As Folder = FolderManagement.Locate("\Work Orders\Completed Work Orders", modOrganization.Collection.Folders.Folders)
        done.FolderIsRestricted = True
        done.FolderPermissionEntries.Add(New FolderPermissionEntry With {.User = "staff", .Modify = False})
        Assert.False(Service.WorkOrder_Approve("staff", "pw-staff", id, True))
    End Sub

    <Fact>
    Public Sub Users_AreAddedEditedAndListed()
        OwnProcess.Run(GetType(ServiceTests), NameOf(UsersJob))
    End Sub
    Private Shared Sub UsersJob()
        StartServer()
        Dim u As New User
        u.User_Name = "tech" : u.User_Password = "pw" : u.User_Type = TheUserType.Technician
        Assert.Equal(CInt(TheRequestResponse.User_ReadAccessDenied), Service.User_Add("admin", "wrong", dtFunctions.GetSerializedClass(u, GetType(User))))
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.User_Add("admin", "pw-admin", dtFunctions.GetSerializedClass(u, GetType(User))))
        Assert.Equal(CInt(TheRequestResponse.User_UsernameAlreadyUsed), Service.User_Add("admin", "pw-admin", dtFunctions.GetSerializedClass(u, GetType(User))))
        Dim techs As Object() = Service.User_GetUsers(Soap.TheUserType.Technician)
        Assert.Equal("tech", CType(techs.Single, Object())(1))
        u.User_eMail = "tech@example.com"
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.User_Edit("admin", "pw-admin", "", "tech", dtFunctions.GetSerializedClass(u, GetType(User))))
        Assert.Equal(CInt(TheRequestResponse.[False]), Service.User_Edit("tech", dtFunctions.GetSerializedClass(u, GetType(User)), "YOUR_ASSEMBLY_SECURITY_KEY"))
        Assert.Equal(CInt(TheRequestResponse.[False]), Service.User_ChangePassword("tech", "new", "YOUR_ASSEMBLY_SECURITY_KEY"))
        Assert.Equal("pw", UserManagement.GetUser("tech").User_Password)
        Assert.Equal("tech@example.com", Service.User_GetUserSummary("tech")(0))
        Assert.False(Service.User_Delete("admin", "wrong", "tech"))
        Assert.True(Service.User_Delete("admin", "pw-admin", "tech"))
        Assert.Null(UserManagement.GetUser("tech"))
    End Sub

    <Fact>
    Public Sub Search_FindsTheWorkOrderAndTheUser()
        OwnProcess.Run(GetType(ServiceTests), NameOf(SearchJob))
    End Sub
    Private Shared Sub SearchJob()
        StartServer()
        Dim id As Integer = Service.WorkOrder_Submit("staff", "pw-staff", NewWorkOrder("Broken chair"))
        Dim s As New Search
        s.Search_Criteria = "chair"
        Dim found As Object() = Service.Folders_Search("admin", "pw-admin", dtFunctions.GetSerializedClass(s, GetType(Search)))
        Assert.Contains(id, CType(found.Single, Object()))
        s.Search_Mode = TheSearchMode.Users : s.Search_Criteria = "staff"
        found = Service.Folders_Search("admin", "pw-admin", dtFunctions.GetSerializedClass(s, GetType(Search)))
        Assert.Contains("staff", CType(found.Single, Object()))
    End Sub

    <Fact>
    Public Sub Archive_TakesAWorkOrderAndGivesItBack()
        OwnProcess.Run(GetType(ServiceTests), NameOf(ArchiveJob))
    End Sub
    Private Shared Sub ArchiveJob()
        StartServer()
        modOrganization.Collection.Settings_ArchiveFolder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)).FullName
        Dim id As Integer = Service.WorkOrder_Add("admin", "pw-admin", NewWorkOrder("Old lamp"), WorkOrders, "client")
        Dim created As Object() = Service.Archive_Create("2025", "Last year", Soap.TheArchiveType.Archive_WorkOrder, Nothing)
        Assert.Equal(CInt(TheRequestResponse.[True]), created(5))
        Dim locked As Object() = Service.Archive_Create("2024", "", Soap.TheArchiveType.Archive_WorkOrder, "hidden")
        Assert.Contains("<Archive_Password>*</Archive_Password>", Service.Archive_Retrieve(locked(1)))
        Assert.True(Service.Archive_IsArchiveNameUsed("2025"))
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.Archive_Archive("admin", "pw-admin", created(1), id))
        Assert.False(Service.WorkOrder_Exists("admin", "pw-admin", id))
        Assert.Contains("Old lamp", Service.Archive_RetrieveWorkOrder(created(1), id))
        Assert.False(Service.Archive_DeleteWorkOrder("admin", "wrong", created(1), id))
        Service.Archive_ExtractWorkOrder("admin", "pw-admin", created(1), id, WorkOrders)
        Assert.True(HoldsWorkOrder(Service.Folders_RetrieveFolderItems("admin", "pw-admin", WorkOrders), id))
    End Sub

    <Fact>
    Public Sub Clients_AreListedAndDisconnected()
        OwnProcess.Run(GetType(ServiceTests), NameOf(ClientsJob))
    End Sub
    Private Shared Sub ClientsJob()
        StartServer()
        Dim c As New ClientProperties
        c.Client_GUID = Guid.NewGuid.ToString : c.Client_Name = "DESK-1"
        Assert.Equal(CInt(TheRequestResponse.[True]), Service.Server_CreateClient("admin", dtFunctions.GetSerializedClass(c, GetType(ClientProperties))))
        Assert.Equal(New Object() {c.Client_GUID, "DESK-1", "admin"}, CType(CType(Service.Server_GetClients(), Object()).Single, Object()))
        Assert.Contains("DESK-1", Service.Server_GetClientInformation(c.Client_GUID))
        Assert.Equal(modOrganization.Collection.Settings_WebClientTCPipPort, Service.Server_GetWebClientPort())
    End Sub

    ''' <summary>Reads what the server pushed until it holds the text looked for.</summary>
    Private Shared Function ReadUntil(ByVal Client As TcpClient, ByVal Wanted As String) As String
        Dim got As String = ""
        Dim buffer(1023) As Byte
        Client.ReceiveTimeout = 15000
        Do Until got.Contains(Wanted)
            Dim n As Integer = Client.GetStream.Read(buffer, 0, buffer.Length)
            If n = 0 Then Exit Do
            got &= Text.Encoding.ASCII.GetString(buffer, 0, n)
        Loop
        Return got
    End Function

    <Fact>
    Public Sub TcpChannel_BroadcastsAnAddedWorkOrderRelaysMessagesAndNotifies()
        OwnProcess.Run(GetType(ServiceTests), NameOf(TcpJob))
    End Sub
    Private Shared Sub TcpJob()
        StartServer()
        Dim background As New Thread(Sub() Window.BackGroundThread()) With {.IsBackground = True}
        background.Start()
        Dim a As New TcpClient("127.0.0.1", modOrganization.Collection.Settings_AuxiliarTCPipPort)
        Dim b As New TcpClient("127.0.0.1", modOrganization.Collection.Settings_AuxiliarTCPipPort)
        Dim guidA As String = ReadUntil(a, "ClientGUID|").Split("|"c)(1)
        Dim guidB As String = ReadUntil(b, "ClientGUID|").Split("|"c)(1)
        Dim id As Integer = Service.WorkOrder_Add("admin", "pw-admin", NewWorkOrder("Leak"), WorkOrders, guidA)
        Assert.Contains("Add|" & id & "|" & guidA & "|" & WorkOrders, ReadUntil(b, "Add|"))
        Dim message As Byte() = Text.Encoding.ASCII.GetBytes("Message|" & guidA & "|" & guidB & "|hello|admin|staff")
        a.GetStream.Write(message, 0, message.Length)
        Assert.Contains("|hello|", ReadUntil(b, "|hello|"))
        ' A registered client with notification on hears of the next one; the operator's message reaches it.
        Dim c As New ClientProperties
        c.Client_GUID = guidA : c.Client_Name = "DESK-A" : c.Client_EnableClientNotification = True
        Service.Server_CreateClient("admin", dtFunctions.GetSerializedClass(c, GetType(ClientProperties)))
        c.Client_GUID = guidB : c.Client_Name = "DESK-B"
        Service.Server_CreateClient("staff", dtFunctions.GetSerializedClass(c, GetType(ClientProperties)))
        Assert.Contains("Notification|staff|DESK-B|" & guidB, ReadUntil(a, "Notification|"))
        Window.Invoke(New MethodInvoker(Sub()
                                            Dim f As New frmServerMessage
                                            f.SelectedClients.Add(guidA) : f.txtMessage.Text = "Closing at six"
                                            AddHandler f.Shown, Sub() f.btnSend.PerformClick()
                                            f.ShowDialog()
                                        End Sub))
        Assert.Contains("ServerMessage|" & dtFunctions.EncodeString("Closing at six"), ReadUntil(a, "ServerMessage|"))
        Dim d As New TcpClient("127.0.0.1", modOrganization.Collection.Settings_AuxiliarTCPipPort)
        Dim guidD As String = ReadUntil(d, "ClientGUID|").Split("|"c)(1)
        d.Close()
        ClientJobsTests.Client.WaitFor(Function() Not Window.TCPServer.Clients.ContainsKey(guidD))
        Window.Invoke(New MethodInvoker(Sub() Window.Server_Stop()))
        Dim buffer(1023) As Byte
        Do : Loop Until a.GetStream.Read(buffer, 0, buffer.Length) = 0
    End Sub

    <Fact>
    Public Sub WebClient_IsServedWhileTheServerRuns()
        OwnProcess.Run(GetType(ServiceTests), NameOf(WebClientJob))
    End Sub
    Private Shared Sub WebClientJob()
        StartServer()
        Dim browser As New WebClientTests.Browser(modOrganization.Collection.Settings_WebClientTCPipPort)
        Assert.Contains("Log in to DataTrack", browser.Get(""))
        Window.Invoke(New MethodInvoker(Sub() Window.Server_Stop()))
        Assert.Throws(Of Net.WebException)(Function() browser.Get(""))
        Window.Invoke(New MethodInvoker(Sub() Window.Server_Start()))
        Assert.Contains("Log in to DataTrack", browser.Get(""))
        Assert.True(Service.IsConnected)
    End Sub

End Class
