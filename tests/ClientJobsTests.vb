Imports System.IO
Imports System.Reflection
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization
Imports Xunit

''' <summary>
''' The Desktop Client's work-order jobs through its own code (its main window, work-order tabs and
''' frmOperations) against the real ServerComponent on a loopback port. Each job runs in a process of
''' its own: the client keeps its session in modules, and the remoting channel is set once a process.
''' </summary>
Public Class ClientJobsTests

    ''' <summary>The client as it stands after a log-on: its main window shown and its folders read.</summary>
    Friend Class Client
        Public Shared ReadOnly Asm As [Assembly] = [Assembly].Load("FenraNor DataTrack Desktop Client 2003")
        Public Shared Main As Object

        Public Shared Function T(ByVal Name As String) As Type
            Return Asm.GetType(Name, True)
        End Function
        ''' <summary>Gets (no value) or sets a member of one of the client's modules.</summary>
        Public Shared Function M(ByVal TypeName As String, ByVal Member As String, ByVal ParamArray Args() As Object) As Object
            Dim flags As BindingFlags = BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic
            Dim ty As Type = T(TypeName)
            If ty.GetMethod(Member, flags) Is Nothing AndAlso ty.GetProperty(Member, flags) IsNot Nothing AndAlso Args.Length = 1 Then
                ty.GetProperty(Member, flags).SetValue(Nothing, Args(0), Nothing) : Return Nothing
            End If
            Return ty.InvokeMember(Member, flags Or BindingFlags.InvokeMethod Or BindingFlags.GetProperty Or BindingFlags.GetField, Nothing, Nothing, Args)
        End Function

        ''' <summary>A member of a client object, Friend ones too (the designer's controls): P(frmMain, "ctrlMain", "lstMain").</summary>
        Public Shared Function P(ByVal O As Object, ByVal ParamArray Path() As String) As Object
            Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
            For Each name As String In Path
                Dim ty As Type = O.GetType
                While ty.GetProperty(name, flags) Is Nothing AndAlso ty.GetField(name, flags) Is Nothing
                    ty = ty.BaseType
                End While
                O = If(ty.GetProperty(name, flags) IsNot Nothing, ty.GetProperty(name, flags).GetValue(O, Nothing), ty.GetField(name, flags).GetValue(O))
            Next
            Return O
        End Function

        ''' <summary>Starts the Server's endpoint, logs "tech" on and shows the client's main window.</summary>
        Public Shared Sub Start()
            Dim port As Integer = WebClientTests.FreePort()
            Runtime.Remoting.Channels.ChannelServices.RegisterChannel(New Runtime.Remoting.Channels.Http.HttpServerChannel("ClientJobs", port), False)
            Runtime.Remoting.RemotingConfiguration.RegisterWellKnownServiceType(GetType(DataTrack.Server.ServerComponent), "DataTrack.soap", Runtime.Remoting.WellKnownObjectMode.SingleCall)
            modOrganization.Collection = modOrganization.Load(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dt"))
            Dim u As New User
            u.User_Name = "tech" : u.User_Password = "pw"
            UserManagement.AddUser(u)
            ' The Server logs each job in its window.
            FenraNor.DataTrack.Forms.modForms.frmMain = New FenraNor.frmMain
            Assert.NotEqual(IntPtr.Zero, FenraNor.DataTrack.Forms.modForms.frmMain.Handle)
            modOrganization.Collection.Settings_AuxiliarTCPipPort = WebClientTests.FreePort()
            FenraNor.DataTrack.Forms.modForms.frmMain.TCPServer.Server_Start()
            ' A failing job must not leave the process waiting on the listener.
            P(FenraNor.DataTrack.Forms.modForms.frmMain.TCPServer, "xThread").IsBackground = True

            Prepare()
            Dim svc As Object = Activator.CreateInstance(T("FenraNor.DataTrack.Components.Services.ServerComponentService"))
            svc.Url = "http://127.0.0.1:" & port & "/DataTrack.soap"
            M("FenraNor.DataTrack.RemoteAccess.Service.modService", "Service", svc)
            M("FenraNor.DataTrack.Management.CurrentSession.modCurrentSession", "CurrentUser", UserManagement.GetUser("tech"))
            M("FenraNor.DataTrack.Management.CurrentSession.modCurrentSession", "CurrentHost", "127.0.0.1")
            ' The push connection: the Server answers with the client's GUID, which every job sends.
            Dim tcp As Object = Activator.CreateInstance(T("FenraNor.DataTrack.Components.TCPConnection"))
            M("FenraNor.DataTrack.Management.CurrentSession.modCurrentSession", "CurrentClient", tcp)
            Threading.Thread.Sleep(300)
            tcp.Connect("127.0.0.1", modOrganization.Collection.Settings_AuxiliarTCPipPort)
            WaitFor(Function() M("FenraNor.DataTrack.Management.CurrentSession.modCurrentSession", "ConnectedTCP"))
            Main = Activator.CreateInstance(T("FenraNor.frmMain"))
            M("FenraNor.DataTrack.Forms.modForms", "frmMain", Main)
            Main.DisableFeaturesExtended(True, True)
            Main.Show()
            Application.DoEvents()
            Main.GetInitialSystem()
            WaitFor(Function() P(Main, "GetWorkOrdersThread") Is Nothing OrElse Not P(Main, "GetWorkOrdersThread").IsAlive)
        End Sub

        ''' <summary>The client as modForms.Main and frmLogin.Connect start it (errors on the window thread to its handler); dialogs answered.</summary>
        Public Shared Sub Prepare()
            StartAnswering()
            AddHandler Application.ThreadException, [Delegate].CreateDelegate(GetType(Threading.ThreadExceptionEventHandler), T("FenraNor.DataTrack.Forms.modForms").GetMethod("OnThreadException"))
            If M("FenraNor.DataTrack.Registration.Registration", "GetFirstRun") Then
                M("FenraNor.DataTrack.Registration.Registration", "SetFirstRun", False)
                M("FenraNor.DataTrack.Registration.Registration", "SetRegistrationDate")
            End If
            M("FenraNor.DataTrack.Settings.ModSettings", "LoadSettings")
            ' Past the first start's import of server settings and the tip of the day.
            M("FenraNor.DataTrack.Settings.ModSettings", "FirstRun", False)
            M("FenraNor.DataTrack.Settings.ModSettings", "EnableTips", False)
        End Sub

        ''' <summary>Ends the session so that the process can end (the tray icon goes with the window).</summary>
        Public Shared Sub [Stop]()
            Answerer.Stop()
            P(Main, "notificationIcon").Dispose()
            ' The push connection is let go first: the stopped Server closes it.
            M("FenraNor.DataTrack.Management.CurrentSession.modCurrentSession", "CurrentClient", New Object() {Nothing})
            FenraNor.DataTrack.Forms.modForms.frmMain.TCPServer.Server_Stop()
        End Sub

        ''' <summary>Pumps messages until the condition holds (or fails after 20 s).</summary>
        Public Shared Sub WaitFor(ByVal Condition As Func(Of Boolean))
            Dim until As Date = Now.AddSeconds(20)
            While Not Condition()
                Assert.True(Now < until, "timed out")
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            End While
            Application.DoEvents()
        End Sub

        ''' <summary>Opens a folder as a double-click on it does, and waits for its rows.</summary>
        Public Shared Sub Browse(ByVal Folder As String)
            ' The status bar shows the folder once its rows are in.
            P(Main, "pnlPath").Text = ""
            Main.SetCurrentDirectory(Folder)
            WaitFor(Function() P(Main, "pnlPath").Text = Folder)
        End Sub

        ''' <summary>Selects the rows of the given work orders in the list.</summary>
        Public Shared Sub SelectOrders(ByVal ParamArray Ids() As Integer)
            For Each li As ListViewItem In P(Main, "ctrlMain", "lstMain").Items
                li.Selected = TypeOf li.Tag Is String AndAlso Ids.Contains(CInt(li.SubItems(1).Text))
            Next
        End Sub

        ''' <summary>The answer given to every modal dialog and message box (but frmOperations, which closes itself).</summary>
        Public Shared Answer As DialogResult = DialogResult.Yes
        Public Shared Shown As New List(Of String)
        Private Shared Answerer As Timer
        ''' <summary>The file that the next file dialog chooses.</summary>
        Public Shared FileToChoose As String
        ''' <summary>Fills in the next dialog of the named type as the user would, instead of answering it.</summary>
        Public Shared Driver As Tuple(Of String, Action(Of Form))
        Private Shared Sub StartAnswering()
            Answerer = New Timer With {.Interval = 150}
            AddHandler Answerer.Tick, Sub()
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                              If FileToChoose IsNot Nothing AndAlso f.GetType.Name = "DialogForm" AndAlso f.Visible AndAlso TypeOf P(f, "owner") Is FileDialog Then
                                                  ' Mono's file dialog: type the file's name and click Save/Open.
                                                  P(f, "owner", "fileNameComboBox").Text = FileToChoose : FileToChoose = Nothing
                                                  P(f, "owner", "openSaveButton").PerformClick()
                                              ElseIf f.Modal AndAlso f.Visible AndAlso Driver IsNot Nothing AndAlso f.GetType.Name = Driver.Item1 Then
                                                  Dim drive As Action(Of Form) = Driver.Item2 : Driver = Nothing
                                                  drive(f)
                                              ElseIf f.Modal AndAlso f.GetType.Name <> "frmOperations" AndAlso f.Visible Then
                                                  Dim text As Reflection.FieldInfo = f.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                                  Shown.Add(f.GetType.Name & ": " & f.Text & If(text Is Nothing, "", ": " & CStr(text.GetValue(f))))
                                                  f.DialogResult = Answer
                                              End If
                                          Next
                                      End Sub
            Answerer.Start()
        End Sub

        ''' <summary>The control of the selected tab (a work order's editor).</summary>
        Public Shared Function Tab() As Object
            Return P(Main, "tbMain").SelectedTab.Controls(0)
        End Function

        ''' <summary>Adds a work order through a new-work-order tab, as the user fills it in and clicks OK.</summary>
        Public Shared Function AddOrder(ByVal Summary As String, ByVal Folder As String) As Object
            Main.WorkOrder_Add()
            Dim wo As Object = Tab()
            P(wo, "txtSummary").Text = Summary
            P(wo, "lstPriority").SelectedIndex = 1
            P(wo, "lstStatus").SelectedIndex = 0
            P(wo, "txtDirectory").Text = Folder
            wo.Add()
            Return wo
        End Function
    End Class

    Private Shared Function ServerOrder(ByVal Id As Integer) As WorkOrder
        Return WorkOrderManagement.WorkOrder_Retrieve(Id, modOrganization.Collection.Folders.Folders)
    End Function

    <Fact>
    Public Sub NewWorkOrder_IsSavedAndOpens()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(AddThenOpen))
    End Sub
    Private Shared Sub AddThenOpen()
        Client.Start()
        Dim wo As Object = Client.AddOrder("Printer jams", "\Work Orders")
        Dim id As Integer = wo.CurrentWorkOrderID
        Assert.True(id > 0, String.Join(" | ", Client.Shown))
        Assert.Equal("Work Order #" & id, wo.CurrentTabPage.Text)

        Assert.Equal("Printer jams", ServerOrder(id).WoSummary)
        Assert.Equal("\Work Orders", ServerOrder(id).WoPath)

        ' Closed, then opened again by number.
        wo.Close()
        ' The view's details count it in \Work Orders.
        Client.Browse("\Work Orders")
        Client.WaitFor(Function() Client.P(Client.Main, "pnlFenraNor", "lblDetails").Text = "1 Work Order(s)")
        Client.Main.Open_WorkOrderItem(id + 0, True)
        Client.WaitFor(Function() Client.P(Client.Tab, "pnlMain").Enabled)
        Assert.Equal("Printer jams", Client.P(Client.Tab, "txtSummary").Text)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub SelectedWorkOrder_ShowsItsSummary()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(SummaryOfTheSelection))
    End Sub
    Private Shared Sub SummaryOfTheSelection()
        Client.Start()
        Dim a As Integer = Client.AddOrder("Desk", "\Work Orders").CurrentWorkOrderID
        Dim b As Integer = Client.AddOrder("Lamp", "\Work Orders").CurrentWorkOrderID
        ServerOrder(a).WoLocation = "Hall" : ServerOrder(a).WoDepartment = "Sales"
        ServerOrder(b).WoLocation = "Lab" : ServerOrder(b).WoDepartment = "Lab"
        Client.Browse("\Work Orders")
        Client.SelectOrders(a)
        Client.WaitFor(Function() Client.P(Client.Main, "ctrlMain", "txtViewDepartment").Text = "Sales")
        ' Equal location and department: both fields show it.
        Client.SelectOrders(b)
        Client.WaitFor(Function() Client.P(Client.Main, "ctrlMain", "txtViewLocation").Text = "Lab")
        Assert.Equal("Lab", Client.P(Client.Main, "ctrlMain", "txtViewDepartment").Text)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub OpenedWorkOrder_IsEditedAndSaved()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(EditAndSave))
    End Sub
    Private Shared Sub EditAndSave()
        Client.Start()
        ' The tab of a new work order goes on as its editor once saved.
        Dim wo As Object = Client.AddOrder("Printer jams", "\Work Orders")
        Client.P(wo, "txtSummary").Text = "Printer jams again"
        Assert.False(wo.CurrentChangesSaved, "an edit after the add counts as a change")
        Assert.Equal(TheRequestResponse.[True], wo.Edit())
        Assert.Equal("Printer jams again", ServerOrder(wo.CurrentWorkOrderID).WoSummary)
        Assert.Empty(Client.Shown.Where(Function(m) m.StartsWith("frmDialogLastWriteInfo")))
        Client.Stop()
    End Sub

    <Fact>
    Public Sub WorkOrderSavedElsewhere_AsksBeforeOverwriting()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(ModifiedElsewhere))
    End Sub
    Private Shared Sub ModifiedElsewhere()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Printer jams", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close()
        Client.Main.Open_WorkOrderItem(id, True)
        Client.WaitFor(Function() Client.P(Client.Tab, "pnlMain").Enabled)
        ' Another client saves it meanwhile.
        Threading.Thread.Sleep(20)
        Dim other As WorkOrder = ServerOrder(id)
        Dim copy As WorkOrder = dtFunctions.GetDeserializedClass(dtFunctions.GetSerializedClass(other, GetType(WorkOrder)), GetType(WorkOrder))
        copy.WoSummary = "Changed elsewhere" : copy.WoProperties.Wo_DateModified = Now
        Assert.Equal(TheRequestResponse.[True], WorkOrderManagement.WorkOrder_Edit("tech", "pw", copy))

        Client.P(Client.Tab, "txtSummary").Text = "Mine"
        Client.Answer = DialogResult.Yes
        Client.Tab.Edit()
        Assert.Contains(Client.Shown, Function(m) m.StartsWith("frmDialogLastWriteInfo"))
        Assert.Equal("Mine", ServerOrder(id).WoSummary)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub Delete_MovesTheWorkOrderToTheRecycleBin()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(DeleteToRecycleBin))
    End Sub
    Private Shared Sub DeleteToRecycleBin()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Old request", "\Work Orders").CurrentWorkOrderID
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Client.Main.Item_Delete()
        Assert.Equal("\Recycle Bin", ServerOrder(id).WoPath)
        Client.Browse("\Recycle Bin")
        Client.WaitFor(Function() Client.P(Client.Main, "ctrlMain", "lstMain").Items.Count > 0)
        Client.SelectOrders(id)
        Assert.Equal(1, Client.P(Client.Main, "ctrlMain", "lstMain").SelectedItems.Count)
        ' A sub-folder opened next has the work orders' File menu again, not the bin's.
        Client.Browse("\Work Orders\Incoming Work Orders")
        Assert.True(Client.P(Client.Main, "mnuFile").Items.Contains(Client.P(Client.Main, "mnuNewWorkOrder")))
        Client.Stop()
    End Sub

    <Fact>
    Public Sub CutAndPaste_MovesTheWorkOrderToTheFolder()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(CutAndPaste))
    End Sub
    Private Shared Sub CutAndPaste()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Move me", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close() ' an open work order is not moved
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Client.Main.WorkOrder_Cut()
        ' Pasted into the folder on screen: its row is whole there, not only its Summary.
        Client.Browse("\Work Orders\Incoming Work Orders")
        Client.Main.WorkOrder_Paste("\Work Orders\Incoming Work Orders", False)
        Assert.Equal("\Work Orders\Incoming Work Orders", ServerOrder(id).WoPath)
        Dim list As ListView = Client.P(Client.Main, "ctrlMain", "lstMain")
        Dim row As ListViewItem = list.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Move me")
        ' The WO # cell is in the row, where the user sees (and clicks) it.
        Assert.Equal(CStr(id), list.HitTest(list.Columns(0).Width + 2, row.Bounds.Y + 2).SubItem?.Text)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub LogOffAndLogOnAgain_FillsTheFolderTreeEachRound()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(LogOnAgain))
    End Sub
    ''' <summary>
    ''' Log In on the log-on window to the Server, a process of its own; then File, Log Off and Log In again,
    ''' round after round, the tree holding the last session's folders.
    ''' </summary>
    Private Shared Sub LogOnAgain()
        Client.Prepare()
        Dim login As Form = Activator.CreateInstance(Client.T("FenraNor.frmLogin"))
        Dim main As Object = Activator.CreateInstance(Client.T("FenraNor.frmMain"))
        Dim server As Process = ServiceTests.ServerProcess()
        Client.Main = main
        Client.M("FenraNor.DataTrack.Forms.modForms", "frmLogin", login)
        Client.M("FenraNor.DataTrack.Forms.modForms", "frmMain", main)
        Const settings As String = "FenraNor.DataTrack.Settings.ModSettings"
        Client.M(settings, "Host", "127.0.0.1")
        Client.M(settings, "Port", CInt(server.StartInfo.EnvironmentVariables("SOAP_PORT")))
        Client.M(settings, "AuxPort", CInt(server.StartInfo.EnvironmentVariables("PUSH_PORT")))
        login.Show()
        Dim tree As TreeView = Client.P(main, "pnlFenraNor", "lstFolders")
        For round As Integer = 1 To 20
            Client.P(login, "txtUserName").Text = "admin" : Client.P(login, "txtPassword").Text = "pw-admin"
            Client.P(login, "btnLogin").PerformClick()
            Client.WaitFor(Function() main.Visible AndAlso tree.Nodes.Count > 0 AndAlso main.GetWorkOrdersThread Is Nothing)
            ' View, Folders: the tree on screen; the user opens \Users (no summary bar there) and logs off.
            If round = 1 Then Client.P(main, "mnuFolders").PerformClick()
            Client.Browse("\Users")
            main.LogOff()
            Client.WaitFor(Function() login.Visible AndAlso Not main.Visible)
        Next
        main.notificationIcon.Dispose()
        server.Kill()
    End Sub

    <Fact>
    Public Sub Refresh_FillsTheFolderTreeEachTime()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(RefreshTwenty))
    End Sub
    ''' <summary>View, Folders on, then View, Refresh twenty times: each refresh ends with the tree filled.</summary>
    Private Shared Sub RefreshTwenty()
        Client.Start()
        Dim tree As TreeView = Client.P(Client.Main, "pnlFenraNor", "lstFolders")
        Dim refresh As Object = Client.P(Client.Main, "mnuRefresh")
        Client.P(Client.Main, "mnuFolders").PerformClick()
        For round As Integer = 1 To 20
            Client.WaitFor(Function() refresh.Enabled)
            refresh.PerformClick()
            Client.WaitFor(Function() refresh.Enabled AndAlso tree.Nodes.Count > 0)
        Next
        Client.Stop()
    End Sub

    <Fact>
    Public Sub Revert_PutsTheShadowCopyBack()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(RevertToShadowCopy))
    End Sub
    Private Shared Sub RevertToShadowCopy()
        Client.Start()
        Dim wo As Object = Client.AddOrder("First words", "\Work Orders")
        Dim id As Integer = wo.CurrentWorkOrderID
        Const svc As String = "FenraNor.DataTrack.RemoteAccess.Service.modService"
        Assert.Equal(TheRequestResponse.[True], Client.M(svc, "WorkOrder_EnableDisableShadowCopy", id, True))
        wo.Close()
        Client.Main.Open_WorkOrderItem(id, True)
        Client.WaitFor(Function() Client.P(Client.Tab, "pnlMain").Enabled)
        Client.P(Client.Tab, "txtSummary").Text = "Second words"
        Assert.Equal(TheRequestResponse.[True], Client.Tab.Edit())

        Dim history As Object() = Client.M(svc, "WorkOrder_GetShadowCopyHistory", id)
        ' The order's Properties, Shadow Copies tab: the first copy, Revert; Yes, then OK once it is done.
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Client.Main.ViewProperties()
        Dim props As Form = Application.OpenForms.Cast(Of Form).Single(Function(f) f.GetType.Name = "frmProperties")
        Client.P(props, "TabControl1").SelectedTab = Client.P(props, "tbShadowCopies")
        Client.WaitFor(Function() props.Text = "Properties for Work Order #" & id AndAlso Client.P(props, "grpShadowCopies").Enabled)
        CType(Client.P(props, "lstShadowCopies"), ListView).Items.Cast(Of ListViewItem).Single(Function(i) i.Text = CStr(history(0)(0))).Selected = True
        Dim done As Action(Of Form) = Nothing
        done = Sub(f As Object)
                   If f.Reverted AndAlso Client.P(f, "btnYes").Enabled Then Client.P(f, "btnYes").PerformClick() Else Client.Driver = Tuple.Create("frmRevertRestore", done)
               End Sub
        Dim yes As Action(Of Form) = Sub(f As Form)
                                         Client.P(f, "btnYes").PerformClick()
                                         ' Escape (the No button) while it works leaves the dialog open, to close the Properties below.
                                         Client.P(f, "btnNo").PerformClick()
                                         Client.Driver = Tuple.Create("frmRevertRestore", done)
                                     End Sub
        Client.Driver = Tuple.Create("frmRevertRestore", yes)
        Client.P(props, "btnRevert").PerformClick()
        Assert.Equal("First words", ServerOrder(id).WoSummary)
        ' The Properties window, showing the order as it was, closes with the dialog.
        Client.WaitFor(Function() props.IsDisposed)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub ExportedOfflineWorkOrder_OpensOffline_AndImportsBack()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(ExportOfflineImport))
    End Sub
    Private Shared Sub ExportOfflineImport()
        Client.Start()
        Dim wo As Object = Client.AddOrder("Take it home", "\Work Orders")
        Dim id As Integer = wo.CurrentWorkOrderID
        ' A charge typed and left (the box shows it as currency, in the culture the client runs under).
        Dim charge As TextBox = Client.P(wo, "ctrlWorkOrderInformation", "txtCharge")
        charge.Text = "45.50"
        GetType(Control).GetMethod("OnLeave", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(charge, {EventArgs.Empty})
        Assert.Equal(TheRequestResponse.[True], wo.Edit())
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".dtw")
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Client.FileToChoose = file
        Client.Main.Export(TheExportType.WorkOrder)
        Assert.True(IO.File.Exists(file), String.Join(" | ", Client.Shown))

        ' The Offline Extension (the client started with the file) opens, edits and saves it.
        Dim offline As Object = Activator.CreateInstance(Client.T("FenraNor.frmOfflineExtension"), file)
        offline.Show()
        Client.WaitFor(Function() Client.P(offline, "txtSummary").Text = "Take it home")
        Assert.InRange(CType(offline, Form).Width, 1, Screen.PrimaryScreen.WorkingArea.Width)
        Client.P(offline, "txtSummary").Text = "Done at home"
        Client.P(offline, "txtProblemDescription").Text = "Fixed"
        Assert.True(Client.P(offline, "btnOK").Enabled, "the charge: " & Client.P(offline, "ctrlWorkOrderInformation", "txtCharge").Text)
        offline.Edit()
        Assert.True(offline.CurrentChangesSaved)
        ' Closed with Yes (save) while the summary is blank: nothing is saved, and the window stays open (the
        ' program does not end).
        Dim ended As EventHandler = Sub() Environment.FailFast("the program ended")
        AddHandler AppDomain.CurrentDomain.ProcessExit, ended
        Client.P(offline, "txtSummary").Text = ""
        offline.Close()
        RemoveHandler AppDomain.CurrentDomain.ProcessExit, ended
        Assert.True(offline.Visible)
        offline.Dispose()

        Dim import As Object = Activator.CreateInstance(Client.T("FenraNor.frmOperations"))
        import.OperationMode = TheOperationMode.Import
        import.ImportedWorkOrders = New String() {file}
        import.ShowDialog()
        Assert.Empty(import.ErrorEncounters)
        Assert.Equal("Done at home", ServerOrder(id).WoSummary)
        Assert.Equal(45.5, CDbl(ServerOrder(id).WoCharge))
        Client.Stop()

        ' Started with the file, the client ends once its window is closed.
        Dim closer As New Timer With {.Interval = 500}
        AddHandler closer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType.Name = "frmOfflineExtension").ToList.ForEach(Sub(f) f.Close())
        closer.Start()
        Client.M("FenraNor.DataTrack.Forms.modForms", "Main", CObj({file}))
        Assert.False(Client.M("FenraNor.DataTrack.Forms.modForms", "BackgroundProcess").IsAlive, "the process runs on")
    End Sub

    <Fact>
    Public Sub Print_WritesTheWorkOrderPage()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(PrintWorkOrder))
    End Sub
    Private Shared Sub PrintWorkOrder()
        Client.Start()
        Dim wo As Object = Client.AddOrder("Print me", "\Work Orders")
        Dim page As String = Path.Combine(Application.StartupPath, "Work Order.htm")
        IO.File.Delete(page)
        Try
            Client.P(wo, "btnPrint").PerformClick()
        Catch ex As ComponentModel.Win32Exception
            ' No program here opens the print form (an HTA); the page is written before it is opened.
        End Try
        Assert.Contains("Print me", IO.File.ReadAllText(page))
        Assert.True(IO.File.Exists(Path.Combine(Application.StartupPath, "Print Form.hta")))
        Client.Stop()
    End Sub

    <Fact>
    Public Sub Favorite_IsAddedAndOpensTheWorkOrder()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(FavoriteAddOpen))
    End Sub
    Private Shared Sub FavoriteAddOpen()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Keep an eye on it", "\Work Orders").CurrentWorkOrderID
        Client.Driver = Tuple.Create(Of String, Action(Of Form))("frmFavoriteAddEdit", Sub(f)
                                                                                          Dim tree As TreeView = Client.P(f, "lstFavorites")
                                                                                          tree.SelectedNode = tree.Nodes(0)
                                                                                          Client.P(f, "btnOK").PerformClick()
                                                                                      End Sub)
        Client.P(Client.Main, "mnuFavorites").PerformDropDown()
        Client.P(Client.Main, "mnuAddFavorite").PerformClick()
        Client.Tab.Close()
        Dim favorite As Object = Nothing
        For Each item As Object In Client.P(Client.Main, "mnuFavorites").Items
            If CStr(item.Caption) = "Work Order #" & id & ": Keep an eye on it" Then favorite = item
        Next
        Assert.NotNull(favorite)
        favorite.PerformClick()
        Client.WaitFor(Function() Client.P(Client.Main, "tbMain").SelectedIndex > 0 AndAlso Client.P(Client.Tab, "pnlMain").Enabled)
        Assert.Equal(id, Client.Tab.CurrentWorkOrderID)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub OpenedWorkOrder_IsInTheRecentMenu_AndOpensFromIt()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(RecentOpen))
    End Sub
    Private Shared Sub RecentOpen()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Seen lately", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close()
        Client.Main.Open_WorkOrderItem(id, True)
        Client.WaitFor(Function() Client.P(Client.Tab, "pnlMain").Enabled)
        Client.Tab.Close()
        Dim recent As Object = Client.P(Client.Main, "mnuRecentWorkOrders").Items(0)
        Assert.Equal("&1  Work Order #" & id & ": Seen lately", recent.Caption)
        recent.PerformClick()
        Client.WaitFor(Function() Client.P(Client.Main, "tbMain").SelectedIndex > 0 AndAlso Client.P(Client.Tab, "pnlMain").Enabled)
        Assert.Equal(id, Client.Tab.CurrentWorkOrderID)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub WorkOrderRestore_BringsBackAPermanentlyDeletedWorkOrder()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(RestoreDeleted))
    End Sub
    Private Shared Sub RestoreDeleted()
        Client.Start()
        Const svc As String = "FenraNor.DataTrack.RemoteAccess.Service.modService"
        Dim id As Integer = Client.AddOrder("Gone for good", "\Work Orders").CurrentWorkOrderID
        Assert.Equal(TheRequestResponse.[True], Client.M(svc, "WorkOrder_EnableDisableShadowCopy", id, True))
        Client.Tab.Close()
        Client.Main.Open_WorkOrderItem(id, True)
        Client.WaitFor(Function() Client.P(Client.Tab, "pnlMain").Enabled)
        Assert.Equal(TheRequestResponse.[True], Client.Tab.Edit())
        ' Not restored while it exists: the user is told so and the dialog closes.
        Dim restore As Object = Activator.CreateInstance(Client.T("FenraNor.frmRevertRestore"))
        restore.ShadowCopy_RestoreRevertType = TheRevertOrRestore.Restore
        restore.ShadowCopy_Id = CInt(Client.M(svc, "WorkOrder_GetShadowCopyRestore_WorkOrderID", id)(0)(3))
        restore.Show()
        Client.P(restore, "btnYes").PerformClick()
        Client.WaitFor(Function() restore.IsDisposed)
        Assert.Contains(Client.Shown, Function(m) m.Contains("currently exists"))
        ' Deleted, then the recycle bin emptied.
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Client.Main.Item_Delete()
        Client.Browse("\Recycle Bin")
        Client.WaitFor(Function() Client.P(Client.Main, "ctrlMain", "lstMain").Items.Count > 0)
        Client.Main.RecycleBin_Empty()
        Assert.False(Client.M(svc, "WorkOrder_Exists", id))

        ' Work Order Restore finds its shadow copies by number; the restore goes to the folder chosen.
        Dim found As Object() = Client.M(svc, "WorkOrder_GetShadowCopyRestore_WorkOrderID", id)
        restore = Activator.CreateInstance(Client.T("FenraNor.frmRevertRestore"))
        restore.ShadowCopy_RestoreRevertType = TheRevertOrRestore.Restore
        restore.WorkOrder_Id = id
        restore.ShadowCopy_Id = CInt(found(0)(3))
        restore.Show()
        Client.Answer = DialogResult.OK
        Client.P(restore, "btnYes").PerformClick()
        Client.WaitFor(Function() restore.Reverted AndAlso Client.P(restore, "btnYes").Enabled)
        Dim folder As Folder = FolderManagement.Locate("\Work Orders", modOrganization.Collection.Folders.Folders)
        Assert.Single(folder.FolderItems.OfType(Of WorkOrder).Where(Function(w) w.WoSummary = "Gone for good"))
        Client.Stop()
    End Sub

    <Fact>
    Public Sub SendTo_CopiesTheWorkOrderIntoTheFolder()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(SendToCopy))
    End Sub
    Private Shared Sub SendToCopy()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Copy me", "\Work Orders").CurrentWorkOrderID
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Client.Driver = Tuple.Create(Of String, Action(Of Form))("frmSendToOption", Sub(f)
                                                                                       Client.P(f, "chkCopy").Checked = True
                                                                                       f.DialogResult = DialogResult.OK
                                                                                   End Sub)
        Client.Main.WorkOrder_SendTo("\Work Orders\Incoming Work Orders")
        Assert.Equal("\Work Orders", ServerOrder(id).WoPath)
        Dim folder As Folder = FolderManagement.Locate("\Work Orders\Incoming Work Orders", modOrganization.Collection.Folders.Folders)
        Assert.Single(folder.FolderItems.OfType(Of WorkOrder).Where(Function(w) w.WoSummary = "Copy me" AndAlso w.WoId <> id))
        Client.Stop()
    End Sub

    <Fact>
    Public Sub Undo_PutsAMovedWorkOrderBack_AndRedoMovesItAgain()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(UndoRedoMove))
    End Sub
    Private Shared Sub UndoRedoMove()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Moved by mistake", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close()
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Client.Main.WorkOrder_Cut()
        Client.Main.WorkOrder_Paste("\Work Orders\Incoming Work Orders", True) ' as Paste does
        Assert.Equal("\Work Orders\Incoming Work Orders", ServerOrder(id).WoPath)
        Client.Main.WorkOrder_Undo()
        Assert.Equal("\Work Orders", ServerOrder(id).WoPath)
        Client.Main.WorkOrder_Redo()
        Assert.Equal("\Work Orders\Incoming Work Orders", ServerOrder(id).WoPath)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub NewWorkOrder_KeepsTheItemAddedInItsDialog()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(AddWithItem))
    End Sub
    Private Shared Sub AddWithItem()
        Client.Start()
        Client.Main.WorkOrder_Add()
        Dim wo As Object = Client.Tab
        Client.Driver = Tuple.Create(Of String, Action(Of Form))("frmWorkOrderItemAddEdit", Sub(f)
                                                                                               Client.P(f, "txtItemTask").Text = "Replace fuser"
                                                                                               Client.P(f, "txtTechnician").Text = "tech"
                                                                                               Client.P(f, "btnOK").PerformClick()
                                                                                           End Sub)
        Client.P(wo, "ctrlWorkOrderInformation", "btnItemAdd").PerformClick()
        Client.P(wo, "txtSummary").Text = "Printer jams"
        Client.P(wo, "lstPriority").SelectedIndex = 1
        Client.P(wo, "lstStatus").SelectedIndex = 0
        wo.Add()
        Dim items As ArrayList = ServerOrder(wo.CurrentWorkOrderID).WoItems
        Assert.Equal("Replace fuser", DirectCast(items(0), WorkOrderItem).Item_Task)
        Assert.Single(items)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub OpenByNumber_OpensTheWorkOrder()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(OpenByNumber))
    End Sub
    Private Shared Sub OpenByNumber()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Known by number", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close()
        Client.Driver = Tuple.Create(Of String, Action(Of Form))("frmOpen", Sub(f)
                                                                               Client.P(f, "txtWorkOrderID").Text = CStr(id)
                                                                               Client.P(f, "btnOK").PerformClick()
                                                                           End Sub)
        Client.P(Client.Main, "mnuOpen").PerformClick()
        Client.WaitFor(Function() Client.P(Client.Main, "tbMain").SelectedIndex > 0 AndAlso Client.P(Client.Tab, "pnlMain").Enabled)
        Assert.Equal("Known by number", Client.P(Client.Tab, "txtSummary").Text)
        ' The dialog closed itself (not answered for the user).
        Assert.DoesNotContain(Client.Shown, Function(m) m.StartsWith("frmOpen"))
        ' A fraction is no work order number: nothing opens and the dialog stays.
        Client.Tab.Close()
        Dim open As Form = Activator.CreateInstance(Client.T("FenraNor.frmOpen"))
        open.Show()
        Client.P(open, "txtWorkOrderID").Text = id & ".4"
        Client.P(open, "btnOK").PerformClick()
        Assert.Equal(1, Client.P(Client.Main, "tbMain").TabPages.Count)
        Assert.True(open.Visible)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub Properties_ShowsTheShadowCopyHistory_AndSwitchesShadowCopies()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(PropertiesShadowCopies))
    End Sub
    Private Shared Sub PropertiesShadowCopies()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Watch its history", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close()
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Client.Main.ViewProperties()
        Dim props As Form = Application.OpenForms.Cast(Of Form).First(Function(f) f.GetType.Name = "frmProperties")
        Client.WaitFor(Function() props.Text = "Properties for Work Order #" & id)
        ' The user clicks "enable shadow copies" off, then on again (a click toggles the box, then raises Click).
        Dim chk As CheckBox = Client.P(props, "chkEnableShadowCopy")
        For Each wanted As Boolean In {False, True}
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(chk, {EventArgs.Empty})
            Assert.Equal(wanted, chk.Checked)
            Assert.Equal(wanted, ServerOrder(id).WoProperties.Wo_EnableShadowCopy)
        Next
        Client.Main.Open_WorkOrderItem(id, True)
        Client.WaitFor(Function() Client.P(Client.Tab, "pnlMain").Enabled)
        Client.P(Client.Tab, "txtSummary").Text = "Changed once"
        Assert.Equal(TheRequestResponse.[True], Client.Tab.Edit())
        props.Close()
        Client.SelectOrders(id)
        Client.Main.ViewProperties()
        props = Application.OpenForms.Cast(Of Form).First(Function(f) f.GetType.Name = "frmProperties")
        Client.WaitFor(Function() props.Text = "Properties for Work Order #" & id)
        Client.P(props, "TabControl1").SelectedTab = Client.P(props, "tbShadowCopies")
        Client.WaitFor(Function() CType(Client.P(props, "lstShadowCopies"), ListView).Items.Count > 0)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub Note_IsAddedInItsDialog_AndSavedWithTheUser()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(NoteAdd))
    End Sub
    Private Shared Sub NoteAdd()
        Client.Start()
        Client.Main.User_Add()
        Dim user As Object = Client.Tab
        Client.P(user, "txtUsername").Text = "dora"
        Client.Driver = Tuple.Create(Of String, Action(Of Form))("frmNoteAddEdit", Sub(f)
                                                                                      Client.P(f, "txtSummary").Text = "Call back"
                                                                                      Client.P(f, "txtNotes").Text = "About the printer | fuser"
                                                                                      Client.P(f, "btnOK").PerformClick()
                                                                                  End Sub)
        Client.P(user, "ctrlUserInfo").Note_Add()
        user.Add()
        Dim note() As String = CStr(UserManagement.GetUser("dora").User_Notes(0)).Split("|"c)
        Assert.Equal("Call back", note(0))
        Assert.Equal("About the printer / fuser", dtFunctions.DecodeString(note(2)))
        Client.Stop()
    End Sub

    <Fact>
    Public Sub CopyToAndMoveToFolder_PutTheWorkOrderInTheChosenFolder()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(CopyMoveToFolder))
    End Sub
    Private Shared Sub CopyMoveToFolder()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Goes elsewhere", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close()
        Const target As String = "\Work Orders\Incoming Work Orders"
        Dim choose As Action(Of Form) = Sub(f)
                                            Dim tree As TreeView = Client.P(f, "tvFolders")
                                            Dim all As New List(Of TreeNode)(tree.Nodes.Cast(Of TreeNode))
                                            For i As Integer = 0 To Integer.MaxValue
                                                If i >= all.Count Then Exit For
                                                all.AddRange(all(i).Nodes.Cast(Of TreeNode))
                                            Next
                                            tree.SelectedNode = all.First(Function(n) "\" & n.FullPath = target)
                                            Client.P(f, "btnOK").PerformClick()
                                        End Sub
        For Each job As String In {"WorkOrder_CopyToFolder", "WorkOrder_MoveToFolder"}
            Client.Browse("\Work Orders")
            Client.SelectOrders(id)
            Client.Driver = Tuple.Create("frmBrowseForFolder", choose)
            CallByName(Client.Main, job, CallType.Method)
        Next
        Assert.Equal(target, ServerOrder(id).WoPath)
        Dim folder As Folder = FolderManagement.Locate(target, modOrganization.Collection.Folders.Folders)
        Assert.Equal(2, folder.FolderItems.OfType(Of WorkOrder).Where(Function(w) w.WoSummary = "Goes elsewhere").Count)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub Export_WritesTheCurrentView_HtmlAndXml()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(ExportViewHtmlXml))
    End Sub
    Private Shared Sub ExportViewHtmlXml()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Export me", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close()
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Client.FileToChoose = Path.Combine(dir, "view.html")
        Client.P(Client.Main, "mnuExportCurrentView").PerformClick()
        Client.FileToChoose = Path.Combine(dir, "order.html")
        Client.Main.Export(TheExportType.HTML)
        Client.FileToChoose = Path.Combine(dir, "order.xml")
        Client.Main.Export(TheExportType.XML)
        For Each name As String In {"view.html", "order.html", "order.xml"}
            Assert.True(File.Exists(Path.Combine(dir, name)), name & ": " & String.Join(" | ", Client.Shown))
            Assert.Contains("Export me", File.ReadAllText(Path.Combine(dir, name)))
        Next
        Dim xml As WorkOrder = dtFunctions.GetDeserializedClass(File.ReadAllText(Path.Combine(dir, "order.xml")), GetType(WorkOrder))
        Assert.Equal(id, xml.WoId)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub Pickers_SetTheTechnicianAndRequester()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(PickUsers))
    End Sub
    Private Shared Sub PickUsers()
        Client.Start()
        Client.Main.WorkOrder_Add()
        Dim wo As Object = Client.Tab
        ' The user lists all users, waits for them, ticks (or selects) "tech" and clicks OK.
        Dim pick As Action(Of Form) = Nothing
        pick = Sub(f)
                   Dim list As ListView = Client.P(f, "lstUsers")
                   Dim tech As ListViewItem = list.Items.Cast(Of ListViewItem).FirstOrDefault(Function(i) i.Text = "tech")
                   If Client.P(f, "lstUserType").SelectedIndex <> 3 Then Client.P(f, "lstUserType").SelectedIndex = 3
                   If tech Is Nothing OrElse Client.P(f, "pnlHide").Visible Then Client.Driver = Tuple.Create("frmBrowseForUsers", pick) : Return
                   tech.Checked = list.CheckBoxes : tech.Selected = True
                   Client.P(f, "btnOK").PerformClick()
               End Sub
        For Each button As String In {"btnGetTechnicians", "btnGetRequester"}
            Client.Driver = Tuple.Create("frmBrowseForUsers", pick)
            Client.P(Client.Main, "pnlFenraNor", button).PerformClick()
        Next
        ' Opened again (on the saved type), the picker keeps the ticked technician through an untouched OK.
        Dim again As Action(Of Form) = Nothing
        again = Sub(f)
                    If Client.P(f, "pnlHide").Visible Then Client.Driver = Tuple.Create("frmBrowseForUsers", again) : Return
                    Client.P(f, "btnOK").PerformClick()
                End Sub
        Client.Driver = Tuple.Create("frmBrowseForUsers", again)
        Client.P(Client.Main, "pnlFenraNor", "btnGetTechnicians").PerformClick()
        Client.P(wo, "txtSummary").Text = "Assigned"
        Client.P(wo, "lstPriority").SelectedIndex = 1
        Client.P(wo, "lstStatus").SelectedIndex = 0
        wo.Add()
        Assert.Equal({"tech"}, ServerOrder(wo.CurrentWorkOrderID).WoTechnician.Cast(Of String).ToArray)
        Assert.Equal("tech", ServerOrder(wo.CurrentWorkOrderID).WoRequester)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub CompletedWorkOrder_GoesToTheDefaultCompletionFolder_WhenTheUserAgrees()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(DefaultCompletion))
    End Sub
    Private Shared Sub DefaultCompletion()
        Client.Start()
        Const settings As String = "FenraNor.DataTrack.Settings.ModSettings"
        Client.M(settings, "EnableDefaultCompletionFolder", True)
        Client.M(settings, "DefaultCompletionFolder", "\Work Orders\Incoming Work Orders")
        ' Status "Completed": No leaves it unsaved, Yes saves it in the default completion folder.
        Client.Answer = DialogResult.No
        Dim wo As Object = Client.AddOrder("All done", "\Work Orders")
        Assert.Equal(0, CInt(wo.CurrentWorkOrderID))
        Client.Answer = DialogResult.Yes
        wo.Add()
        Assert.Contains(Client.Shown, Function(m) m.StartsWith("frmDefaultCompletion"))
        Assert.Equal("\Work Orders\Incoming Work Orders", ServerOrder(wo.CurrentWorkOrderID).WoPath)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub DragAndDrop_OntoAFolder_MovesTheWorkOrder()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(DragOntoFolder))
    End Sub
    Private Shared Sub DragOntoFolder()
        Client.Start()
        Dim id As Integer = Client.AddOrder("Dragged", "\Work Orders").CurrentWorkOrderID
        Client.Tab.Close()
        Dim list As ListView = Client.P(Client.Main, "ctrlMain", "lstMain")
        Dim tree As TreeView = Client.P(Client.Main, "pnlFenraNor", "lstFolders")
        ' The drop as Windows Forms hands it on: the dragged row, at the screen point of the target.
        Dim drop As Action(Of Control, Rectangle) = Sub(target, bounds)
                                                        Dim at As Point = target.PointToScreen(New Point(bounds.X + 2, bounds.Y + bounds.Height \ 2))
                                                        Dim row As ListViewItem = list.Items.Cast(Of ListViewItem).First(Function(i) TypeOf i.Tag Is String AndAlso i.SubItems(1).Text = CStr(id))
                                                        Dim args As New DragEventArgs(New DataObject(row), 0, at.X, at.Y, DragDropEffects.Move, DragDropEffects.Move)
                                                        GetType(Control).GetMethod("OnDragDrop", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {args})
                                                    End Sub
        ' Onto a folder's row in the list.
        Client.Browse("\Work Orders")
        Client.SelectOrders(id)
        drop(list, list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Incoming Work Orders").Bounds)
        Assert.Equal("\Work Orders\Incoming Work Orders", ServerOrder(id).WoPath)
        ' Onto a folder in the folder tree.
        Client.Browse("\Work Orders\Incoming Work Orders")
        Client.WaitFor(Function() list.Items.Cast(Of ListViewItem).Any(Function(i) TypeOf i.Tag Is String AndAlso i.SubItems(1).Text = CStr(id)))
        Client.SelectOrders(id)
        Dim node As TreeNode = tree.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = "Work Orders")
        node.EnsureVisible()
        drop(tree, node.Bounds)
        Assert.Equal("\Work Orders", ServerOrder(id).WoPath)
        Client.Stop()
    End Sub

    <Fact>
    Public Sub OpenTabs_AreSavedAndClosedFromTheWindowMenu()
        OwnProcess.Run(GetType(ClientJobsTests), NameOf(CloseTabs))
    End Sub
    Private Shared Sub CloseTabs()
        Client.Start()
        ' View > Summary Bar off: the summary's service calls, aborted at each new selection, now and then crash Mono here.
        Client.M("FenraNor.DataTrack.Settings.ModSettings", "EnableSummaryBar", False)
        Dim wo As Object = Client.AddOrder("First", "\Work Orders")
        Dim id As Integer = wo.CurrentWorkOrderID
        Client.P(wo, "txtSummary").Text = "Saved from Manage Tabs"
        ' Window > Manage Tabs: the order's tab chosen, Save, then Close Tab(s).
        Client.Driver = Tuple.Create(Of String, Action(Of Form))("frmWindowManager", Sub(f)
                                                                                        Dim tabs As ListView = Client.P(f, "lstMain")
                                                                                        Client.WaitFor(Function() tabs.Items.Count > 0)
                                                                                        tabs.Items.Cast(Of ListViewItem).First(Function(i) i.Tag Is wo.CurrentTabPage).Selected = True
                                                                                        Client.P(f, "btnSave").PerformClick()
                                                                                        Client.WaitFor(Function() ServerOrder(id).WoSummary = "Saved from Manage Tabs")
                                                                                        Client.P(f, "btnCloseTabs").PerformClick()
                                                                                        f.Close()
                                                                                    End Sub)
        Client.P(Client.Main, "mnuWindow").PerformDropDown()
        Client.P(Client.Main, "mnuWindows").PerformClick()
        Assert.Equal(1, Client.P(Client.Main, "tbMain").TabPages.Count)
        ' Window > Close All Tabs.
        Client.AddOrder("Second", "\Work Orders")
        Client.AddOrder("Third", "\Work Orders")
        Client.P(Client.Main, "mnuCloseAll").PerformClick()
        Assert.Equal(1, Client.P(Client.Main, "tbMain").TabPages.Count)
        Client.Stop()
    End Sub

End Class
