Imports System.IO
Imports System.Reflection
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Server
Imports Xunit

''' <summary>
''' The Desktop Client's search, archives and recycle bin (issue 10), each job in a process of its own:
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
        modOrganization.Collection.Settings_ArchiveFolder = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)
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
        Dim Service As Object = Activator.CreateInstance(ClientType("DataTrack.Components.Services.ServerComponentService"))
        Service.Url = "http://127.0.0.1:" & Port & "/DataTrack.soap"
        SetShared("DataTrack.RemoteAccess.Service.modService", "Service", Service)
        SetShared("DataTrack.Management.CurrentSession.modCurrentSession", "CurrentUser", dtFunctions.GetDeserializedClass(Server.User_GetUser("ann", "pw"), GetType(User)))
        Main = Activator.CreateInstance(ClientType("frmMain"))
        SetShared("DataTrack.Forms.modForms", "frmMain", Main)
        Main.Show()
        Application.DoEvents()
        Main.GetInitialSystem()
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
        Assert.True(Condition(), "timed out")
    End Sub

    ''' <summary>Button captions to press, in turn, in the dialogs the job opens; other message boxes get OK.</summary>
    Private Shared Answers As New List(Of String)
    Private Shared WithEvents Answerer As New Timer With {.Interval = 250}

    Private Shared Sub Answer() Handles Answerer.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
            If Not f.Modal Then Continue For
            For Each Caption As String In Answers.Concat({"OK"}).ToArray
                Dim b As Button = Buttons(f).FirstOrDefault(Function(x) x.Visible AndAlso x.Text.Replace("&", "") = Caption)
                If b IsNot Nothing Then
                    Answers.Remove(Caption)
                    b.PerformClick()
                    Exit For
                End If
            Next
        Next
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
                WaitFor(Function() pnl.GetSearchThread Is Nothing)
                Assert.Equal("\Search Results", Main.CurrentFolderHeader.Folder_Path)
                Assert.Equal("Printer jammed", Listed())
            End Sub)
    End Sub

    <Fact>
    Public Sub Search_FindsOneWorkOrderAndNotTheOther()
        OwnProcess.Run(GetType(ClientSearchTests), "SearchJob")
    End Sub

End Class
