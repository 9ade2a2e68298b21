Imports System.IO
Imports System.Reflection
Imports FenraNor.DataTrack.Components
Imports Xunit

' The Desktop Client's settings, views and maker's-service jobs through its own forms. The client
' keeps its settings beside its exe (Application.StartupPath) and its modules are process-wide, so each job
' runs in a process of its own (OwnProcess); the client is reached by name (its frmMain shares the name).
<Collection("GUI")>
Public Class ClientSettingsTests
    <Fact>
    Public Sub Settings_AreSavedAndLoadedBack()
        OwnProcess.Run(GetType(ClientSettingsTests), "SettingsJob")
    End Sub

    <Fact>
    Public Sub ChosenColumns_AreKeptAcrossARestart()
        OwnProcess.Run(GetType(ClientSettingsTests), "ColumnsJob")
    End Sub

    <Fact>
    Public Sub CheckForUpdates_FindsOnlyANewerVersion()
        OwnProcess.Run(GetType(ClientSettingsTests), "UpdateJob")
    End Sub

    <Fact>
    Public Sub Feedback_IsStoredByTheService()
        OwnProcess.Run(GetType(ClientSettingsTests), "FeedbackJob")
    End Sub

    Private Shared ReadOnly Client As Assembly = Assembly.Load("FenraNor DataTrack Desktop Client 2003")
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic

    Private Shared Function Open(ByVal Name As String) As Form
        Return CType(Activator.CreateInstance(Client.GetType("FenraNor." & Name)), Form)
    End Function

    Private Shared Sub Click(ByVal Form As Object, ByVal Handler As String)
        Form.GetType.GetMethod(Handler, Flags).Invoke(Form, New Object() {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>Gets or sets a setting of ModSettings; LoadSettings/SaveSettings as the program calls them.</summary>
    Private Shared Function Setting(ByVal Name As String, Optional ByVal Value As Object = Nothing) As Object
        Dim t As Type = Client.GetType("FenraNor.DataTrack.Settings.ModSettings")
        If Value IsNot Nothing Then t.GetProperty(Name, Flags).SetValue(Nothing, Value, Nothing)
        Return t.GetProperty(Name, Flags).GetValue(Nothing, Nothing)
    End Function

    Private Shared Sub Settings(ByVal Method As String)
        Client.GetType("FenraNor.DataTrack.Settings.ModSettings").GetMethod(Method, Flags).Invoke(Nothing, Nothing)
    End Sub

    Private Shared Sub SettingsJob()
        File.Delete(Path.Combine(Application.StartupPath, "Configuration Settings.xml"))
        Settings("LoadSettings")
        Dim f As Form = Open("frmSettings")
        CType(Part(f, "chkAutoLogOn"), CheckBox).Checked = True
        CType(Part(f, "txtUserName"), TextBox).Text = "alice"
        CType(Part(f, "chkEnableTips"), CheckBox).Checked = False
        Click(f, "btnOK_Click")
        Assert.Equal(DialogResult.OK, f.DialogResult)

        Setting("DefaultUserName", "someone else")
        Settings("LoadSettings")
        Assert.Equal("alice", Setting("DefaultUserName"))
        Assert.True(CBool(Setting("EnableAutoLogOn")))
        Assert.False(CBool(Setting("EnableTips")))
        ' Cancel leaves the saved settings as they were.
        f = Open("frmSettings")
        CType(Part(f, "txtUserName"), TextBox).Text = "bob"
        f.Close()
        Settings("LoadSettings")
        Assert.Equal("alice", Setting("DefaultUserName"))
    End Sub

    ''' <summary>The main window's list laid out for the root \Work Orders folder, as on opening it.</summary>
    Private Shared Function MainWindow() As Object
        Dim Forms As Type = Client.GetType("FenraNor.DataTrack.Forms.modForms")
        Dim Main As Object = Open("frmMain")
        Forms.GetProperty("frmMain", Flags).SetValue(Nothing, Main, Nothing)
        ' The list control's Load, as the window is shown.
        Main.RenderColumns(TheFolderType.FilesAndFolders)
        Dim Header As New FolderHeader
        Header.Folder_Type = TheFolderType.WorkOrders
        Main.GetType.GetProperty("CurrentFolderHeader").SetValue(Main, Header, Nothing)
        Return Main
    End Function

    Private Shared Sub ColumnsJob()
        File.Delete(Path.Combine(Application.StartupPath, "Configuration Settings.xml"))
        Settings("LoadSettings")
        Dim Main As Object = MainWindow()
        Dim List As ListView = Part(Part(Main, "ctrlMain"), "lstMain")
        Dim Hidden As String = List.Columns(1).Text
        List.Columns(0).Width = 222
        ' Choose Details: the second column unticked.
        Dim Details As Form = Open("frmColumns")
        For Each Box As CheckBox In CType(Part(Details, "pnlDetails2"), Panel).Controls.Cast(Of CheckBox)().Concat(CType(Part(Details, "pnlDetails1"), Panel).Controls.Cast(Of CheckBox)())
            If Box.Text = Hidden Then Box.Checked = False
        Next
        Click(Details, "btnOK_Click")
        Assert.Equal(0, List.Columns(1).Width)
        ' Closing the window keeps the widths in the settings before they are saved.
        Main.SaveColumns(Main.CurrentFolderType)
        Settings("SaveSettings")

        Setting("ColumnWidths_Standard", New Integer() {1, 1, 1})
        Settings("LoadSettings")
        List = Part(Part(MainWindow(), "ctrlMain"), "lstMain")
        Assert.Equal(222, List.Columns(0).Width)
        Assert.Equal(0, List.Columns(1).Width)
        Assert.True(List.Columns(2).Width > 0)
    End Sub

    ''' <summary>The maker's service stand-in on a free loopback port with its own data, and the client pointed at it.</summary>
    Private Shared Function StartCentral(ByVal Version As String) As FenraNor.Central.CentralService
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid.ToString)
        Directory.CreateDirectory(Folder)
        Dim Port As Integer = WebClientTests.FreePort()
        File.WriteAllText(Path.Combine(Folder, "Central Service.xml"), "<Central><Version>" & Version & "</Version><DownloadURL>http://127.0.0.1:" & Port & "/Setup.exe</DownloadURL></Central>")
        Dim Central As New FenraNor.Central.CentralService(Port, Folder)
        Central.Start()
        Setting("CentralServiceURL", "http://127.0.0.1:" & Port & "/Service.asmx")
        Return Central
    End Function

    ''' <summary>Opens Check for Updates and names the panel it ends on.</summary>
    Private Shared Function CheckForUpdates(ByRef DownloadURL As String) As String
        Dim f As Form = Open("frmUpdate")
        ' Shown, it checks on a thread of its own and stops its progress animation when done.
        f.Show()
        Dim Until As Date = Now.AddSeconds(30)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Loop While CType(Part(f, "ctrlProgress"), Object).Animated AndAlso Now < Until
        DownloadURL = f.GetType.GetField("DownloadURL").GetValue(f)
        Dim Shown As String = ""
        For Each Name As String In New String() {"pnlUpdatesFound", "pnlNoUpdates", "pnlError"}
            Dim p As Panel = Part(f, Name)
            If p.Parent.Controls.GetChildIndex(p) = 0 Then Shown = Name
        Next
        f.Dispose()
        Return Shown
    End Function

    Private Shared Sub UpdateJob()
        Dim Url As String = Nothing
        Dim Central = StartCentral("1.0.1781.0")
        Assert.Equal("pnlUpdatesFound", CheckForUpdates(Url))
        Assert.EndsWith("/Setup.exe", Url)
        Central.Stop()
        ' Compared part by part: build 10 is newer than build 3.
        Central = StartCentral("1.0.1780.10")
        Assert.Equal("pnlUpdatesFound", CheckForUpdates(Url))
        Central.Stop()
        Central = StartCentral(Application.ProductVersion)
        Assert.Equal("pnlNoUpdates", CheckForUpdates(Url))
        Assert.Null(Url)
        Central.Stop()
        ' No service at the address: the error panel.
        Assert.Equal("pnlError", CheckForUpdates(Url))
    End Sub

    Private Shared Sub FeedbackJob()
        Dim Central = StartCentral("1.0.1780.3")
        Dim f As Form = Open("frmFeedback")
        f.Show()
        CType(Part(f, "txtSummary"), TextBox).Text = "Columns forget their widths"
        CType(Part(f, "txtDescription"), TextBox).Text = "After a restart."
        ' The thank-you message is answered as the user does.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               For Each m As Form In Application.OpenForms.Cast(Of Form).ToArray
                                   If m IsNot f AndAlso m.Modal Then m.Close()
                               Next
                           End Sub
        t.Start()
        f.GetType.GetMethod("xSubmit").Invoke(f, Nothing)
        t.Stop()
        Assert.Contains("<Summary>Columns forget their widths</Summary>", File.ReadAllText(Central.FeedbackFile))
        Central.Stop()
    End Sub
End Class
