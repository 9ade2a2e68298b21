Imports System.IO
Imports System.Reflection
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Server
Imports Xunit

''' <summary>
''' The Desktop Client's search, archives and recycle bin, each job in a process of its own:
''' the real ServerComponent on a loopback port, the client's main window logged on to it as its log-on
''' window leaves it, the job driven through the client's own links, menus and dialogs.
''' </summary>
<Collection("Server")>
Public Class ClientSearchTests

    Private Shared Client As [Assembly]
    Private Shared Main As Object

    Private Shared Function ClientType(ByVal Name As String) As Type
        Return Client.GetType("FenraNor." & Name, True)
    End Function

    Private Shared Function Shared_(ByVal TypeName As String, ByVal Name As String) As Object
        Return ClientType(TypeName).GetProperty(Name, BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Nothing, Nothing)
    End Function

    Private Shared Sub SetShared(ByVal TypeName As String, ByVal Name As String, ByVal Value As Object)
        ClientType(TypeName).GetProperty(Name, BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic).SetValue(Nothing, Value, Nothing)
    End Sub

    ''' <summary>A new organization with user "ann" and two work orders in \Work Orders, served on a free port;
    ''' the client's main window logged on as ann, showing \Work Orders.</summary>
    Private Shared Sub LogOn()
        modOrganization.Collection = modOrganization.Load(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dt"))
        modOrganization.Collection.Settings_ArchiveFolder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)).FullName
        Dim ann As New User
        ann.User_Name = "ann" : ann.User_Password = "pw" : ann.User_Type = TheUserType.Administrator
        UserManagement.AddUser(ann)
        ' The Server's window keeps its log: it stands as when the Server runs.
        DataTrack.Forms.modForms.frmMain = Activator.CreateInstance(GetType(ServerComponent).Assembly.GetType("FenraNor.frmMain"))
        Dim Handle As IntPtr = DataTrack.Forms.modForms.frmMain.Handle
        Dim Server As New ServerComponent
        For Each Summary As String In New String() {"Printer jammed", "Broken chair"}
            Dim wo As New WorkOrder
            wo.WoSummary = Summary
            Server.WorkOrder_Add("ann", "pw", dtFunctions.GetSerializedClass(wo, GetType(WorkOrder)), "\Work Orders", "")
        Next

        Dim Port As Integer = WebClientTests.FreePort()
        Runtime.Remoting.Channels.ChannelServices.RegisterChannel(New Runtime.Remoting.Channels.Http.HttpServerChannel("ClientSearchTests", Port), False)
        Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(ServerComponent), "DataTrack.soap", Runtime.Remoting.WellKnownObjectMode.SingleCall)

        Client = [Assembly].Load("FenraNor DataTrack Desktop Client 2003")
        ' The trial starts as the client's Main starts it; the settings are a returning user's.
        Dim Registration As Type = ClientType("DataTrack.Registration.Registration")
        If Registration.InvokeMember("GetFirstRun", BindingFlags.InvokeMethod Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, Nothing, Nothing) Then
            Registration.InvokeMember("SetFirstRun", BindingFlags.InvokeMethod Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, Nothing, New Object() {False})
            Registration.InvokeMember("SetRegistrationDate", BindingFlags.InvokeMethod Or BindingFlags.Static Or BindingFlags.NonPublic Or BindingFlags.Public, Nothing, Nothing, Nothing)
        End If
        SetShared("DataTrack.Settings.ModSettings", "FirstRun", False)
        SetShared("DataTrack.Settings.ModSettings", "EnableTips", False)
        Answerer.Start()
        Handlers.Clear() : Handled.Clear() : Pending.Clear()
        Dim Service As Object = Activator.CreateInstance(ClientType("DataTrack.Components.Services.ServerComponentService"))
        Service.Url = "http://127.0.0.1:" & Port & "/DataTrack.soap"
        SetShared("DataTrack.RemoteAccess.Service.modService", "Service", Service)
        SetShared("DataTrack.Management.CurrentSession.modCurrentSession", "CurrentUser", dtFunctions.GetDeserializedClass(Server.User_GetUser("ann", "pw"), GetType(User)))
        Main = Activator.CreateInstance(ClientType("frmMain"))
        SetShared("DataTrack.Forms.modForms", "frmMain", Main)
        Main.Show()
        Application.DoEvents()
        Main.GetInitialSystem()
        WaitFor(Function() List.Items.Count > 0)
        Main.SetCurrentDirectory("\Work Orders")
        WaitFor(Function() List.Items.Count >= 2)
    End Sub

    ''' <summary>Pumps messages until the condition holds (at most 20 s).</summary>
    Private Shared Sub WaitFor(ByVal Condition As Func(Of Boolean))
        Dim Until As Date = Now.AddSeconds(20)
        Do Until Condition() OrElse Now > Until
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop
        Assert.True(Condition(), "timed out; listed: " & Listed())
    End Sub

    ''' <summary>What to do in each window the job opens, by its class name (a message box: "MessageBoxForm"),
    ''' in turn; a message box nothing waits for gets OK.</summary>
    Private Shared Handlers As New List(Of KeyValuePair(Of String, Action(Of Form)))
    Private Shared Handled As New HashSet(Of Form)
    Private Shared WithEvents Answerer As New Timer With {.Interval = 250}

    Private Shared Sub Answer(ByVal FormName As String, ByVal Action As Action(Of Form))
        Handlers.Add(New KeyValuePair(Of String, Action(Of Form))(FormName, Action))
    End Sub

    ''' <summary>Steps that wait for the window's own work: each runs once its condition holds.</summary>
    Private Shared Pending As New List(Of KeyValuePair(Of Func(Of Boolean), Action))

    Private Shared Sub When_(ByVal Condition As Func(Of Boolean), ByVal Action As Action)
        Pending.Add(New KeyValuePair(Of Func(Of Boolean), Action)(Condition, Action))
    End Sub

    Private Shared Sub OnAnswererTick() Handles Answerer.Tick
        For Each w In Pending.ToArray
            If w.Key.Invoke() Then Pending.Remove(w) : DirectCast(Main, Form).BeginInvoke(w.Value)
        Next
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If Not f.Visible OrElse Handled.Contains(f) Then Continue For
            Dim h = Handlers.FirstOrDefault(Function(x) x.Key = f.GetType.Name)
            If h.Value IsNot Nothing Then
                Handled.Add(f) : Handlers.Remove(h)
                ' Run from the message loop, not inside the tick: a dialog it opens then still gets its answer.
                f.BeginInvoke(New MethodInvoker(Sub() h.Value.Invoke(f)))
            ElseIf f.GetType.Name = "MessageBoxForm" Then
                Handled.Add(f)
                Press(f, "OK")
            End If
        Next
    End Sub

    ''' <summary>Clicks the button of that caption.</summary>
    Private Shared Sub Press(ByVal f As Control, ByVal Caption As String)
        Buttons(f).First(Function(x) x.Visible AndAlso x.Text.Replace("&", "").Trim = Caption).PerformClick()
    End Sub

    Private Shared Function Buttons(ByVal Parent As Control) As IEnumerable(Of Button)
        Dim All As New List(Of Button)
        For Each c As Control In Parent.Controls
            If TypeOf c Is Button Then All.Add(c)
            All.AddRange(Buttons(c))
        Next
        Return All
    End Function

    ''' <summary>A member of the client's by a dotted path (its controls are Friend, out of late binding's reach).</summary>
    Private Shared Function M(ByVal Of_ As Object, ByVal Path As String) As Object
        For Each Name As String In Path.Split("."c)
            Dim p As PropertyInfo = Of_.GetType().GetProperty(Name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic)
            Of_ = If(p IsNot Nothing, p.GetValue(Of_, Nothing), Of_.GetType().GetField(Name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(Of_))
        Next
        Return Of_
    End Function

    ''' <summary>The main window's item list.</summary>
    Private Shared Function List() As ListView
        Return M(Main, "ctrlMain.lstMain")
    End Function

    Private Shared Function Listed() As String
        Return String.Join("|", List.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Function

    ''' <summary>Runs a job; the process ends with it (the client's worker threads would keep it open).</summary>
    Private Shared Sub Job(ByVal Body As Action)
        Try
            Body()
            ' The tray icon goes with the window, as on log-off; left to its finalizer it fails after the display has gone.
            M(Main, "notificationIcon").Dispose()
            Environment.Exit(0)
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            Environment.Exit(1)
        End Try
    End Sub

    Private Shared Sub SearchJob()
        Job(Sub()
                LogOn()
                M(Main, "mnuSearch").PerformClick()
                Dim pnl As Object = M(Main, "pnlFenraNor")
                M(pnl, "txtDirectory").Text = "\Work Orders"
                M(pnl, "pnlSearchPanel.txtWoCriteria").Text = "printer"
                ' Enter in the criteria box runs the search.
                pnl.OnKeyPressed(M(pnl, "pnlSearchPanel.txtWoCriteria"), New KeyPressEventArgs(ChrW(Keys.Enter)))
                WaitFor(Function() pnl.GetSearchThread Is Nothing AndAlso Main.CurrentFolderHeader.Folder_Path = "\Search Results")
                Assert.Equal("Printer jammed", Listed())
            End Sub)
    End Sub

    ''' <summary>A work order filed in \Work Orders through the Server, as another client's New files it.</summary>
    Private Shared Sub AddWorkOrder(ByVal Summary As String, ByVal Status As TheWorkOrderStatus, ByVal Priority As TheWorkOrderPriority, ByVal Approved As Boolean, ByVal Assigned As Date, Optional ByVal Requester As String = "")
        Dim wo As New WorkOrder With {.WoSummary = Summary, .WoStatus = Status, .WoPriority = Priority, .WoApproved = Approved, .WoRequester = Requester}
        wo.WoDateAssigned = FormatDateTime(Assigned, DateFormat.ShortDate)
        Call New ServerComponent().WorkOrder_Add("ann", "pw", dtFunctions.GetSerializedClass(wo, GetType(WorkOrder)), "\Work Orders", "")
    End Sub

    ''' <summary>The mouse on a control: a link's button up, a search section's caption down.</summary>
    Private Shared Sub Mouse(ByVal Control As Control, ByVal Handler As String)
        GetType(Control).GetMethod(Handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Control, New Object() {New MouseEventArgs(MouseButtons.Left, 1, 4, 4, 0)})
    End Sub

    ''' <summary>Runs the search pane's search by its link and waits for the results.</summary>
    Private Shared Sub RunSearch(ByVal pnl As Object)
        Mouse(M(pnl, "lblSearch"), "OnMouseUp")
        WaitFor(Function() pnl.GetSearchThread Is Nothing AndAlso Main.CurrentFolderHeader.Folder_Path = "\Search Results")
    End Sub

    Private Shared Sub SearchFiltersJob()
        Job(Sub()
                LogOn()
                ' Each lamp but the first fails one filter only.
                AddWorkOrder("Lamp fits", TheWorkOrderStatus.Pending, TheWorkOrderPriority.Low, True, Now)
                AddWorkOrder("Lamp started", TheWorkOrderStatus.Started, TheWorkOrderPriority.Low, True, Now)
                AddWorkOrder("Lamp medium", TheWorkOrderStatus.Pending, TheWorkOrderPriority.Medium, True, Now)
                AddWorkOrder("Lamp unapproved", TheWorkOrderStatus.Pending, TheWorkOrderPriority.Low, False, Now)
                AddWorkOrder("Lamp old", TheWorkOrderStatus.Pending, TheWorkOrderPriority.Low, True, Now.AddDays(-60))
                M(Main, "mnuSearch").PerformClick()
                Dim pnl As Object = M(Main, "pnlFenraNor")
                Dim s As Object = M(pnl, "pnlSearchPanel")
                M(s, "txtWoCriteria").Text = "lamp"
                ' The user opens the folded sections by their captions and picks the filters.
                Mouse(M(s, "pnlWoSearch2"), "OnMouseDown")
                Mouse(M(s, "pnlWoSearch3"), "OnMouseDown")
                M(s, "lstWoStatus").SelectedItem = "Pending"
                M(s, "lstWoPriority").SelectedItem = "Low"
                M(s, "lstWoApproved").SelectedItem = "Yes"
                M(s, "lstWoDate").SelectedItem = "Date Assigned"
                M(s, "chkPastMonth").Checked = True
                RunSearch(pnl)
                Assert.Equal("Lamp fits", Listed())
                ' A chosen range of dates.
                M(s, "chkSpecify").Checked = True
                M(s, "txtWoDates").Text = FormatDateTime(Now.AddDays(-70), DateFormat.ShortDate) & " to " & FormatDateTime(Now.AddDays(-50), DateFormat.ShortDate)
                RunSearch(pnl)
                Assert.Equal("Lamp old", Listed())
            End Sub)
    End Sub

    Private Shared Sub SearchFavoriteJob()
        Job(Sub()
                LogOn()
                AddWorkOrder("Lamp pending", TheWorkOrderStatus.Pending, TheWorkOrderPriority.Low, True, Now)
                M(Main, "mnuSearch").PerformClick()
                Dim pnl As Object = M(Main, "pnlFenraNor")
                M(pnl, "pnlSearchPanel.txtWoCriteria").Text = "lamp"
                ' Saved as a favorite with the advanced options folded (status and priority All), then reopened.
                Answer("frmFavoriteSearchAddEdit", Sub(f)
                                                       Dim Tree As TreeView = M(f, "lstFavorites")
                                                       Tree.SelectedNode = Tree.Nodes(0)
                                                       Press(f, "OK")
                                                   End Sub)
                M(Main, "mnuFavorites").PerformDropDown()
                M(Main, "mnuAddFavorite").PerformClick()
                Dim Items As IEnumerable(Of Object) = CType(M(Main, "mnuFavorites").Items, IEnumerable).Cast(Of Object)
                Items.Last(Function(i) CStr(i.Caption) = "Search: New Search Favorite").PerformClick()
                Mouse(M(pnl, "pnlSearchPanel.pnlWoSearch2"), "OnMouseDown")
                RunSearch(pnl)
                Assert.Equal("Lamp pending", Listed())
            End Sub)
    End Sub

    Private Shared Sub SearchOtherFoldersJob()
        Job(Sub()
                LogOn()
                Dim bob As New User With {.User_Name = "bob", .User_Password = "pw", .User_Type = TheUserType.Technician}
                UserManagement.AddUser(bob)
                Call New ServerComponent().Archive_Create("Old jobs", "", TheArchiveType.Archive_WorkOrder, "")
                Select_(List, "Printer jammed")
                Call New ServerComponent().WorkOrder_Delete("ann", "pw", CInt(List.SelectedItems(0).SubItems(1).Text), "")
                M(Main, "mnuSearch").PerformClick()
                Dim pnl As Object = M(Main, "pnlFenraNor")
                Dim s As Object = M(pnl, "pnlSearchPanel")
                ' The folder to search in, browsed for: the users.
                Answer("frmBrowseForFolder", Sub(f)
                                                 Dim Tree As TreeView = M(f, "tvFolders")
                                                 Tree.SelectedNode = Tree.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Users")
                                                 Press(f, "OK")
                                             End Sub)
                M(pnl, "btnBrowseDirectories").PerformClick()
                Assert.Equal("\Users", M(pnl, "txtDirectory").Text)
                M(s, "txtUserCriteria").Text = "bob"
                RunSearch(pnl)
                Assert.Equal("bob", Listed())
                ' The user type filter; Clear sets it back to all users.
                M(s, "txtUserCriteria").Text = ""
                M(s, "lstUserType").SelectedItem = "Administrators"
                RunSearch(pnl)
                Assert.Equal("ann", Listed())
                Mouse(M(pnl, "lblClear"), "OnMouseUp")
                RunSearch(pnl)
                Assert.Equal("ann|bob", Listed())

                M(pnl, "txtDirectory").Text = "\Recycle Bin"
                M(s, "txtRecycleBinCriteria").Text = "printer"
                RunSearch(pnl)
                Assert.Equal("Printer jammed", Listed())

                M(pnl, "txtDirectory").Text = "\Archives"
                M(s, "txtArchiveCriteria").Text = "old"
                WaitFor(Function() Directory.GetFiles(modOrganization.Collection.Settings_ArchiveFolder, "*.dta").Length = 1)
                RunSearch(pnl)
                Assert.Equal("Old jobs.dta", Listed())
            End Sub)
    End Sub

    ''' <summary>A user's pause after selecting: the selection's summary request (which cancels the calls in flight) goes first.</summary>
    Private Shared Sub Pause()
        Dim Until As Date = Now.AddSeconds(1)
        WaitFor(Function() Now > Until)
    End Sub

    Private Shared Sub JobHistoryJob()
        Job(Sub()
                LogOn()
                UserManagement.AddUser(New User With {.User_Name = "bob", .User_Password = "pw", .User_Type = TheUserType.Technician})
                AddWorkOrder("Desk recent", TheWorkOrderStatus.Pending, TheWorkOrderPriority.Low, False, Now, "ann")
                AddWorkOrder("Desk old", TheWorkOrderStatus.Pending, TheWorkOrderPriority.Low, False, Now.AddDays(-60), "ann")
                AddWorkOrder("Desk of bob", TheWorkOrderStatus.Pending, TheWorkOrderPriority.Low, False, Now, "bob")
                Main.SetCurrentDirectory("\Users")
                WaitFor(Function() List.Items.Count = 2)
                Select_(List, "ann")
                Pause()
                Main.Item_Open()
                Dim Info As Object = Nothing
                WaitFor(Function()
                            Dim Tab As TabPage = M(Main, "tbMain").SelectedTab
                            If Tab.Controls.Count > 0 AndAlso Tab.Controls(0).GetType.Name = "ctrlUser" Then Info = M(Tab.Controls(0), "ctrlUserInfo")
                            Return Info IsNot Nothing
                        End Function)
                Dim History = Function() String.Join("|", DirectCast(M(Info, "lstWorkOrders"), ListView).Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(t) t))
                Dim Loaded = Function() Info.GetJobHistoryThread Is Nothing AndAlso Info.UserHistoryRetrieved
                ' The side link shows ann's job history: what she asked for, not bob's.
                Mouse(M(M(Main, "pnlFenraNor.lblViewUserJobHistory"), "picImage"), "OnClick")
                WaitFor(Loaded)
                Assert.Equal("Desk old|Desk recent", History())
                ' Filtered by the date assigned, in a range chosen in frmSearchDate.
                M(Info, "chkFilter").Checked = True
                WaitFor(Loaded)
                M(Info, "lstWoDate").SelectedItem = "Date Assigned"
                WaitFor(Loaded)
                Answer("frmSearchDate", Sub(f)
                                            M(f, "chkDate1").Checked = True : M(f, "lstDate1").Value = Now.AddDays(-70)
                                            M(f, "chkDate2").Checked = True : M(f, "lstDate2").Value = Now.AddDays(-50)
                                            Press(f, "OK")
                                        End Sub)
                M(Info, "btnDates").PerformClick()
                WaitFor(Loaded)
                Assert.Equal("Desk old", History())
                ' The filter stays for the next user opened.
                Main.SetCurrentDirectory("\Users")
                WaitFor(Function() List.Items.Count = 2)
                Select_(List, "bob")
                Pause()
                Main.Item_Open()
                WaitFor(Function() M(Main, "tbMain").SelectedTab.Text = "bob")
                Dim Bob As Object = M(M(Main, "tbMain").SelectedTab.Controls(0), "ctrlUserInfo")
                Assert.True(M(Bob, "chkFilter").Checked)
                Assert.Equal("Date Assigned", M(Bob, "lstWoDate").SelectedItem)
                Assert.Equal(M(Info, "txtWoDates").Text, M(Bob, "txtWoDates").Text)
            End Sub)
    End Sub

    ''' <summary>The item list's context menu opens (its Popup sets the menus from the selection).</summary>
    Private Shared Sub RightClick()
        Dim Menu As ContextMenu = M(Main, "MainContextMenu")
        GetType(ContextMenu).GetMethod("OnPopup", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Menu, New Object() {EventArgs.Empty})
    End Sub

    Private Shared Sub Select_(ByVal List As ListView, ByVal Text As String)
        For Each Item As ListViewItem In List.Items
            Item.Selected = (Item.Text = Text)
        Next
    End Sub

    Private Shared Sub ArchiveJob()
        Job(Sub()
                LogOn()
                ' A new archive with a password.
                Answer("frmArchiveAddEdit", Sub(f)
                                                M(f, "txtArchiveName").Text = "Old jobs"
                                                Answer("frmSetPassword", Sub(p)
                                                                             M(p, "txtPass1").Text = "secret" : M(p, "txtPass2").Text = "secret"
                                                                             Press(p, "OK")
                                                                         End Sub)
                                                M(f, "chkPassword").Checked = True
                                                Press(f, "Next >")
                                                When_(Function() M(f, "pnlStep2").Visible AndAlso M(f, "btnNext").Enabled,
                                                      Sub()
                                                          Press(f, "Next >")
                                                          Press(f, "Finish")
                                                      End Sub)
                                            End Sub)
                M(Main, "mnuNewArchive").PerformClick()
                WaitFor(Function() Handlers.Count = 0 AndAlso Pending.Count = 0 AndAlso Not Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType.Name = "frmArchiveAddEdit"))

                ' Send a work order to it.
                Select_(List, "Printer jammed")
                Answer("frmArchiveSendTo", Sub(f)
                                               When_(Function() M(f, "lstArchives").Items.Count = 1,
                                                     Sub()
                                                         M(f, "lstArchives").Items(0).Selected = True
                                                         Press(f, "Select")
                                                     End Sub)
                                           End Sub)
                RightClick()
                M(Main, "mnuSendToArchive").PerformClick()
                WaitFor(Function() Not Listed().Contains("Printer jammed"))

                ' Open the archive and extract the work order back to \Work Orders.
                Main.SetCurrentDirectory("\Archives")
                WaitFor(Function() List.Items.Count = 1)
                List.Items(0).Selected = True
                Main.Item_Open()
                Dim Details As Form = Nothing
                WaitFor(Function()
                            Details = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType.Name = "frmArchiveDetails")
                            Return Details IsNot Nothing AndAlso M(Details, "lstWorkOrders").Items.Count = 1
                        End Function)
                ' The user turns to the tab of the archive's work orders and selects the one.
                Dim Page As Control = M(Details, "lstWorkOrders").Parent
                Do Until TypeOf Page Is TabPage : Page = Page.Parent : Loop
                M(Details, "TabControl1").SelectedTab = Page
                WaitFor(Function()
                            M(Details, "lstWorkOrders").Items(0).Selected = True
                            Return M(Details, "btnExtract").Enabled
                        End Function)
                Answer("frmBrowseForFolder", Sub(f) Press(f, "OK"))
                M(Details, "btnExtract").PerformClick()
                WaitFor(Function() M(Details, "lstWorkOrders").Items.Count = 0)
                Main.SetCurrentDirectory("\Work Orders")
                WaitFor(Function() Listed().Contains("Printer jammed"))
            End Sub)
    End Sub

    Private Shared Sub RecycleBinJob()
        Job(Sub()
                LogOn()
                Select_(List, "Printer jammed")
                Call New ServerComponent().WorkOrder_Delete("ann", "pw", CInt(List.SelectedItems(0).SubItems(1).Text), "")
                Main.SetCurrentDirectory("\Recycle Bin")
                WaitFor(Function() Listed() = "Printer jammed")
                List.Items(0).Selected = True
                RightClick()
                Answer("MessageBoxForm", Sub(f) Press(f, "Yes"))
                Main.RecycleBin_Restore()
                WaitFor(Function() List.Items.Count = 0)
                Main.SetCurrentDirectory("\Work Orders")
                WaitFor(Function() Listed().Contains("Printer jammed"))
            End Sub)
    End Sub

    ''' <summary>The window of that class, once it shows.</summary>
    Private Shared Function Opened(ByVal Name As String) As Form
        Dim f As Form = Nothing
        WaitFor(Function()
                    f = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType.Name = Name AndAlso x.Visible)
                    Return f IsNot Nothing
                End Function)
        Return f
    End Function

    ''' <summary>Clicks a link of the side panel once it can be clicked: enabled (after the last selection)
    ''' and its pane the one on top.</summary>
    Private Shared Sub ClickLink(ByVal Name As String)
        Dim Side As Control = M(Main, "pnlFenraNor"), Link As Control = M(Side, Name), Pane As Control = Link
        Do Until Pane.Parent Is Side : Pane = Pane.Parent : Loop
        WaitFor(Function() Link.Enabled AndAlso Side.GetChildAtPoint(Side.PointToClient(Link.PointToScreen(Point.Empty))) Is Pane)
        GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(M(Link, "picImage"), New Object() {EventArgs.Empty})
    End Sub

    Private Shared Sub ArchivedWorkOrderJob()
        Job(Sub()
                LogOn()
                Select_(List, "Printer jammed")
                Dim Id As Integer = CInt(List.SelectedItems(0).SubItems(1).Text)
                Dim Server As New ServerComponent
                Server.Archive_Create("Old jobs", "", TheArchiveType.Archive_WorkOrder, "")
                Server.Archive_Archive("ann", "pw", "Old jobs.dta", Id)
                Main.SetCurrentDirectory("\Archives")
                WaitFor(Function() List.Items.Count = 1)
                List.Items(0).Selected = True
                ClickLink("lblArchiveOpen")
                Dim Details As Form = Opened("frmArchiveDetails")
                Dim WorkOrders As ListView = M(Details, "lstWorkOrders")
                WaitFor(Function() WorkOrders.Items.Count = 1)
                M(Details, "TabControl1").SelectedIndex = 1
                WaitFor(Function()
                            WorkOrders.Items(0).Selected = True
                            Return M(Details, "btnDetails").Enabled
                        End Function)
                ' Its buttons are on their page, in reach.
                Dim Page As Control = M(Details, "tbAdvanced"), Delete As Control = M(Details, "btnDelete")
                Assert.True(Page.RectangleToScreen(Page.ClientRectangle).Contains(Delete.RectangleToScreen(Delete.ClientRectangle)), "Delete is off its page")
                ' The archived work order's details.
                Dim Summary As String = Nothing
                Answer("frmWorkOrderDetails", Sub(f) When_(Function() M(f, "txtSummary").Text <> "",
                                                           Sub()
                                                               Summary = M(f, "txtSummary").Text
                                                               Press(f, "OK")
                                                           End Sub))
                M(Details, "btnDetails").PerformClick()
                Assert.Equal("Printer jammed", Summary)
                ' Deleted from the archive.
                Answer("MessageBoxForm", Sub(f) Press(f, "Yes"))
                M(Details, "btnDelete").PerformClick()
                WaitFor(Function() WorkOrders.Items.Count = 0)
                Assert.Null(Server.Archive_RetrieveWorkOrder("Old jobs.dta", Id))
            End Sub)
    End Sub

    Private Shared Sub RecycleBinOpenEmptyJob()
        Job(Sub()
                LogOn()
                ' The client's GUID, which the Server's push connection hands it at log-on, goes with the retrieval.
                Shared_("DataTrack.Settings.ModSettings", "ClientProperties").Client_GUID = Guid.NewGuid.ToString
                Dim Server As New ServerComponent
                Dim Ids = List.Items.Cast(Of ListViewItem).Where(Function(x) TypeOf x.Tag Is String).Select(Function(x) CInt(x.SubItems(1).Text)).ToArray
                For Each Id As Integer In Ids
                    Server.WorkOrder_Delete("ann", "pw", Id, "")
                Next
                Main.SetCurrentDirectory("\Recycle Bin")
                WaitFor(Function() List.Items.Count = 2)
                Select_(List, "Broken chair")
                Main.Item_Open()
                Dim Details As Form = Opened("frmWorkOrderDetails")
                WaitFor(Function() M(Details, "txtSummary").Text = "Broken chair")
                Details.Close()
                ' Emptied by the side panel's link with one item selected: the whole bin goes, for good.
                Answer("MessageBoxForm", Sub(f) Press(f, "Yes"))
                ClickLink("lblRecycleBinEmpty")
                WaitFor(Function() List.Items.Count = 0)
                For Each Id As Integer In Ids
                    Assert.Equal(CInt(TheRequestResponse.WorkOrder_NotFound), Server.WorkOrder_Retrieve("ann", "pw", Id, ""))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub RecycleBin_RestoresAWorkOrder()
        OwnProcess.Run(GetType(ClientSearchTests), "RecycleBinJob")
    End Sub

    <Fact>
    Public Sub Archive_TakesAWorkOrderAndGivesItBack()
        OwnProcess.Run(GetType(ClientSearchTests), "ArchiveJob")
    End Sub

    <Fact>
    Public Sub Archive_ShowsAndDeletesAnArchivedWorkOrder()
        OwnProcess.Run(GetType(ClientSearchTests), "ArchivedWorkOrderJob")
    End Sub

    <Fact>
    Public Sub RecycleBin_OpensAnItemAndEmpties()
        OwnProcess.Run(GetType(ClientSearchTests), "RecycleBinOpenEmptyJob")
    End Sub

    <Fact>
    Public Sub Search_FindsOneWorkOrderAndNotTheOther()
        OwnProcess.Run(GetType(ClientSearchTests), "SearchJob")
    End Sub

    <Fact>
    Public Sub Search_FiltersByStatusPriorityApprovalAndDate()
        OwnProcess.Run(GetType(ClientSearchTests), "SearchFiltersJob")
    End Sub

    <Fact>
    Public Sub Search_SavedAsFavorite_ComesBackWithItsFilters()
        OwnProcess.Run(GetType(ClientSearchTests), "SearchFavoriteJob")
    End Sub

    <Fact>
    Public Sub Search_FindsUsersDeletedWorkOrdersAndArchives()
        OwnProcess.Run(GetType(ClientSearchTests), "SearchOtherFoldersJob")
    End Sub

    <Fact>
    Public Sub JobHistory_ListsAUsersWorkOrdersInTheChosenDates()
        OwnProcess.Run(GetType(ClientSearchTests), "JobHistoryJob")
    End Sub

End Class
