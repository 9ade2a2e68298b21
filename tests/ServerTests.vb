Imports System.IO
Imports System.Reflection
Imports FenraNor.DataTrack.Components
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Server
Imports Xunit

''' <summary>The Server's jobs through its own code, as its window joins them.</summary>
<Collection("Server")>
Public Class ServerTests

    Private Shared Function NewOrganization() As Organization
        ' No file at the path: Load gives the new default organization, as on a first start.
        modOrganization.Collection = modOrganization.Load(Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dt"))
        Return modOrganization.Collection
    End Function

    Private Shared Sub AddUser(ByVal Name As String)
        Dim u As New User
        u.User_Name = Name : u.User_Password = "pw-" & Name
        UserManagement.AddUser(u)
    End Sub

    ''' <summary>Shows a dialog as the window does, answering its message boxes.</summary>
    Private Shared Sub ShowAnswered(ByVal Dialog As Form)
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray
                                   If f IsNot Dialog AndAlso f.Modal Then f.Close()
                               Next
                           End Sub
        t.Start()
        Dialog.ShowDialog()
        t.Stop()
    End Sub

    <Fact>
    Public Sub Organization_IsSavedAndLoadedBack()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dt")
        NewOrganization().Organization_Name = "Acme Works"
        AddUser("alice")
        modOrganization.CollectionPath = file
        modOrganization.Save()
        Assert.True(modOrganization.CollectionSaved)

        Dim back As Organization = modOrganization.Load(file)
        Assert.Equal("Acme Works", back.Organization_Name)
        Assert.Equal(4, back.Folders.Folders.Count)
        Assert.Equal("alice", DirectCast(back.Users(0), User).User_Name)
        ' A file that is there but can't be read is not taken for a first start.
        Using lock As New FileStream(file, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Assert.ThrowsAny(Of IOException)(Function() modOrganization.Load(file))
        End Using
        IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub User_AddedInItsWindowIsFound()
        NewOrganization()
        Using f As New frmUserAddEdit(0)
            f.txtName.Text = "bob" : f.txtPass1.Text = "secret" : f.txtPass2.Text = "secret"
            f.chkUserTechnician.Checked = True
            f.User_Add()
        End Using
        Assert.Equal(TheRequestResponse.[True], UserManagement.UserAuthenticated("bob", "secret"))
        Assert.Equal(TheUserType.Technician, UserManagement.GetUser("bob").User_Type)
        Assert.NotEqual(TheRequestResponse.[True], UserManagement.UserAuthenticated("bob", "wrong"))
    End Sub

    <Fact>
    Public Sub RestrictedFolder_RefusesAUserWithoutAnEntry()
        NewOrganization()
        AddUser("alice") : AddUser("bob")
        Dim folder As Folder = FolderManagement.Locate("\Work Orders\Incoming Work Orders", modOrganization.Collection.Folders.Folders)
        folder.FolderIsRestricted = True
        Dim entry As New FolderPermissionEntry
        entry.User = "alice"
        folder.FolderPermissionEntries.Add(entry)

        Dim server As New ServerComponent
        Dim refused As Object() = server.Folders_RetrieveFolderItems("bob", "pw-bob", folder.GetFolderPath)
        Dim header As FolderHeader = DirectCast(dtFunctions.GetDeserializedClass(refused(0), GetType(FolderHeader)), FolderHeader)
        Assert.Equal(TheRequestResponse.[False], header.Folder_RequestResponse)
        Assert.False(header.Folder_ListContents)
        Assert.Single(refused)

        Dim allowed As Object() = server.Folders_RetrieveFolderItems("alice", "pw-alice", "\Work Orders")
        header = DirectCast(dtFunctions.GetDeserializedClass(allowed(0), GetType(FolderHeader)), FolderHeader)
        Assert.Equal(TheRequestResponse.[True], header.Folder_RequestResponse)
        Assert.Equal(3, allowed.Length) ' header and the two subfolders
    End Sub

    <Fact>
    Public Sub Backup_IsRestored()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dtb")
        NewOrganization()
        AddUser("carol")
        ShowAnswered(New frmGenerating With {.GeneratePath = file, .GenerationType = TheGenerationType.Backup})

        modOrganization.Collection.Users.Clear()
        AddUser("dave")
        modOrganization.Collection.Folders.Folders.Clear()
        ShowAnswered(New frmGenerating With {.GeneratePath = file, .GenerationType = TheGenerationType.Restore, .RestoreUsers = True, .RestoreWorkOrders = True})

        Assert.NotNull(UserManagement.GetUser("carol"))
        Assert.Null(UserManagement.GetUser("dave"))
        Assert.Equal(4, modOrganization.Collection.Folders.Folders.Count)
        Assert.NotNull(modOrganization.RecycleBin)
        IO.File.Delete(file)
    End Sub

    ''' <summary>The Server's main window (the Help Center has a frmMain of its own).</summary>
    Private Shared Function NewMainWindow() As Object
        Return Activator.CreateInstance(GetType(ServerComponent).Assembly.GetType("FenraNor.frmMain"))
    End Function

    <Fact>
    Public Sub Log_IsKeptAcrossStarts()
        Dim logFile As String = Path.Combine(Application.StartupPath, "Log.dtl")
        IO.File.Delete(logFile)
        NewOrganization()
        DataTrack.Forms.modForms.frmMain = NewMainWindow()
        Dim server As New ServerComponent
        server.xCreateLogEntry("Add User", "alice")
        server.xCreateLogEntry("Add Work Order #51", "bob")
        modOrganization.SaveLogEntries()

        ' The next start reads the file into a new window.
        DataTrack.Forms.modForms.frmMain = NewMainWindow()
        DataTrack.Forms.modForms.frmMain.RetrieveLogEntries()
        Dim lstLog As ListView = DataTrack.Forms.modForms.frmMain.lstLog
        Assert.Equal(2, lstLog.Items.Count)
        Assert.Equal("Add Work Order #51", lstLog.Items(0).SubItems(1).Text)
        Assert.Equal("alice", lstLog.Items(1).SubItems(2).Text)
        ' Past the maximum, the oldest entries (at the bottom) go and the newest stay.
        modOrganization.Collection.Settings_MaxLogEntries = 1
        modOrganization.CollectionLastModified = Now.AddMinutes(-1)
        DataTrack.Forms.modForms.frmMain.ManageLogs()
        Assert.Equal("Add Work Order #51", lstLog.Items.Cast(Of ListViewItem).Single.SubItems(1).Text)
        DataTrack.Forms.modForms.frmMain = Nothing
        IO.File.Delete(logFile)
    End Sub

    <Fact>
    Public Sub StartupPassword_LocksTheWindowFirstShownFromTheTray()
        OwnProcess.Run(GetType(ServerTests), NameOf(TrayStartShown))
    End Sub

    ''' <summary>Started in the tray with startup security, then Show Server from the tray menu: a click on the Log tab meets the lock.</summary>
    Private Shared Sub TrayStartShown()
        BeginTrial()
        With NewOrganization()
            .Settings_StartupSecurity = True : .Settings_MinimizeToTrayStartup = True : .Settings_TipOfTheDay = False : .Settings_StartServerStartup = False
        End With
        Dim w As Object = NewMainWindow()
        DataTrack.Forms.modForms.frmMain = w
        w.Show() ' as Application.Run shows it
        Dim mnuShow As MenuItem = Part(w, "mnuShow")
        ClientJobsTests.Client.WaitFor(Function() mnuShow.Text = "Show Server")
        mnuShow.PerformClick()
        Dim tabs As TabControl = Part(w, "MainTabControl")
        Dim p As Point = tabs.PointToScreen(tabs.GetTabRect(1).Location + New Size(8, 8))
        Process.Start("xdotool", "mousemove " & p.X & " " & p.Y & " click 1").WaitForExit()
        ClientJobsTests.Client.WaitFor(Function() True)
        Assert.Same(Part(w, "tbFolders"), tabs.SelectedTab)
        Part(w, "notificationIcon").Dispose()
    End Sub

    ''' <summary>A first start begins the trial, as the setup wizard does.</summary>
    Private Shared Sub BeginTrial()
        Dim R As Type = GetType(ServerComponent).Assembly.GetType("FenraNor.DataTrack.Registration.Registration")
        Const M As BindingFlags = BindingFlags.InvokeMethod Or BindingFlags.Static Or BindingFlags.NonPublic
        If R.InvokeMember("GetFirstRun", M, Nothing, Nothing, Nothing) Then
            R.InvokeMember("SetFirstRun", M, Nothing, Nothing, {False}) : R.InvokeMember("SetRegistrationDate", M, Nothing, Nothing, Nothing)
        End If
    End Sub

    <Fact>
    Public Sub RegistrationReminder_FromTheBackgroundLoopIsPaintedAndGoes()
        OwnProcess.Run(GetType(ServerTests), NameOf(ReminderOffTheWindowsThread))
    End Sub

    ''' <summary>In the trial, the reminder raised from a thread of its own, as the background loop raises it: its balloon is painted, then gone after its time-out.</summary>
    Private Shared Sub ReminderOffTheWindowsThread()
        BeginTrial()
        With NewOrganization()
            .Settings_TipOfTheDay = False : .Settings_StartServerStartup = False
        End With
        Dim w As Object = NewMainWindow()
        DataTrack.Forms.modForms.frmMain = w
        Dim Balloon As Func(Of Form) = Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "BalloonWindow" AndAlso f.Visible)
        w.Show()
        ' The start's own reminder, from the window's thread, comes and goes first.
        ClientJobsTests.Client.WaitFor(Function() Balloon() IsNot Nothing)
        ClientJobsTests.Client.WaitFor(Function() Balloon() Is Nothing)
        Dim Reminder As New Threading.Thread(Sub() w.CheckRegistration())
        Reminder.Start()
        Reminder.Join()
        ' Painted: the balloon's background colour inside its frame.
        Dim Painted As Func(Of Boolean) =
            Function()
                Dim b As Form = Balloon()
                If b Is Nothing Then Return False
                Using Shot As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(Shot)
                    g.CopyFromScreen(b.Right - 6, b.Bottom - 6, 0, 0, New Size(1, 1))
                    Return Shot.GetPixel(0, 0).ToArgb = SystemColors.Info.ToArgb
                End Using
            End Function
        ClientJobsTests.Client.WaitFor(Painted)
        ClientJobsTests.Client.WaitFor(Function() Balloon() Is Nothing)
        Part(w, "notificationIcon").Dispose()
    End Sub

    <Fact>
    Public Sub Restore_OfAFileThatIsNoBackupChangesNothing()
        Dim file As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString & ".dtb")
        IO.File.WriteAllText(file, "not a backup")
        NewOrganization()
        AddUser("erin")
        ShowAnswered(New frmGenerating With {.GeneratePath = file, .GenerationType = TheGenerationType.Restore, .RestoreUsers = True, .RestoreWorkOrders = True})
        Assert.NotNull(UserManagement.GetUser("erin"))
        Assert.Equal(4, modOrganization.Collection.Folders.Folders.Count)
        IO.File.Delete(file)
    End Sub

End Class
