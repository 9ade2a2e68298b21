' Starts the server through a fixed sequence in Main. It shows a splash screen and continues only
' when the process has the expected name and no other process shares it. It takes an organization
' file from a single .dt argument and loads it. First-run setup and registration dialogs can each
' end the process. Only then is frmMain built and run as the message loop. The module also holds
' shared constants, a working-set trim helper and an icon fallback for Windows versions before
' 5.1.
Imports System.IO
Imports System.Threading
Imports FenraNor.DataTrack.Organization
Imports FenraNor.DataTrack.Registration
Imports FenraNor.DataTrack.Forms
Imports System.Runtime.InteropServices

Module modMain
	''' <summary>
	''' Passing -1 for both sizes asks Windows to trim the process working set as far as it can;
	''' only SaveMemory calls this.
	''' </summary>
	<DllImport("kernel32.dll")> _
	Public Function SetProcessWorkingSetSize _
	(ByVal Proc As IntPtr, ByVal Min As Integer, _
	 ByVal Max As Integer) As Integer
	End Function

	Public Const AssemblyDateReleased As String = "12/07/03"

	Public Const AssemblyGUID As String = "383800ad-64b2-4640-9982-676696ca449c"

	Public Const AssemblyCompatibleClientGUID As String = "3db656cb-5586-4af2-898f-7bb75b190e9a"

    Public Const AssemblyKey As String = "ewvzs422xzxz12345"

    Friend Const AssemblyRegistrationKey As String = "198MGHNI27"

    Friend Const AssemblyRegistrationKeyExtension1Week As String = "X481288907"
    Friend Const AssemblyRegistrationKeyExtension2Week As String = "X481288914"

    Friend Const AssemblyApplicationType As TheApplicationType = TheApplicationType.DataTrackServer2003

    ''' <summary>
    ''' The '|' characters separate one tip from the next, so tip text itself must not contain '|'.
    ''' </summary>
    Friend Const AssemblyTips As String = "Clicking ‘View Connected Clients’ in the left task panel allows you to " & _
  "view a list of DataTrack Desktop Clients which are currently connected to the " & _
  "server.  From here, you can also send messages to these clients as well as disc" & _
  "onnect them.|You can quickly gain access to the DataTrack Web Client by clicki" & _
  "ng ‘View Web Client’ on the left task panel of the server window.|Securing th" & _
  "e DataTrack Server is as simple as a few clicks of the mouse.  To ensure that " & _
  "unauthorized use of the DataTrack Server does not occur, click ‘Configure Serv" & _
  "er Options’ on the left task panel of the server window.  In the ‘Options’ wind" & _
  "ow, check ‘Enable Startup Security’ then enter a password.  The next time the " & _
  "server is launched, you will be prompted for a password.|By default, the DataT" & _
  "rack Server log is limited 500 entries.  To change this, click ‘Configure Serve" & _
  "r Options’ in the left task panel of the server window.  In the ‘Options’ windo" & _
  "w, click the ‘Configure’ button located at the bottom.  In the ‘Other Configura" & _
  "tion Settings’ window, modify the ‘Maximum number of log entries’ text box to y" & _
  "our liking, then click ‘OK.’|You can change the folder into which incoming work" & _
  " requests will go when they are submitted by users of the Web Client.  To do th" & _
  "is, click ‘Configure Server Options’ in the left task panel of the server windo" & _
  "w.  In the ‘Options’ window, click the ‘Configure’ button located at the bottom" & _
  ".  Towards the bottom of the ‘Other Configuration Settings’ window, specify the" & _
  " new Incoming Work Orders Folder by clicking ‘Change,’ then click ‘OK.’|Clickin" & _
  "g ‘Export’ in the ‘View Server Log’ utility creates a well-formatted report of" & _
  " the current log.|You can restrict access to a certain folder by modifying its " & _
  "permissions.  Click ‘Configure Folders’ in the left task panel of the server wi" & _
  "ndow, then select the folder whose permissions you wish to change.  With this f" & _
  "older selected, click ‘Properties,’ then select the ‘Permissions’ tab in the fo" & _
  "lder properties window.  To set permissions for this folder, check the ‘Restric" & _
  "ted Folder’ option then begin adding users who you wish to grant access to the " & _
  "folder."

    'Custom Members
    Public AssemblyExiting As Boolean = False

    ''' <summary>
    ''' Returns the API result, nonzero on success, or 0 when the call throws, because the implicit
    ''' return value keeps its default.
    ''' </summary>
    Function SaveMemory() As Integer
        ' kernel32 is not there off Windows (Mono): nothing to trim then.
        Try : SaveMemory = SetProcessWorkingSetSize( _
        System.Diagnostics.Process.GetCurrentProcess.Handle, -1, -1)
        Catch ex As Exception : End Try
    End Function

    ''' <summary>
    ''' Version 5.1 or later keeps the form's icon. An earlier version whose form already has an
    ''' icon gets Legacy Icon.ico from the startup folder, and only if that file exists.
    ''' </summary>
    Function SetIcon(ByVal Form As Form)
        ' For example, 6.0 passes on Major > 5 and 5.1 passes the second test, while 5.0 fails
        ' both and takes the legacy branch.
        If Environment.OSVersion.Version.Major > 5 Or _
        (Environment.OSVersion.Version.Major = 5 And _
        Environment.OSVersion.Version.Minor >= 1) Then
            'XP
        Else
            If Not Nothing Is Form.Icon Then
                'The Icon property is not Nothing
                'We're running Windows 2000 and basic controls
                'appear corrupt in Windows 2000: specifically
                'buttons appear different than in Windows 98.
                Dim AlternativeIconPath As String = _
                 Application.StartupPath & "\Legacy Icon.ico"
                If File.Exists(AlternativeIconPath) Then
                    Form.Icon = New Icon(AlternativeIconPath)
                End If
            End If
        End If
    End Function

	Public AssemblyClientCompatibility As String = "1.0.1778"
	''' <summary>
	''' The same characters Windows forbids in file names.
	''' </summary>
	Public RestrictedCharacters() As Char = {"\"c, "/"c, ":"c, "*"c, "?"c, """"c, "<"c, ">"c, "|"c}

	<STAThread()> _
	Public Sub Main(ByVal args() As String)
		' Progress is set before Show so the first paint already reads 22%. Each DoEvents lets the
		' splash repaint, since Main runs on the UI thread before any message loop exists.
		modForms.frmSplash.progMain.Value = 22
		modForms.frmSplash.lblPercent.Text = "22%"
		modForms.frmSplash.Show()
		Application.DoEvents()
		' Once Application.Run is active, unhandled exceptions on the UI thread reach
		' OnApplicationThreadError instead of the default dialog.
		AddHandler Application.ThreadException, AddressOf OnApplicationThreadError
		' A process with any other executable name skips everything and exits.
		If System.Diagnostics.Process.GetCurrentProcess.ProcessName = _
		   "FenraNor DataTrack Server 2003" Then
			Dim Processes() As Process
			Processes = System.Diagnostics.Process.GetProcessesByName( _
						System.Diagnostics.Process.GetCurrentProcess.ProcessName)
			' A count of 1 means no other instance is running; a second launch finds 2, calls
			' Application.Exit, and Main returns without showing a window.
			If Processes.Length = 1 Then
				modForms.frmSplash.progMain.Value = 48
				modForms.frmSplash.lblPercent.Text = "48%"
				Application.DoEvents()
				' Stays Nothing unless there is exactly one argument naming an existing file whose
				' extension, compared case-insensitively, is .dt. For example, a path ending in
				' .DT is accepted, but two arguments or a .txt path are not.
				Dim CommandLineCollectionFilePath As String = Nothing
				If args Is Nothing = False Then
					If args.Length = 1 Then 'Single Command-Line Argument
						If File.Exists(args(0)) = True Then 'The Command-Line Argument Represents A Valid FilePath
							If Path.GetExtension(args(0)).ToLower = ".dt" Then
								'The Current Command-Line Argument Represents A DataTrack Organization
								CommandLineCollectionFilePath = args(0)
							Else
								'The Current Command-Line Argument Doesn't Represent A DataTrack Organization
								CommandLineCollectionFilePath = Nothing
							End If
						Else 'The Command-Line Argument Doesn't Represent A Valid FilePath
							CommandLineCollectionFilePath = Nothing
						End If
					Else 'Multiple Command-Line Arguments
						CommandLineCollectionFilePath = Nothing
					End If
				Else 'No Command-Line Arguments
					CommandLineCollectionFilePath = Nothing
				End If
				modForms.frmSplash.progMain.Value = 58
				modForms.frmSplash.lblPercent.Text = "58%"
				Application.DoEvents()
				Try
					' The organization is loaded before any dialog or frmMain exists, so all later
					' code can read modOrganization.Collection.
					modOrganization.Collection = modOrganization.Load(CommandLineCollectionFilePath)
				Catch ex As Exception
					' The organization file is there but can't be read; the Server stops rather than save a new one over it.
					modForms.frmSplash.Hide()
					' End stops the process at once, so the setup and registration checks below
					' never run.
					MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
					End
				End Try
				' First-run setup must close with OK; any other result, such as closing the
				' dialog, ends the process.
				If Registration.GetFirstRun() = True Then
					Dim Setup As New frmSetup
					Application.DoEvents()
					modForms.frmSplash.Hide()
					Dim Result As DialogResult
					Result = Setup.ShowDialog() 'Setup Halted
					If Result <> DialogResult.OK Then
						Application.Exit()
						End
					End If
				End If
				' Once registration is past due, the dialog must return OK and GetRegistered must
				' then report True; otherwise the process ends.
				If Registration.IsPassedRegistrationPassedDue() = True Then
					Dim Register As New frmRegister
					Application.DoEvents()
					modForms.frmSplash.Hide()
					Dim Result As DialogResult
					Result = Register.ShowDialog() 'Registration Halted
					If Result = DialogResult.OK Then
						If Registration.GetRegistered() = False Then
							Application.Exit()
							End
						End If
					Else
						Application.Exit()
						End
					End If
				End If
				modForms.frmSplash.progMain.Value = 88
				modForms.frmSplash.lblPercent.Text = "88%"
				Application.DoEvents()
				' The path is stored only after both dialogs have passed, and it is Nothing when
				' no .dt argument was accepted.
				modOrganization.CollectionPath = CommandLineCollectionFilePath
				Application.DoEvents()
				' Trims memory after loading and the dialogs, before the main window is built.
				SaveMemory()
				Application.DoEvents()
				modForms.frmSplash.progMain.Value = 94
				modForms.frmSplash.lblPercent.Text = "94%"
				' frmMain is constructed while the splash is still visible, so its setup time
				' shows as the step from 94% to 100%.
				modForms.frmMain = New frmMain
				modForms.frmSplash.progMain.Value = 100
				modForms.frmSplash.lblPercent.Text = "100%"
				Application.DoEvents()
				modForms.frmSplash.Hide()
				' Blocks until frmMain closes; errors on the UI thread from here on go to the
				' ThreadException handler.
				Application.Run(modForms.frmMain)
			Else
				Application.Exit()
			End If
		Else
			Application.Exit()
		End If
	End Sub
	''' <summary>
	''' Shows the exception's full ToString text, including the stack trace, then returns, so the
	''' application keeps running after the error.
	''' </summary>
	Sub OnApplicationThreadError(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
		MessageBox.Show(e.Exception.ToString(), Application.ProductName, _
		 MessageBoxButtons.OK, MessageBoxIcon.Error)
	End Sub
End Module
