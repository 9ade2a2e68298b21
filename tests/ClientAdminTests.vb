Imports System.IO
Imports System.Reflection
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization
Imports Xunit

''' <summary>The Desktop Client's users, server and clients jobs against the real Server on loopback ports.</summary>
<Collection("Server")>
Public Class ClientAdminTests

    Private Shared Client As Assembly
    Private Shared ServerWindow As Object
    Private Shared Finished As Boolean
    Private Shared Window As Object

    Private Shared Function ClientType(ByVal Name As String) As Type
        Return Client.GetType(Name, True)
    End Function

    ''' <summary>A member of a client module, by its type's full name.</summary>
    Private Shared Function Invoke(ByVal TypeName As String, ByVal Member As String, ByVal ParamArray Args() As Object) As Object
        Return ClientType(TypeName).InvokeMember(Member, BindingFlags.InvokeMethod Or BindingFlags.GetProperty Or BindingFlags.Public Or BindingFlags.Static, Nothing, Nothing, Args)
    End Function

    Private Const Service As String = "FenraNor.DataTrack.RemoteAccess.Service.modService"
    Private Const CurrentSession As String = "FenraNor.DataTrack.Management.CurrentSession.modCurrentSession"

    ''' <summary>Starts the Server's window, service and push channel on free loopback ports with the user "admin"; points the client at it.</summary>
    Private Shared Sub StartServer()
        Client = Assembly.Load("FenraNor DataTrack Desktop Client 2003")
        ' The client ends the process (End) when it refuses to go on: that must not pass as a job done.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                            If Not Finished Then Console.WriteLine("The client ended the process.") : Process.GetCurrentProcess.Kill()
                                                        End Sub
        ' A first start begins the trial, as the client's Main does.
        Dim registration As Type = ClientType("FenraNor.DataTrack.Registration.Registration")
        Const Friends As BindingFlags = BindingFlags.InvokeMethod Or BindingFlags.Static Or BindingFlags.NonPublic
        If registration.InvokeMember("GetFirstRun", Friends, Nothing, Nothing, Nothing) Then
            registration.InvokeMember("SetFirstRun", Friends, Nothing, Nothing, {False})
            registration.InvokeMember("SetRegistrationDate", Friends, Nothing, Nothing, Nothing)
        End If
        ' Errors on the window thread go to the client's handler, as its Main hands them.
        AddHandler Application.ThreadException, [Delegate].CreateDelegate(GetType(Threading.ThreadExceptionEventHandler), ClientType("FenraNor.DataTrack.Forms.modForms").GetMethod("OnThreadException"))
        modOrganization.Collection = modOrganization.Load(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dt"))
        modOrganization.Collection.Settings_DefaultTCPipPort = WebClientTests.FreePort()
        modOrganization.Collection.Settings_AuxiliarTCPipPort = WebClientTests.FreePort()
        modOrganization.Collection.Settings_WebClientTCPipPort = WebClientTests.FreePort()
        Dim admin As New User
        admin.User_Name = "admin" : admin.User_Password = "pw" : admin.User_Type = TheUserType.Administrator
        UserManagement.AddUser(admin)
        ' The Server's window starts its service on a thread of its own, as in ServiceTests.
        Dim ready As New Threading.ManualResetEvent(False)
        Dim ui As New Threading.Thread(Sub()
                                           ServerWindow = Activator.CreateInstance(GetType(FenraNor.DataTrack.Server.ServerComponent).Assembly.GetType("FenraNor.frmMain"))
                                           FenraNor.DataTrack.Forms.modForms.frmMain = ServerWindow
                                           Dim handle As IntPtr = ServerWindow.Handle
                                           ServerWindow.InitializationProcedure()
                                           ServerWindow.Server_Start()
                                           ready.Set()
                                           Application.Run()
                                       End Sub)
        ui.IsBackground = True
        ui.Start()
        ready.WaitOne()
        Dim svc = Client.CreateInstance("FenraNor.DataTrack.Components.Services.ServerComponentService")
        svc.Url = "http://127.0.0.1:" & modOrganization.Collection.Settings_DefaultTCPipPort & "/DataTrack.soap"
        ClientType(Service).GetProperty("Service").SetValue(Nothing, svc, Nothing)
    End Sub

    ''' <summary>Runs a job against a started Server, then ends its process (the Server's push channel listens on a foreground thread).</summary>
    Private Shared Sub Job(ByVal Body As Action)
        Dim code As Integer = 1
        Try
            StartServer()
            Body()
            code = 0
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
        Finished = True
        ' The tray icon of a window left to the finalizer fails the exit on Mono.
        If Window IsNot Nothing Then Window.Dispose()
        If ServerWindow IsNot Nothing Then ServerWindow.Invoke(New MethodInvoker(Sub() Part(ServerWindow, "notificationIcon").Dispose()))
        Environment.Exit(code)
    End Sub

    ''' <summary>The session as log-on leaves it: the signed-on user, and the client's main window.</summary>
    Private Shared Function Session(ByVal UserName As String) As Object
        Dim u As User = DirectCast(dtFunctions.GetDeserializedClass(dtFunctions.GetSerializedClass(UserManagement.GetUser(UserName), GetType(User)), GetType(User)), User)
        ClientType(CurrentSession).GetProperty("CurrentUser").SetValue(Nothing, u, Nothing)
        Dim main = Client.CreateInstance("FenraNor.frmMain")
        Window = main
        ClientType("FenraNor.DataTrack.Forms.modForms").GetProperty("frmMain").SetValue(Nothing, main, Nothing)
        Answering(Sub() main.Show())
        Return main
    End Function

    ''' <summary>Runs Job while answering each dialog it opens with Answer; returns the dialogs' type names.</summary>
    Private Shared Function Answering(ByVal Job As Action, Optional ByVal Answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' A tick inside a window's Load (its DoEvents) waits: the window's work starts after it.
                               If New StackTrace().GetFrames().Select(Function(x) x.GetMethod.Name).FirstOrDefault(Function(n) n = "OnLoad" OrElse n = "RunLoop") = "OnLoad" Then Return
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                   If f.Modal Then
                                       seen.Add(f.GetType.Name)
                                       If Answer Is Nothing Then f.Close() Else Answer(f)
                                   End If
                               Next
                           End Sub
        t.Start()
        Job()
        t.Stop()
        Return seen
    End Function

    Private Shared Sub NewUserLogsOn()
        Job(Sub()
            Dim main = Session("admin")
            Part(Part(main, "pnlFenraNor"), "chkUserTechnician").Checked = True
            Answering(Sub() main.User_Add())
            Dim user = Part(main, "tbMain").SelectedTab.Controls(0)
            Part(user, "txtUsername").Text = "carol"
            Assert.Equal({"frmSetPassword"}, Answering(Sub() Part(user, "btnPassword").PerformClick(),
                                                       Sub(f As Object)
                                                           f.txtPass1.Text = "pw-c" : f.txtPass2.Text = "pw-c"
                                                           f.AcceptButton.PerformClick()
                                                       End Sub))
            ' Restrictions of the new user (side panel link), saved with it.
            Dim side = Part(main, "pnlFenraNor")
            Assert.Equal({"frmRestrictions"}, Answering(Sub() side.GetType.GetMethod("lblUserRestrictions_LinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(side, {Nothing}),
                                                        Sub(f As Object)
                                                            Part(f, "chkUserAddUsers").Checked = False
                                                            Part(f, "btnOK").PerformClick()
                                                        End Sub))
            Answering(Sub() Part(user, "btnOK").PerformClick())
            Assert.False(UserManagement.GetUser("carol").User_SecurityRestrictions.Allow_usersAdd)
            Assert.Equal(TheUserType.Technician, UserManagement.GetUser("carol").User_Type)
            Assert.Equal("carol", Part(main, "tbMain").SelectedTab.Text)
            Dim loggedOn As User = Invoke(Service, "User_GetUser", "carol", "pw-c")
            Assert.NotNull(loggedOn) : Assert.Equal(TheUserType.Technician, loggedOn.User_Type)
        End Sub)
    End Sub

    <Fact>
    Public Sub NewUser_LogsOn()
        OwnProcess.Run(GetType(ClientAdminTests), "NewUserLogsOn")
    End Sub

    Private Shared Sub RestrictedUserIsRefused()
        Job(Sub()
            Dim bob As New User : bob.User_Name = "bob" : bob.User_Password = "b"
            bob.User_SecurityRestrictions.Allow_usersAdd = False
            UserManagement.AddUser(bob)
            Dim main = Session("bob")
            Dim tabs As Integer = Part(main, "tbMain").TabPages.Count
            Assert.Equal({"frmSecurityDialog"}, Answering(Sub() main.User_Add()))
            Assert.Equal(tabs, Part(main, "tbMain").TabPages.Count)
        End Sub)
    End Sub

    <Fact>
    Public Sub RestrictedUser_IsRefusedANewUser()
        OwnProcess.Run(GetType(ClientAdminTests), "RestrictedUserIsRefused")
    End Sub

    ''' <summary>The main window showing \Users with those users selected, as clicks in the list leave it.</summary>
    Private Shared Function UsersFolder(ByVal Main As Object, ByVal ParamArray Selected() As String) As ListView
        Dim list As ListView = Part(Part(Main, "ctrlMain"), "lstMain")
        Main.SetCurrentDirectory("\Users")
        WaitFor(Function() list.Items.Cast(Of ListViewItem).Count(Function(i) Selected.Contains(i.Text)) = Selected.Length)
        For Each i As ListViewItem In list.Items
            i.Selected = Selected.Contains(i.Text)
        Next
        ' The selection's summary is asked for first (it cancels calls then in flight), as before a user's next click.
        Dim settled As Date = Now.AddSeconds(1)
        WaitFor(Function() Now > settled)
        Return list
    End Function

    ''' <summary>Clicks the button of that caption in a dialog (a message box's Yes).</summary>
    Private Shared Sub Press(ByVal f As Control, ByVal Caption As String)
        For Each c As Control In f.Controls
            If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = Caption Then DirectCast(c, Button).PerformClick() : Return
            Press(c, Caption)
        Next
    End Sub

    Private Shared Sub UserEditedAndDeleted()
        Job(Sub()
                Dim carol As New User With {.User_Name = "carol", .User_Password = "c", .User_FirstName = "Carol"}
                UserManagement.AddUser(carol)
                Dim main = Session("admin")
                Dim list As ListView = UsersFolder(main, "carol")
                Answering(Sub() main.Item_Open())
                Dim user = Part(main, "tbMain").SelectedTab.Controls(0)
                Answering(Sub() WaitFor(Function() Part(user, "txtFirst").Text = "Carol" AndAlso Not Part(user, "btnOK").Enabled))
                Part(user, "txtLast").Text = "Smith"
                ' A note on the user's notes panel.
                Dim info = Part(user, "ctrlUserInfo")
                Assert.Equal({"frmNoteAddEdit"}, Answering(Sub() Part(info, "btnNoteAdd").PerformClick(),
                                                            Sub(f As Object)
                                                                Part(f, "txtSummary").Text = "Laptop lent"
                                                                Part(f, "btnOK").PerformClick()
                                                            End Sub))
                Answering(Sub() Part(user, "btnOK").PerformClick())
                Assert.Equal("Smith", UserManagement.GetUser("carol").User_LastName)
                Assert.StartsWith("Laptop lent|", UserManagement.GetUser("carol").User_Notes(0))
                ' Delete: confirm, the operation runs and closes.
                Answering(Sub() main.Item_Delete(), Sub(f As Form)
                                                                 If f.GetType.Name = "MessageBoxForm" Then Press(f, "Yes") : Press(f, "OK")
                                                             End Sub)
                Assert.Null(UserManagement.GetUser("carol"))
                Assert.DoesNotContain(list.Items.Cast(Of ListViewItem), Function(i) i.Text = "carol")
                Assert.DoesNotContain(DirectCast(Part(main, "tbMain"), TabControl).TabPages.Cast(Of TabPage), Function(t) t.Text = "carol")
            End Sub)
    End Sub

    <Fact>
    Public Sub User_IsEditedWithANoteAndDeleted()
        OwnProcess.Run(GetType(ClientAdminTests), "UserEditedAndDeleted")
    End Sub

    Private Shared Sub RestrictionsChanged()
        Job(Sub()
                UserManagement.AddUser(New User With {.User_Name = "carol", .User_Password = "c"})
                UserManagement.AddUser(New User With {.User_Name = "dave", .User_Password = "d"})
                Dim main = Session("admin")
                UsersFolder(main, "carol", "dave")
                ' Change Selected User(s) Restrictions: take away deleting users, apply, confirm.
                Dim seen = Answering(Sub() main.mnuChangeSecurityRestrictions.PerformClick(),
                                     Sub(f As Form)
                                         If f.GetType.Name = "MessageBoxForm" Then Press(f, "Yes")
                                         If f.GetType.Name = "frmRestrictionsApply" AndAlso Part(f, "chkUserDeleteUsers").Checked Then
                                             Part(f, "chkUserDeleteUsers").Checked = False
                                             f.BeginInvoke(New MethodInvoker(Sub() Part(f, "btnChange").PerformClick()))
                                         End If
                                     End Sub)
                Assert.Equal("frmRestrictionsApply", seen(0))
                For Each name As String In {"carol", "dave"}
                    Assert.False(UserManagement.GetUser(name).User_SecurityRestrictions.Allow_usersDelete)
                    Assert.True(UserManagement.GetUser(name).User_SecurityRestrictions.Allow_usersAdd)
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub SelectedUsers_RestrictionsAreChanged()
        OwnProcess.Run(GetType(ClientAdminTests), "RestrictionsChanged")
    End Sub

    Private Shared Sub RestrictedUserRefusedChanges()
        Job(Sub()
                UserManagement.AddUser(New User With {.User_Name = "carol", .User_Password = "c", .User_FirstName = "Carol"})
                Dim bob As New User With {.User_Name = "bob", .User_Password = "b"}
                bob.User_SecurityRestrictions.Allow_usersModify = False : bob.User_SecurityRestrictions.Allow_usersDelete = False
                UserManagement.AddUser(bob)
                Dim main = Session("bob")
                UsersFolder(main, "carol")
                Assert.Equal({"frmSecurityDialog"}, Answering(Sub() main.Item_Delete()))
                Assert.Equal({"frmSecurityDialog"}, Answering(Sub() main.mnuChangeSecurityRestrictions.PerformClick()))
                Assert.NotNull(UserManagement.GetUser("carol"))
                ' Another's account opens read-only.
                Answering(Sub() main.Item_Open())
                Dim user = Part(main, "tbMain").SelectedTab.Controls(0)
                Answering(Sub() WaitFor(Function() Part(user, "txtFirst").Text = "Carol"))
                Assert.False(Part(user, "pnlUserInformation").Enabled)
                Assert.False(Part(user, "btnPassword").Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub RestrictedUser_IsRefusedChangesToUsers()
        OwnProcess.Run(GetType(ClientAdminTests), "RestrictedUserRefusedChanges")
    End Sub

    Private Shared Sub OwnAccountEdited()
        Job(Sub()
                Dim bob As New User With {.User_Name = "bob", .User_Password = "b", .User_FirstName = "Bob"}
                bob.User_SecurityRestrictions.Allow_usersModify = False
                UserManagement.AddUser(bob)
                Dim main = Session("bob")
                UsersFolder(main, "bob")
                Answering(Sub() main.Item_Open())
                Dim user = Part(main, "tbMain").SelectedTab.Controls(0)
                Answering(Sub() WaitFor(Function() Part(user, "txtFirst").Text = "Bob" AndAlso Not Part(user, "btnOK").Enabled))
                Assert.True(Part(user, "pnlUserInformation").Enabled)
                ' Without the right to modify users, one's own account may still be changed.
                Part(user, "txtPhone").Text = "555-0101"
                Answering(Sub() Part(user, "btnOK").PerformClick())
                Assert.Equal("555-0101", UserManagement.GetUser("bob").User_PhoneNumber)
            End Sub)
    End Sub

    <Fact>
    Public Sub OwnAccount_IsEditedWithoutTheRightToModifyUsers()
        OwnProcess.Run(GetType(ClientAdminTests), "OwnAccountEdited")
    End Sub

    Private Shared Sub SessionRestrictionsShown()
        Job(Sub()
                Dim bob As New User With {.User_Name = "bob", .User_Password = "b"}
                bob.User_SecurityRestrictions.Allow_usersDelete = False
                UserManagement.AddUser(bob)
                Dim main = Session("bob")
                ' View Session Restrictions: the session's own, read-only.
                Assert.Equal({"frmRestrictions"}, Answering(Sub() main.mnuSecurityRestrictions.PerformClick(),
                                                             Sub(f As Form)
                                                                 Dim delete As CheckBox = Part(f, "chkUserDeleteUsers")
                                                                 Assert.False(delete.Checked)
                                                                 Assert.True(Part(f, "chkUserAddUsers").Checked)
                                                                 Assert.False(Part(f, "btnOK").Visible)
                                                                 GetType(CheckBox).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(delete, {EventArgs.Empty})
                                                                 Assert.False(delete.Checked)
                                                                 Part(f, "btnCancel").PerformClick()
                                                             End Sub))
                Assert.False(Invoke(CurrentSession, "CurrentUser").User_SecurityRestrictions.Allow_usersDelete)
            End Sub)
    End Sub

    <Fact>
    Public Sub SessionRestrictions_AreShownReadOnly()
        OwnProcess.Run(GetType(ClientAdminTests), "SessionRestrictionsShown")
    End Sub

    Private Shared Sub ProfileAppliedToNewUser()
        Job(Sub()
                Dim main = Session("admin")
                Dim shown As Boolean
                ' Settings: the technicians' profile loses deleting users and managing archives.
                Assert.Equal({"frmSettings", "frmUserProfiles"}, Answering(Sub() main.mnuSettings.PerformClick(),
                    Sub(f As Form)
                        If f.GetType.Name = "frmSettings" AndAlso Part(f, "lstUserType").SelectedIndex = 0 Then
                            Part(f, "lstUserType").SelectedIndex = 2
                            f.BeginInvoke(New MethodInvoker(Sub()
                                                                Press(f, "User Profiles...")
                                                                Press(f, "OK")
                                                            End Sub))
                        ElseIf f.GetType.Name = "frmUserProfiles" Then
                            Part(f, "chkUserDeleteUsers").Checked = False
                            shown = Part(f, "chkManageArchives").Checked
                            Part(f, "chkManageArchives").Checked = False
                            Part(f, "btnOK").PerformClick()
                        End If
                    End Sub).Distinct)
                Assert.True(shown)
                File.Delete(Path.Combine(Application.StartupPath, "Configuration Settings.xml"))
                ' A new technician takes that profile.
                Part(Part(main, "pnlFenraNor"), "chkUserTechnician").Checked = True
                Answering(Sub() main.User_Add())
                Dim user = Part(main, "tbMain").SelectedTab.Controls(0)
                Part(user, "txtUsername").Text = "tina"
                Answering(Sub() Part(user, "btnOK").PerformClick())
                Assert.False(UserManagement.GetUser("tina").User_SecurityRestrictions.Allow_usersDelete)
                Assert.True(UserManagement.GetUser("tina").User_SecurityRestrictions.Allow_usersAdd)
                Assert.False(UserManagement.GetUser("tina").User_SecurityRestrictions.Allow_manageArchives)
            End Sub)
    End Sub

    <Fact>
    Public Sub UserProfile_IsTakenByANewUser()
        OwnProcess.Run(GetType(ClientAdminTests), "ProfileAppliedToNewUser")
    End Sub

    ''' <summary>Waits on the test's window thread until Done holds (15 s at most).</summary>
    Private Shared Sub WaitFor(ByVal Done As Func(Of Boolean))
        Dim Until As Date = Now.AddSeconds(15)
        While Not Done() AndAlso Now < Until
            Application.DoEvents() : Threading.Thread.Sleep(50)
        End While
        Assert.True(Done())
    End Sub

    ''' <summary>The session's push connection to the Server, as log-on opens it; returns the GUID the Server gave it.</summary>
    Private Shared Function ConnectSession() As String
        Dim tcp = Client.CreateInstance("FenraNor.DataTrack.Components.TCPConnection")
        ClientType(CurrentSession).GetProperty("CurrentClient").SetValue(Nothing, tcp, Nothing)
        tcp.Connect("127.0.0.1", modOrganization.Collection.Settings_AuxiliarTCPipPort)
        WaitFor(Function() Invoke(CurrentSession, "ConnectedTCP"))
        Return Invoke("FenraNor.DataTrack.Settings.ModSettings", "ClientProperties").Client_GUID
    End Function

    ''' <summary>Reads another client's push connection until Wanted arrives.</summary>
    Private Shared Function ReadUntil(ByVal Other As Net.Sockets.TcpClient, ByVal Wanted As String) As String
        Dim read As String = "", buffer(1023) As Byte
        Other.ReceiveTimeout = 15000
        Do Until read.Contains(Wanted)
            read &= Text.Encoding.ASCII.GetString(buffer, 0, Other.GetStream.Read(buffer, 0, 1024))
        Loop
        Return read
    End Function

    Private Shared Sub MessageRelayed()
        Job(Sub()
                Dim main = Session("admin")
                Dim guidA As String = ConnectSession()
                ' Another desktop client, signed on as staff on DESK-B.
                Dim other As New Net.Sockets.TcpClient("127.0.0.1", modOrganization.Collection.Settings_AuxiliarTCPipPort)
                Dim guidB As String = ReadUntil(other, "ClientGUID|").Split("|"c)(1)
                Dim b As New ClientProperties With {.Client_GUID = guidB, .Client_Name = "DESK-B"}
                Call New FenraNor.DataTrack.Server.ServerComponent().Server_CreateClient("staff", dtFunctions.GetSerializedClass(b, GetType(ClientProperties)))

                ' Connected clients: pick DESK-B, send it a message.
                Dim manager As Form = Client.CreateInstance("FenraNor.frmClientManager")
                manager.Show()
                Dim list As ListView = Part(manager, "lstClients")
                WaitFor(Function() list.Items.Count = 2)
                list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = guidB).Selected = True
                Assert.Equal({"frmMessage"}, Answering(Sub() Part(manager, "btnMessage").PerformClick(),
                                                       Sub(f As Object)
                                                           f.txtMessage.Text = "Printer fixed"
                                                           f.btnSend.PerformClick()
                                                       End Sub))
                Assert.Contains("Message|" & guidA & "|" & guidB & "|" & dtFunctions.EncodeString("Printer fixed") & "|admin|staff", ReadUntil(other, "|admin|staff"))

                ' DESK-B answers: the message window opens here.
                Dim reply As Byte() = Text.Encoding.ASCII.GetBytes("Message|" & guidB & "|" & guidA & "|" & dtFunctions.EncodeString("Thanks") & "|staff|admin")
                other.GetStream.Write(reply, 0, reply.Length)
                WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name = "frmMessage" AndAlso f.Text.StartsWith("Message from staff")))
                Dim shown As Object = Application.OpenForms.Cast(Of Form).First(Function(f) f.GetType.Name = "frmMessage")
                Assert.Equal("Thanks", shown.txtMessage.Text)
                CType(shown, Form).Controls.OfType(Of Button).First(Function(x) x.Text = "Close").PerformClick()
                WaitFor(Function() shown.IsDisposed)
            End Sub)
    End Sub

    <Fact>
    Public Sub Message_IsRelayedBetweenTwoClients()
        OwnProcess.Run(GetType(ClientAdminTests), "MessageRelayed")
    End Sub

    Private Shared Sub IdentificationSaved()
        Job(Sub()
                Dim main = Session("admin")
                ClientType("FenraNor.DataTrack.Settings.ModSettings").GetProperty("FirstRun").SetValue(Nothing, False, Nothing)
                Dim guid As String = ConnectSession()
                Dim f As Form = Client.CreateInstance("FenraNor.frmIdentification")
                f.Show()
                Part(f, "txtCompanyName").Text = "Acme Works"
                Part(f, "txtName").Text = "DESK-A"
                Part(f, "btnOK").PerformClick()
                Dim server As New FenraNor.DataTrack.Server.ServerComponent
                WaitFor(Function() server.Server_GetClientInformation(guid).Contains("<Client_Name>DESK-A</Client_Name>"))
                ' Client properties, as another client opens them, show the new name.
                Dim props As Form = Client.CreateInstance("FenraNor.frmClientProperties", False, BindingFlags.Default, Nothing, {guid}, Nothing, Nothing)
                props.Show()
                Assert.Equal("DESK-A Properties", props.Text)
                File.Delete(Path.Combine(Application.StartupPath, "Configuration Settings.xml"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Identification_IsSavedOnTheServer()
        OwnProcess.Run(GetType(ClientAdminTests), "IdentificationSaved")
    End Sub

    Private Shared Sub FolderPropertiesShown()
        Job(Sub()
                Dim folder As Folder = FolderManagement.Locate("\Work Orders\Incoming Work Orders", modOrganization.Collection.Folders.Folders)
                folder.FolderIsRestricted = True
                folder.FolderPermissionEntries.Add(New FolderPermissionEntry With {.User = "admin", .Modify = False, .Delete = False})
                folder.FolderPermissionEntries.Add(New FolderPermissionEntry With {.User = "bob", .Write = False, .Modify = False, .Delete = False, .ListContents = False})
                Dim main = Session("admin")
                main.SetCurrentDirectory("\Work Orders\Incoming Work Orders")
                Dim warning = Part(Part(main, "pnlFenraNor"), "pnlWarning")
                WaitFor(Function() Part(warning, "lblFolderPermissions").Text = "Read, List, and Write Permission Granted")
                ' The side panel's security link opens the folder's properties and permissions.
                Dim shown As New List(Of String)
                Assert.Equal({"frmFolderProperties"}, Answering(Sub() warning.GetType.GetMethod("lblFolderSecurityProperties2_LinkClicked", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(warning, {Nothing}),
                                                                Sub(f As Object)
                                                                    WaitFor(Function() Part(f, "lstPermissions").Items.Count = 2)
                                                                    shown.Add(Part(f, "txtFolderType").Text)
                                                                    For Each i In Part(f, "lstPermissions").Items : shown.Add(i.Text) : Next
                                                                    shown.Add(Part(f, "chkWrite").Checked & "," & Part(f, "chkModify").Checked)
                                                                    f.Close()
                                                                End Sub))
                Assert.Equal({"File Folder", "admin|Read, List, and Write Permission Granted", "bob|Read Permission Granted", "True,False"}, shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub FolderProperties_ShowItsPermissions()
        OwnProcess.Run(GetType(ClientAdminTests), "FolderPropertiesShown")
    End Sub

    Private Shared Other As Net.Sockets.TcpClient

    ''' <summary>Another desktop client on the push channel, signed on as staff on DESK-B; returns its GUID.</summary>
    Private Shared Function OtherClient() As String
        Other = New Net.Sockets.TcpClient("127.0.0.1", modOrganization.Collection.Settings_AuxiliarTCPipPort)
        Dim b As New ClientProperties With {.Client_GUID = ReadUntil(Other, "ClientGUID|").Split("|"c)(1), .Client_Name = "DESK-B", .Client_CompanyName = "Acme Works"}
        Call New FenraNor.DataTrack.Server.ServerComponent().Server_CreateClient("staff", dtFunctions.GetSerializedClass(b, GetType(ClientProperties)))
        Return b.Client_GUID
    End Function

    Private Shared Sub ClientPropertiesShown()
        Job(Sub()
                Dim main = Session("admin")
                ConnectSession()
                Dim guidB As String = OtherClient()
                Dim manager As Form = Client.CreateInstance("FenraNor.frmClientManager")
                manager.Show()
                Dim list As ListView = Part(manager, "lstClients")
                WaitFor(Function() list.Items.Count = 2)
                list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = guidB).Selected = True
                Part(manager, "btnProperties").PerformClick()
                WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType.Name = "frmClientProperties"))
                Dim props As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.GetType.Name = "frmClientProperties")
                Assert.Equal("DESK-B Properties", props.Text)
                Assert.Equal("Acme Works", Part(props, "lstProperties").Items(1).SubItems(1).Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClientProperties_OfAnotherClient()
        OwnProcess.Run(GetType(ClientAdminTests), "ClientPropertiesShown")
    End Sub

    Private Shared Sub NotificationShown()
        Job(Sub()
                Dim main = Session("admin")
                Invoke("FenraNor.DataTrack.Settings.ModSettings", "ClientProperties").Client_EnableClientNotification = True
                ConnectSession()
                ' Another client logs on: a balloon tells of it; a click on it shows that client's properties.
                OtherClient()
                Dim balloon As Form = Nothing
                WaitFor(Function()
                            balloon = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "BalloonWindow" AndAlso f.Text = "From: DESK-B")
                            Return balloon IsNot Nothing AndAlso balloon.Visible
                        End Function)
                Dim shown As String = Nothing
                Assert.Equal({"frmClientProperties"}, Answering(Sub()
                                                                    Process.Start("xdotool", "mousemove " & (balloon.Left + 40) & " " & (balloon.Top + 20) & " click 1").WaitForExit()
                                                                    WaitFor(Function() shown IsNot Nothing)
                                                                End Sub,
                                                                Sub(f As Form)
                                                                    shown = f.Text : f.Close()
                                                                End Sub))
                Assert.Equal("DESK-B Properties", shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub Notification_OfAClientsLogOn_OpensItsProperties()
        OwnProcess.Run(GetType(ClientAdminTests), "NotificationShown")
    End Sub

    Private Shared Sub ServerMessageShown()
        Job(Sub()
                Dim main = Session("admin")
                Dim guid As String = ConnectSession()
                ' The Server's operator sends this client a message (the Server's list of clients fills SelectedClients).
                ServerWindow.BeginInvoke(New MethodInvoker(Sub()
                                                               Dim f As New frmServerMessage
                                                               f.SelectedClients.Add(guid) : f.txtMessage.Text = "Closing at six"
                                                               AddHandler f.Shown, Sub() f.btnSend.PerformClick()
                                                               f.ShowDialog()
                                                           End Sub))
                Dim shown As String = Nothing
                Assert.Equal({"frmNote"}, Answering(Sub() WaitFor(Function() shown IsNot Nothing),
                                                    Sub(f As Form)
                                                        shown = f.Text & ": " & Part(f, "txtNote").Text : f.Close()
                                                    End Sub))
                Assert.Equal("Server Notification: Closing at six", shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub ServerMessage_IsShownAsANote()
        OwnProcess.Run(GetType(ClientAdminTests), "ServerMessageShown")
    End Sub

    Private Shared Sub DisconnectedByTheServer()
        Job(Sub()
                Dim main As Form = Session("admin")
                Dim guid As String = ConnectSession()
                Dim login As Form = Client.CreateInstance("FenraNor.frmLogin")
                ClientType("FenraNor.DataTrack.Forms.modForms").GetProperty("frmLogin").SetValue(Nothing, login, Nothing)
                ' View Connected Clients, Disconnect: the Server sends the command on the client's push channel.
                ServerWindow.Invoke(New MethodInvoker(Sub() ServerWindow.TCPServer.Clients(guid).Send("Disconnect|System Disconnected")))
                Answering(Sub() WaitFor(Function() login.Visible AndAlso Not main.Visible))
            End Sub)
    End Sub

    <Fact>
    Public Sub DisconnectByTheServer_ShowsTheLogOnWindow()
        OwnProcess.Run(GetType(ClientAdminTests), "DisconnectedByTheServer")
    End Sub

    Private Shared Sub WebClientLaunched()
        Job(Sub()
                Dim main = Session("admin")
                ClientType(CurrentSession).GetProperty("CurrentHost").SetValue(Nothing, "127.0.0.1", Nothing)
                ' There is no browser here. Mono first looks up the address it is handed as a program on PATH:
                ' a program standing at exactly http://127.0.0.1:<Web Client port>/Home.aspx notes its start.
                Dim bin As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)).FullName
                Dim page As String = bin & "/http:/127.0.0.1:" & modOrganization.Collection.Settings_WebClientTCPipPort & "/Home.aspx"
                Directory.CreateDirectory(Path.GetDirectoryName(page))
                File.WriteAllText(page, "#!/bin/sh" & vbLf & "touch """ & bin & "/opened""" & vbLf)
                Process.Start("chmod", "+x """ & page & """").WaitForExit()
                Environment.SetEnvironmentVariable("PATH", bin & ":" & Environment.GetEnvironmentVariable("PATH"))
                Part(main, "mnuWebClient").PerformClick()
                WaitFor(Function() File.Exists(Path.Combine(bin, "opened")))
            End Sub)
    End Sub

    <Fact>
    Public Sub WebClient_IsLaunchedAtItsHomePage()
        OwnProcess.Run(GetType(ClientAdminTests), "WebClientLaunched")
    End Sub

End Class
