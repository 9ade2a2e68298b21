Imports System.Reflection
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization
Imports Xunit

''' <summary>
''' The Desktop Client's log-on path through its own modService to a real ServerComponent on a
''' loopback port. The client's modules share names with the Server's, so it is reached by name.
''' </summary>
<Collection("Server")>
Public Class ClientTests

    Private Shared Client As Assembly = Assembly.LoadFrom(IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(ClientTests).Assembly.CodeBase).LocalPath), "FenraNor DataTrack Desktop Client 2003.exe"))

    ''' <summary>Calls a member of one of the client's modules.</summary>
    Private Shared Function Invoke(ByVal TypeName As String, ByVal Member As String, ByVal Flags As BindingFlags, ByVal ParamArray Args() As Object) As Object
        Return Client.GetType(TypeName).InvokeMember(Member, Flags Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, Nothing, Args)
    End Function

    Private Shared Function Service(ByVal Method As String, ByVal ParamArray Args() As Object) As Object
        Return Invoke("FenraNor.DataTrack.RemoteAccess.Service.modService", Method, BindingFlags.InvokeMethod, Args)
    End Function

    ''' <summary>A new organization with one user, served at DataTrack.soap on a free port as the Server's RemotingServer serves it; the client's modService pointed at it as frmLogin does.</summary>
    Private Shared Sub StartServer()
        modOrganization.Collection = modOrganization.Load(IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".dt"))
        Dim u As New User
        u.User_Name = "alice" : u.User_Password = "pw-alice"
        UserManagement.AddUser(u)
        Dim Proxy As Object = Client.CreateInstance("FenraNor.DataTrack.Components.Services.ServerComponentService")
        Proxy.Url = TestServer.Url()
        Invoke("FenraNor.DataTrack.RemoteAccess.Service.modService", "Service", BindingFlags.SetProperty, Proxy)
    End Sub

    <Fact>
    Public Sub VersionCheck_AcceptsThisClient()
        StartServer()
        Assert.Equal(CInt(TheRequestResponse.[True]), CInt(Service("Server_CheckVersion")))
    End Sub

    <Fact>
    Public Sub LogOn_SeesTheInitialFoldersAndItems_AndAWrongPasswordIsRefused()
        StartServer()
        Assert.Null(Service("User_GetUser", "alice", "wrong"))
        Dim alice As User = CType(Service("User_GetUser", "alice", "pw-alice"), User)
        Assert.NotNull(alice)
        Assert.True(alice.User_SecurityRestrictions.Allow_clientInterface)
        Invoke("FenraNor.DataTrack.Management.CurrentSession.modCurrentSession", "CurrentUser", BindingFlags.SetProperty, alice)
        Dim Initial As Object() = CType(Service("System_GetInitialCollection"), Object())
        Dim Folders As Object() = CType(Initial(0), Object())
        Assert.Contains("Work Orders", Folders.Select(Function(f) CStr(CType(f, Object())(0))))
        Assert.NotNull(Initial(1))
    End Sub

    <Fact>
    Public Sub MainWindow_ShowsTheServersFolders()
        OwnProcess.Run(GetType(ClientTests), NameOf(ShowMainWindow))
    End Sub

    ''' <summary>The main window as frmLogin hands on to it after a log-on: GetInitialSystem fills the folder tree from the Server.</summary>
    Private Shared Sub ShowMainWindow()
        StartServer()
        Const R As String = "FenraNor.DataTrack.Registration.Registration"
        If CBool(Invoke(R, "GetFirstRun", BindingFlags.InvokeMethod)) Then
            Invoke(R, "SetFirstRun", BindingFlags.InvokeMethod, False)
            Invoke(R, "SetRegistrationDate", BindingFlags.InvokeMethod)
        End If
        Invoke("FenraNor.DataTrack.Settings.ModSettings", "FirstRun", BindingFlags.SetProperty, False)
        Invoke("FenraNor.DataTrack.Settings.ModSettings", "EnableTips", BindingFlags.SetProperty, False)
        Dim alice As New User With {.User_Name = "alice", .User_Password = "pw-alice"}
        Invoke("FenraNor.DataTrack.Management.CurrentSession.modCurrentSession", "CurrentUser", BindingFlags.SetProperty, alice)
        Dim Main As Form = CType(Client.CreateInstance("FenraNor.frmMain"), Form)
        Invoke("FenraNor.DataTrack.Forms.modForms", "frmMain", BindingFlags.SetProperty, Main)
        Main.Size = Screen.PrimaryScreen.WorkingArea.Size
        Main.Show()
        Assert.InRange(Main.Width, 1, Screen.PrimaryScreen.WorkingArea.Width)
        CType(Main, Object).GetInitialSystem()
        Const Member As BindingFlags = BindingFlags.GetProperty Or BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim Side As Object = Main.GetType.InvokeMember("pnlFenraNor", Member, Nothing, Main, Nothing)
        Dim Tree As TreeView = CType(Side.GetType.InvokeMember("lstFolders", Member, Nothing, Side, Nothing), TreeView)
        Dim Until As Date = Now.AddSeconds(15)
        ' The items are rendered after the folders, through the window's thread: it keeps running a while.
        While (Tree.Nodes.Count = 0 OrElse Now < Until.AddSeconds(-12)) AndAlso Now < Until
            Application.DoEvents() : Threading.Thread.Sleep(50)
        End While
        Assert.Equal(New String() {"Work Orders", "Users", "Archives", "Recycle Bin"}, Tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray)
        Main.Dispose()
    End Sub

    <Fact>
    Public Sub PushedAddAndEdit_FromAnotherClient_ShowInTheList()
        OwnProcess.Run(GetType(ClientTests), NameOf(PushedAdd))
    End Sub

    ''' <summary>Another client adds a work order to the folder on screen; the Server pushes "Add|id|its GUID|path" and the list shows it.</summary>
    Private Shared Sub PushedAdd()
        ClientJobsTests.Client.Start()
        Dim wo As New WorkOrder With {.WoSummary = "Pushed order"}
        Dim id As Integer = New FenraNor.DataTrack.Server.ServerComponent().WorkOrder_Add("tech", "pw", dtFunctions.GetSerializedClass(wo, GetType(WorkOrder)), "\Work Orders", "another client")
        Assert.True(id >= 50)
        ' Sent to every connected client as the Server's background loop sends its queue.
        For Each m As String In modOrganization.CollectionModifications
            For Each c As Object In FenraNor.DataTrack.Forms.modForms.frmMain.TCPServer.Clients.Values
                c.Send(m)
            Next
        Next
        Dim List As ListView = ClientJobsTests.Client.P(ClientJobsTests.Client.Main, "ctrlMain", "lstMain")
        ClientJobsTests.Client.WaitFor(Function() List.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = "Pushed order"))
        ' The other client edits it, its charge box left empty; the Server pushes "Edit|id|its GUID" and the row shows it all.
        wo = WorkOrderManagement.WorkOrder_Retrieve(id, modOrganization.Collection.Folders.Folders)
        wo.WoSummary = "Pushed edit" : wo.WoCharge = ""
        Assert.Equal(CInt(TheRequestResponse.[True]), New FenraNor.DataTrack.Server.ServerComponent().WorkOrder_Edit("tech", "pw", dtFunctions.GetSerializedClass(wo, GetType(WorkOrder)), "another client"))
        For Each c As Object In FenraNor.DataTrack.Forms.modForms.frmMain.TCPServer.Clients.Values
            c.Send(modOrganization.CollectionModifications.Cast(Of String).Last)
        Next
        ClientJobsTests.Client.WaitFor(Function() List.Items.Cast(Of ListViewItem).Any(Function(i) i.Text = "Pushed edit"))
        Assert.Equal(Format(0, "Currency"), List.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Pushed edit").SubItems(10).Text)
        ClientJobsTests.Client.Stop()
    End Sub

    <Fact>
    Public Sub Browse_BackThenForward()
        OwnProcess.Run(GetType(ClientTests), NameOf(BackAndForth))
    End Sub

    ''' <summary>Opens a folder, then Back and Forward as the Go menu does them.</summary>
    Private Shared Sub BackAndForth()
        ClientJobsTests.Client.Start()
        Dim Main As Object = ClientJobsTests.Client.Main
        ClientJobsTests.Client.Browse("\Users")
        Main.GetBack()
        ClientJobsTests.Client.WaitFor(Function() ClientJobsTests.Client.P(Main, "GetWorkOrdersThread") Is Nothing)
        Assert.Equal("\Work Orders", Main.CurrentDirectory)
        Assert.True(ClientJobsTests.Client.P(Main, "mnuForward").Enabled)
        Main.GetForward()
        ClientJobsTests.Client.WaitFor(Function() ClientJobsTests.Client.P(Main, "GetWorkOrdersThread") Is Nothing)
        Assert.Equal("\Users", Main.CurrentDirectory)
        ClientJobsTests.Client.Stop()
    End Sub
End Class
