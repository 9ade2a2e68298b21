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

            StartAnswering()
            ' As modForms.Main and frmLogin.Connect do it.
            If M("FenraNor.DataTrack.Registration.Registration", "GetFirstRun") Then
                M("FenraNor.DataTrack.Registration.Registration", "SetFirstRun", False)
                M("FenraNor.DataTrack.Registration.Registration", "SetRegistrationDate")
            End If
            M("FenraNor.DataTrack.Settings.ModSettings", "LoadSettings")
            ' Past the first start's import of server settings and the tip of the day.
            M("FenraNor.DataTrack.Settings.ModSettings", "FirstRun", False)
            M("FenraNor.DataTrack.Settings.ModSettings", "EnableTips", False)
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

        ''' <summary>Ends the session so that the process can end (the tray icon goes with the window).</summary>
        Public Shared Sub [Stop]()
            Answerer.Stop()
            P(Main, "notificationIcon").Dispose()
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
            Main.SetCurrentDirectory(Folder)
            WaitFor(Function() P(Main, "GetWorkOrdersThread") Is Nothing OrElse Not P(Main, "GetWorkOrdersThread").IsAlive)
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
        Private Shared Sub StartAnswering()
            Answerer = New Timer With {.Interval = 150}
            AddHandler Answerer.Tick, Sub()
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                              If f.Modal AndAlso f.GetType.Name <> "frmOperations" AndAlso f.Visible Then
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
        Client.Main.Open_WorkOrderItem(id + 0, True)
        Client.WaitFor(Function() Client.P(Client.Tab, "pnlMain").Enabled)
        Assert.Equal("Printer jams", Client.P(Client.Tab, "txtSummary").Text)
        Client.Stop()
    End Sub

End Class
